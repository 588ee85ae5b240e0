Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ALWUI
    Inherits velvatix.UI.UIGenPart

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ALWUI))
        Me.AllowanceCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CtrNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SubmitDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApplyDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AlwValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AlwValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AlwValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AlwValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AlwValue5Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.lbAllowanceValues = New Gizmox.WebGUI.Forms.Label()
        Me.ALWBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AllowanceCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApplyDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AlwValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AlwValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AlwValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AlwValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AlwValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkCtrNo = New velvatix.UI.QueryLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ALWBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.AlwValue5Label)
        Me.WP.Controls.Add(Me.AlwValue5KryptonTextBox)
        Me.WP.Controls.Add(Me.AlwValue4Label)
        Me.WP.Controls.Add(Me.AlwValue4KryptonTextBox)
        Me.WP.Controls.Add(Me.AlwValue3Label)
        Me.WP.Controls.Add(Me.AlwValue3KryptonTextBox)
        Me.WP.Controls.Add(Me.AlwValue2Label)
        Me.WP.Controls.Add(Me.AlwValue2KryptonTextBox)
        Me.WP.Controls.Add(Me.AlwValue1Label)
        Me.WP.Controls.Add(Me.AlwValue1KryptonTextBox)
        Me.WP.Controls.Add(Me.ExpiryDateLabel)
        Me.WP.Controls.Add(Me.ExpiryDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ApplyDateLabel)
        Me.WP.Controls.Add(Me.ApplyDateKryptonTextBox)
        Me.WP.Controls.Add(Me.SubmitDateLabel)
        Me.WP.Controls.Add(Me.SubmitDateKryptonTextBox)
        Me.WP.Controls.Add(Me.lbAllowanceValues)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupLabel)
        Me.WP.Controls.Add(Me.LookupKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CtrNoLabel)
        Me.WP.Controls.Add(Me.AllowanceCodeLabel)
        Me.WP.Size = New System.Drawing.Size(871, 520)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(873, 597)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'AllowanceCodeLabel
        '
        Me.AllowanceCodeLabel.Location = New System.Drawing.Point(34, 56)
        Me.AllowanceCodeLabel.Name = "AllowanceCodeLabel"
        Me.AllowanceCodeLabel.Size = New System.Drawing.Size(93, 19)
        Me.AllowanceCodeLabel.TabIndex = 0
        Me.AllowanceCodeLabel.Text = "Allowance Code:"
        '
        'CtrNoLabel
        '
        Me.CtrNoLabel.Location = New System.Drawing.Point(34, 28)
        Me.CtrNoLabel.Name = "CtrNoLabel"
        Me.CtrNoLabel.Size = New System.Drawing.Size(46, 19)
        Me.CtrNoLabel.TabIndex = 2
        Me.CtrNoLabel.Text = "Ctr No:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(34, 94)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'LookupLabel
        '
        Me.LookupLabel.Location = New System.Drawing.Point(34, 122)
        Me.LookupLabel.Name = "LookupLabel"
        Me.LookupLabel.Size = New System.Drawing.Size(50, 19)
        Me.LookupLabel.TabIndex = 6
        Me.LookupLabel.Text = "Lookup:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.Location = New System.Drawing.Point(34, 150)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 8
        Me.SuspendLabel.Text = "Suspend:"
        '
        'SubmitDateLabel
        '
        Me.SubmitDateLabel.Location = New System.Drawing.Point(34, 208)
        Me.SubmitDateLabel.Name = "SubmitDateLabel"
        Me.SubmitDateLabel.Size = New System.Drawing.Size(75, 19)
        Me.SubmitDateLabel.TabIndex = 10
        Me.SubmitDateLabel.Text = "Submit Date:"
        '
        'ApplyDateLabel
        '
        Me.ApplyDateLabel.Location = New System.Drawing.Point(356, 208)
        Me.ApplyDateLabel.Name = "ApplyDateLabel"
        Me.ApplyDateLabel.Size = New System.Drawing.Size(68, 19)
        Me.ApplyDateLabel.TabIndex = 12
        Me.ApplyDateLabel.Text = "Apply Date:"
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(601, 208)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(69, 19)
        Me.ExpiryDateLabel.TabIndex = 14
        Me.ExpiryDateLabel.Text = "Expiry Date:"
        '
        'AlwValue1Label
        '
        Me.AlwValue1Label.Location = New System.Drawing.Point(34, 285)
        Me.AlwValue1Label.Name = "AlwValue1Label"
        Me.AlwValue1Label.Size = New System.Drawing.Size(68, 19)
        Me.AlwValue1Label.TabIndex = 16
        Me.AlwValue1Label.Text = "Alw Value1:"
        '
        'AlwValue2Label
        '
        Me.AlwValue2Label.Location = New System.Drawing.Point(34, 313)
        Me.AlwValue2Label.Name = "AlwValue2Label"
        Me.AlwValue2Label.Size = New System.Drawing.Size(68, 19)
        Me.AlwValue2Label.TabIndex = 18
        Me.AlwValue2Label.Text = "Alw Value2:"
        '
        'AlwValue3Label
        '
        Me.AlwValue3Label.Location = New System.Drawing.Point(34, 341)
        Me.AlwValue3Label.Name = "AlwValue3Label"
        Me.AlwValue3Label.Size = New System.Drawing.Size(68, 19)
        Me.AlwValue3Label.TabIndex = 20
        Me.AlwValue3Label.Text = "Alw Value3:"
        '
        'AlwValue4Label
        '
        Me.AlwValue4Label.Location = New System.Drawing.Point(34, 369)
        Me.AlwValue4Label.Name = "AlwValue4Label"
        Me.AlwValue4Label.Size = New System.Drawing.Size(68, 19)
        Me.AlwValue4Label.TabIndex = 22
        Me.AlwValue4Label.Text = "Alw Value4:"
        '
        'AlwValue5Label
        '
        Me.AlwValue5Label.Location = New System.Drawing.Point(34, 397)
        Me.AlwValue5Label.Name = "AlwValue5Label"
        Me.AlwValue5Label.Size = New System.Drawing.Size(68, 19)
        Me.AlwValue5Label.TabIndex = 24
        Me.AlwValue5Label.Text = "Alw Value5:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(339, 7)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel12.TabIndex = 205
        Me.KryptonLabel12.Text = "..."
        '
        'lbAllowanceValues
        '
        Me.lbAllowanceValues.CustomStyle = "stTitle"
        Me.lbAllowanceValues.Location = New System.Drawing.Point(38, 253)
        Me.lbAllowanceValues.Name = "lbAllowanceValues"
        Me.lbAllowanceValues.Size = New System.Drawing.Size(156, 27)
        Me.lbAllowanceValues.TabIndex = 8
        Me.lbAllowanceValues.Text = "Allowance Values"
        '
        'ALWBindingSource
        '
        Me.ALWBindingSource.DataSource = GetType(velvatix.BO.HR.ALW)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ALWBindingSource, True)
        '
        'AllowanceCodeKryptonTextBox
        '
        Me.AllowanceCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AllowanceCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never, resources.GetObject("AllowanceCodeKryptonTextBox.DataBindings")))
        Me.AllowanceCodeKryptonTextBox.Location = New System.Drawing.Point(21, 33)
        Me.AllowanceCodeKryptonTextBox.Name = "AllowanceCodeKryptonTextBox"
        Me.AllowanceCodeKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AllowanceCodeKryptonTextBox.TabIndex = 1
        '
        'CtrNoKryptonTextBox
        '
        Me.CtrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "CtrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never, resources.GetObject("CtrNoKryptonTextBox.DataBindings")))
        Me.CtrNoKryptonTextBox.Location = New System.Drawing.Point(21, 5)
        Me.CtrNoKryptonTextBox.Name = "CtrNoKryptonTextBox"
        Me.CtrNoKryptonTextBox.Size = New System.Drawing.Size(284, 22)
        Me.CtrNoKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(227, 94)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(575, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'LookupKryptonTextBox
        '
        Me.LookupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupKryptonTextBox.Location = New System.Drawing.Point(227, 122)
        Me.LookupKryptonTextBox.MaxLength = 10
        Me.LookupKryptonTextBox.Name = "LookupKryptonTextBox"
        Me.LookupKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.LookupKryptonTextBox.TabIndex = 2
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(227, 150)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(64, 22)
        Me.SuspendKryptonTextBox.TabIndex = 3
        '
        'SubmitDateKryptonTextBox
        '
        Me.SubmitDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "SubmitDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitDateKryptonTextBox.Location = New System.Drawing.Point(227, 208)
        Me.SubmitDateKryptonTextBox.Name = "SubmitDateKryptonTextBox"
        Me.SubmitDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitDateKryptonTextBox.TabIndex = 4
        Me.SubmitDateKryptonTextBox.Tag = ""
        '
        'ApplyDateKryptonTextBox
        '
        Me.ApplyDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "ApplyDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyDateKryptonTextBox.Location = New System.Drawing.Point(472, 208)
        Me.ApplyDateKryptonTextBox.Name = "ApplyDateKryptonTextBox"
        Me.ApplyDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApplyDateKryptonTextBox.TabIndex = 5
        Me.ApplyDateKryptonTextBox.Tag = ""
        '
        'ExpiryDateKryptonTextBox
        '
        Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(702, 208)
        Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
        Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpiryDateKryptonTextBox.TabIndex = 6
        Me.ExpiryDateKryptonTextBox.Tag = ""
        '
        'AlwValue1KryptonTextBox
        '
        Me.AlwValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AlwValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AlwValue1KryptonTextBox.Location = New System.Drawing.Point(227, 285)
        Me.AlwValue1KryptonTextBox.Name = "AlwValue1KryptonTextBox"
        Me.AlwValue1KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AlwValue1KryptonTextBox.TabIndex = 7
        Me.AlwValue1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AlwValue2KryptonTextBox
        '
        Me.AlwValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AlwValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AlwValue2KryptonTextBox.Location = New System.Drawing.Point(227, 313)
        Me.AlwValue2KryptonTextBox.Name = "AlwValue2KryptonTextBox"
        Me.AlwValue2KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AlwValue2KryptonTextBox.TabIndex = 8
        Me.AlwValue2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AlwValue3KryptonTextBox
        '
        Me.AlwValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AlwValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AlwValue3KryptonTextBox.Location = New System.Drawing.Point(227, 341)
        Me.AlwValue3KryptonTextBox.Name = "AlwValue3KryptonTextBox"
        Me.AlwValue3KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AlwValue3KryptonTextBox.TabIndex = 9
        Me.AlwValue3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AlwValue4KryptonTextBox
        '
        Me.AlwValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AlwValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AlwValue4KryptonTextBox.Location = New System.Drawing.Point(227, 369)
        Me.AlwValue4KryptonTextBox.Name = "AlwValue4KryptonTextBox"
        Me.AlwValue4KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AlwValue4KryptonTextBox.TabIndex = 10
        Me.AlwValue4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AlwValue5KryptonTextBox
        '
        Me.AlwValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ALWBindingSource, "AlwValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AlwValue5KryptonTextBox.Location = New System.Drawing.Point(227, 397)
        Me.AlwValue5KryptonTextBox.Name = "AlwValue5KryptonTextBox"
        Me.AlwValue5KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AlwValue5KryptonTextBox.TabIndex = 11
        Me.AlwValue5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'key
        '
        Me.key.Controls.Add(Me.lnkCtrNo)
        Me.key.Controls.Add(Me.KryptonLabel12)
        Me.key.Controls.Add(Me.CtrNoKryptonTextBox)
        Me.key.Controls.Add(Me.AllowanceCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(206, 20)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(625, 60)
        Me.key.TabIndex = 0
        '
        'lnkCtrNo
        '
        Me.lnkCtrNo.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkCtrNo.BackColor = System.Drawing.Color.Transparent
        Me.lnkCtrNo.DescriptionLabel = Me.KryptonLabel12
        Me.lnkCtrNo.LinkLabel = Nothing
        Me.lnkCtrNo.LinkSourceCode = "00"
        Me.lnkCtrNo.LinkTextBox = Me.CtrNoKryptonTextBox
        Me.lnkCtrNo.Location = New System.Drawing.Point(312, 4)
        Me.lnkCtrNo.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkCtrNo.Name = "lnkCtrNo"
        Me.lnkCtrNo.Prompt = ""
        Me.lnkCtrNo.Size = New System.Drawing.Size(27, 23)
        Me.lnkCtrNo.TabIndex = 206
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.SubmitDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(327, 208)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 202
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ApplyDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(572, 208)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 202
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ExpiryDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(802, 208)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 202
        Me.CalendarLink2.TabStop = False
        '
        'ALWUI
        '
        Me.Size = New System.Drawing.Size(873, 597)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ALWBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllowanceCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ALWBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AlwValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AlwValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AlwValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AlwValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AlwValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpiryDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApplyDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubmitDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CtrNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents lnkCtrNo As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AlwValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AlwValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AlwValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AlwValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AlwValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApplyDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAllowanceValues As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CtrNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AllowanceCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
