Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.navDataSource = New Gizmox.WebGUI.Forms.TabPage()
        Me.txtURL = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHtmlText = New Gizmox.WebGUI.Forms.TextBox()
        Me.labUrlLink = New Gizmox.WebGUI.Forms.Label()
        Me.labHtmlText = New Gizmox.WebGUI.Forms.Label()
        Me.navVisual = New Gizmox.WebGUI.Forms.TabPage()
        Me.lbBorder = New Gizmox.WebGUI.Forms.Label()
        Me.chkBorder = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP10 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP5 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP9 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP4 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP8 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP3 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP7 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP2 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP6 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkL1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.labUseParameters = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAutoUpdate = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.labAutoUpdate = New Gizmox.WebGUI.Forms.Label()
        Me.labDescription = New Gizmox.WebGUI.Forms.Label()
        Me.labMinute = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel.SuspendLayout()
        Me.KryptonNavigator1.SuspendLayout()
        Me.navDataSource.SuspendLayout()
        Me.navVisual.SuspendLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoScroll = True
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(836, 601)
        Me.KryptonPanel.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(0, 565)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(836, 36)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.KryptonNavigator1.Controls.Add(Me.navDataSource)
        Me.KryptonNavigator1.Controls.Add(Me.navVisual)
        Me.KryptonNavigator1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(836, 601)
        Me.KryptonNavigator1.TabIndex = 12
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'navDataSource
        '
        Me.navDataSource.Controls.Add(Me.txtURL)
        Me.navDataSource.Controls.Add(Me.txtHtmlText)
        Me.navDataSource.Controls.Add(Me.labUrlLink)
        Me.navDataSource.Controls.Add(Me.labHtmlText)
        Me.navDataSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navDataSource.Location = New System.Drawing.Point(0, 0)
        Me.navDataSource.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.navDataSource.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navDataSource.Name = "navDataSource"
        Me.navDataSource.Size = New System.Drawing.Size(828, 575)
        Me.navDataSource.TabIndex = 0
        Me.navDataSource.Text = "Data Source"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(17, 39)
        Me.txtURL.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(791, 23)
        Me.txtURL.TabIndex = 2
        '
        'txtHtmlText
        '
        Me.txtHtmlText.Location = New System.Drawing.Point(17, 105)
        Me.txtHtmlText.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtHtmlText.Multiline = True
        Me.txtHtmlText.Name = "txtHtmlText"
        Me.txtHtmlText.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtHtmlText.Size = New System.Drawing.Size(791, 416)
        Me.txtHtmlText.TabIndex = 1
        '
        'labUrlLink
        '
        Me.labUrlLink.Location = New System.Drawing.Point(17, 8)
        Me.labUrlLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labUrlLink.Name = "lbUrlLink"
        Me.labUrlLink.Size = New System.Drawing.Size(30, 20)
        Me.labUrlLink.TabIndex = 1
        Me.labUrlLink.Text = "Url"
        '
        'labHtmlText
        '
        Me.labHtmlText.Location = New System.Drawing.Point(17, 75)
        Me.labHtmlText.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labHtmlText.Name = "lbHtmlText"
        Me.labHtmlText.Size = New System.Drawing.Size(73, 20)
        Me.labHtmlText.TabIndex = 1
        Me.labHtmlText.Text = "Html Text"
        '
        'navVisual
        '
        Me.navVisual.Controls.Add(Me.lbBorder)
        Me.navVisual.Controls.Add(Me.chkBorder)
        Me.navVisual.Controls.Add(Me.chkP10)
        Me.navVisual.Controls.Add(Me.chkP5)
        Me.navVisual.Controls.Add(Me.chkP9)
        Me.navVisual.Controls.Add(Me.chkP4)
        Me.navVisual.Controls.Add(Me.chkP8)
        Me.navVisual.Controls.Add(Me.chkP3)
        Me.navVisual.Controls.Add(Me.chkP7)
        Me.navVisual.Controls.Add(Me.chkP2)
        Me.navVisual.Controls.Add(Me.chkP6)
        Me.navVisual.Controls.Add(Me.chkL1)
        Me.navVisual.Controls.Add(Me.chkP1)
        Me.navVisual.Controls.Add(Me.labUseParameters)
        Me.navVisual.Controls.Add(Me.DescriptionTextBox)
        Me.navVisual.Controls.Add(Me.txtAutoUpdate)
        Me.navVisual.Controls.Add(Me.labAutoUpdate)
        Me.navVisual.Controls.Add(Me.labDescription)
        Me.navVisual.Controls.Add(Me.labMinute)
        Me.navVisual.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navVisual.Location = New System.Drawing.Point(0, 0)
        Me.navVisual.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.navVisual.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navVisual.Name = "navVisual"
        Me.navVisual.Size = New System.Drawing.Size(828, 575)
        Me.navVisual.TabIndex = 1
        Me.navVisual.Text = "Visual"
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(12, 103)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(38, 13)
        Me.lbBorder.TabIndex = 42
        Me.lbBorder.Text = "Show Border"
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.Checked = True
        Me.chkBorder.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkBorder.Location = New System.Drawing.Point(147, 99)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(32, 17)
        Me.chkBorder.TabIndex = 2
        Me.chkBorder.Text = "_"
        Me.chkBorder.UseVisualStyleBackColor = True
        '
        'chkP10
        '
        Me.chkP10.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP10.Location = New System.Drawing.Point(653, 268)
        Me.chkP10.Name = "chkP10"
        Me.chkP10.Size = New System.Drawing.Size(50, 20)
        Me.chkP10.TabIndex = 12
        Me.chkP10.Text = "P10"
        '
        'chkP5
        '
        Me.chkP5.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP5.Location = New System.Drawing.Point(313, 268)
        Me.chkP5.Name = "chkP5"
        Me.chkP5.Size = New System.Drawing.Size(42, 20)
        Me.chkP5.TabIndex = 7
        Me.chkP5.Text = "P5"
        '
        'chkP9
        '
        Me.chkP9.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP9.Location = New System.Drawing.Point(585, 268)
        Me.chkP9.Name = "chkP9"
        Me.chkP9.Size = New System.Drawing.Size(42, 20)
        Me.chkP9.TabIndex = 11
        Me.chkP9.Text = "P9"
        '
        'chkP4
        '
        Me.chkP4.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP4.Location = New System.Drawing.Point(245, 268)
        Me.chkP4.Name = "chkP4"
        Me.chkP4.Size = New System.Drawing.Size(42, 20)
        Me.chkP4.TabIndex = 6
        Me.chkP4.Text = "P4"
        '
        'chkP8
        '
        Me.chkP8.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP8.Location = New System.Drawing.Point(517, 268)
        Me.chkP8.Name = "chkP8"
        Me.chkP8.Size = New System.Drawing.Size(42, 20)
        Me.chkP8.TabIndex = 10
        Me.chkP8.Text = "P8"
        '
        'chkP3
        '
        Me.chkP3.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP3.Location = New System.Drawing.Point(177, 268)
        Me.chkP3.Name = "chkP3"
        Me.chkP3.Size = New System.Drawing.Size(42, 20)
        Me.chkP3.TabIndex = 5
        Me.chkP3.Text = "P3"
        '
        'chkP7
        '
        Me.chkP7.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP7.Location = New System.Drawing.Point(449, 268)
        Me.chkP7.Name = "chkP7"
        Me.chkP7.Size = New System.Drawing.Size(42, 20)
        Me.chkP7.TabIndex = 9
        Me.chkP7.Text = "P7"
        '
        'chkP2
        '
        Me.chkP2.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP2.Location = New System.Drawing.Point(109, 268)
        Me.chkP2.Name = "chkP2"
        Me.chkP2.Size = New System.Drawing.Size(42, 20)
        Me.chkP2.TabIndex = 4
        Me.chkP2.Text = "P2"
        '
        'chkP6
        '
        Me.chkP6.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP6.Location = New System.Drawing.Point(381, 268)
        Me.chkP6.Name = "chkP6"
        Me.chkP6.Size = New System.Drawing.Size(42, 20)
        Me.chkP6.TabIndex = 8
        Me.chkP6.Text = "P6"
        '
        'chkL1
        '
        Me.chkL1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkL1.Location = New System.Drawing.Point(41, 307)
        Me.chkL1.Name = "chkL1"
        Me.chkL1.Size = New System.Drawing.Size(40, 20)
        Me.chkL1.TabIndex = 13
        Me.chkL1.Text = "L1"
        '
        'chkP1
        '
        Me.chkP1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP1.Location = New System.Drawing.Point(41, 268)
        Me.chkP1.Name = "chkP1"
        Me.chkP1.Size = New System.Drawing.Size(42, 20)
        Me.chkP1.TabIndex = 3
        Me.chkP1.Text = "P1"
        '
        'labUseParameters
        '
        Me.labUseParameters.CustomStyle = "stTitle"
        Me.labUseParameters.Location = New System.Drawing.Point(12, 232)
        Me.labUseParameters.Name = "lbUseParameters"
        Me.labUseParameters.Size = New System.Drawing.Size(179, 30)
        Me.labUseParameters.TabIndex = 40
        Me.labUseParameters.Text = "Use Parameters"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(147, 25)
        Me.DescriptionTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(540, 23)
        Me.DescriptionTextBox.TabIndex = 0
        '
        'txtAutoUpdate
        '
        Me.txtAutoUpdate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtAutoUpdate.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtAutoUpdate.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAutoUpdate.CurrentValueChanged = False
        Me.txtAutoUpdate.Location = New System.Drawing.Point(147, 63)
        Me.txtAutoUpdate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtAutoUpdate.Name = "txtAutoUpdate"
        Me.txtAutoUpdate.Size = New System.Drawing.Size(160, 20)
        Me.txtAutoUpdate.TabIndex = 1
        Me.txtAutoUpdate.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.txtAutoUpdate.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Right
        '
        'labAutoUpdate
        '
        Me.labAutoUpdate.Location = New System.Drawing.Point(12, 65)
        Me.labAutoUpdate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labAutoUpdate.Name = "lbAutoUpdate"
        Me.labAutoUpdate.Size = New System.Drawing.Size(124, 20)
        Me.labAutoUpdate.TabIndex = 12
        Me.labAutoUpdate.Text = "Auto Update after"
        '
        'labDescription
        '
        Me.labDescription.Location = New System.Drawing.Point(12, 28)
        Me.labDescription.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labDescription.Name = "lbDescription"
        Me.labDescription.Size = New System.Drawing.Size(83, 20)
        Me.labDescription.TabIndex = 11
        Me.labDescription.Text = "Description"
        '
        'labMinute
        '
        Me.labMinute.Location = New System.Drawing.Point(315, 65)
        Me.labMinute.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labMinute.Name = "lbMinute"
        Me.labMinute.Size = New System.Drawing.Size(62, 20)
        Me.labMinute.TabIndex = 13
        Me.labMinute.Text = "minutes"
        '
        'HtmlGadgetSettings
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(836, 601)
        Me.Text = "ListBoxGadgetSettings"
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.navDataSource.ResumeLayout(False)
        Me.navVisual.ResumeLayout(False)
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents labHtmlText As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navDataSource As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navVisual As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAutoUpdate As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents labAutoUpdate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labMinute As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labUrlLink As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkP10 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP9 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP8 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP7 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkL1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labUseParameters As Gizmox.WebGUI.Forms.Label
    Public WithEvents txtHtmlText As Gizmox.WebGUI.Forms.TextBox
    Public WithEvents txtURL As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbBorder As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkBorder As Gizmox.WebGUI.Forms.CheckBox

End Class
End Namespace
