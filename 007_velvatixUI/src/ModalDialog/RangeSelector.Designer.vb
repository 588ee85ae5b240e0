Namespace ModalDialog
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangeSelector
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.FilterToLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FilterFromLabel = New Gizmox.WebGUI.Forms.Label()
        Me.txtTo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFrom = New Gizmox.WebGUI.Forms.TextBox()
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView()
        Me.CmsListView1 = New velvatix.UI.cmsListView(Me.components)
        Me.SearchTextBox1 = New Gizmox.WebGUI.Forms.SearchTextBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ConfirmPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.Controls.Add(Me.btnRefresh)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.FilterToLabel)
        Me.ConfirmPanel.Controls.Add(Me.FilterFromLabel)
        Me.ConfirmPanel.Controls.Add(Me.txtTo)
        Me.ConfirmPanel.Controls.Add(Me.txtFrom)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.ConfirmPanel.Location = New System.Drawing.Point(744, 5)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(187, 442)
        Me.ConfirmPanel.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(37, 365)
        Me.btnRefresh.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(132, 40)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(38, 291)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(132, 40)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(34, 224)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(132, 42)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'FilterToLabel
        '
        Me.FilterToLabel.AutoSize = True
        Me.FilterToLabel.Location = New System.Drawing.Point(27, 111)
        Me.FilterToLabel.Name = "FilterToLabel"
        Me.FilterToLabel.Size = New System.Drawing.Size(66, 20)
        Me.FilterToLabel.TabIndex = 1
        Me.FilterToLabel.Text = "Code To"
        '
        'FilterFromLabel
        '
        Me.FilterFromLabel.AutoSize = True
        Me.FilterFromLabel.Location = New System.Drawing.Point(27, 21)
        Me.FilterFromLabel.Name = "FilterFromLabel"
        Me.FilterFromLabel.Size = New System.Drawing.Size(83, 20)
        Me.FilterFromLabel.TabIndex = 1
        Me.FilterFromLabel.Text = "Code From "
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(34, 151)
        Me.txtTo.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(133, 29)
        Me.txtTo.TabIndex = 1
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(34, 56)
        Me.txtFrom.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(133, 29)
        Me.txtFrom.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.ListView1.Location = New System.Drawing.Point(5, 5)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(729, 404)
        Me.ListView1.TabIndex = 1
        '
        'CmsListView1
        '
        Me.CmsListView1.TargetList = Nothing
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Single
        Me.SearchTextBox1.CustomStyle = "STB"
        Me.SearchTextBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.SearchTextBox1.Location = New System.Drawing.Point(5, 5)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(739, 28)
        Me.SearchTextBox1.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Panel1.DockPadding.All = 5
        Me.Panel1.Location = New System.Drawing.Point(5, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(739, 414)
        Me.Panel1.TabIndex = 9
        '
        'RangeSelector
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SearchTextBox1)
        Me.Controls.Add(Me.ConfirmPanel)
        Me.DockPadding.All = 5
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(936, 452)
        Me.Text = "SelectAnalCodeDlg"
        Me.ConfirmPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FilterToLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FilterFromLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView
    Friend WithEvents CmsListView1 As velvatix.UI.cmsListView
    Friend WithEvents SearchTextBox1 As Gizmox.WebGUI.Forms.SearchTextBox
    Public WithEvents txtTo As Gizmox.WebGUI.Forms.TextBox
    Public WithEvents txtFrom As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
End Class
End Namespace
