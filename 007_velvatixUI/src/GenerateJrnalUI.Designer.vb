<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GenerateJrnalUI
    Inherits UIPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Me.JrnalType = New Gizmox.WebGUI.Forms.Label
        Me.Period = New Gizmox.WebGUI.Forms.Label
        Me.TransDate = New Gizmox.WebGUI.Forms.Label
        Me.Treference = New Gizmox.WebGUI.Forms.Label
        Me.AccntCode = New Gizmox.WebGUI.Forms.Label
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label
        Me.Amount = New Gizmox.WebGUI.Forms.Label
        Me.D_C = New Gizmox.WebGUI.Forms.Label
        Me.AnalT0 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT1 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT3 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT2 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT4 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT5 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT6 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT7 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT8 = New Gizmox.WebGUI.Forms.Label
        Me.AnalT9 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        Me.btnReturnToAllocation = New Gizmox.WebGUI.Forms.Button
        Me.JDLink = New velvatix.UI.QueryLink
        Me.JrnalTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SimpleLedgerTransBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KQueryLink11 = New velvatix.UI.QueryLink
        Me.AccntCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink10 = New velvatix.UI.QueryLink
        Me.AnalT9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink9 = New velvatix.UI.QueryLink
        Me.AnalT8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink8 = New velvatix.UI.QueryLink
        Me.AnalT7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink7 = New velvatix.UI.QueryLink
        Me.AnalT6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink6 = New velvatix.UI.QueryLink
        Me.AnalT5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink5 = New velvatix.UI.QueryLink
        Me.AnalT4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink4 = New velvatix.UI.QueryLink
        Me.AnalT3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink3 = New velvatix.UI.QueryLink
        Me.AnalT2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink2 = New velvatix.UI.QueryLink
        Me.AnalT1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KQueryLink1 = New velvatix.UI.QueryLink
        Me.AnalT0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DCKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.TreferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.ErrorProvider2 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.SimpleLedgerTransBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.QueryLink1)
        Me.Part.Controls.Add(Me.btnReturnToAllocation)
        Me.Part.Controls.Add(Me.JrnalType)
        Me.Part.Controls.Add(Me.KQueryLink11)
        Me.Part.Controls.Add(Me.JDLink)
        Me.Part.Controls.Add(Me.KQueryLink10)
        Me.Part.Controls.Add(Me.JrnalTypeKryptonTextBox)
        Me.Part.Controls.Add(Me.KQueryLink9)
        Me.Part.Controls.Add(Me.KryptonLabel1)
        Me.Part.Controls.Add(Me.KQueryLink8)
        Me.Part.Controls.Add(Me.PeriodKryptonTextBox)
        Me.Part.Controls.Add(Me.KQueryLink7)
        Me.Part.Controls.Add(Me.Period)
        Me.Part.Controls.Add(Me.AnalT9)
        Me.Part.Controls.Add(Me.TransDateKryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT9KryptonTextBox)
        Me.Part.Controls.Add(Me.TransDate)
        Me.Part.Controls.Add(Me.AnalT8)
        Me.Part.Controls.Add(Me.KQueryLink6)
        Me.Part.Controls.Add(Me.AnalT8KryptonTextBox)
        Me.Part.Controls.Add(Me.TreferenceKryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT7)
        Me.Part.Controls.Add(Me.KQueryLink5)
        Me.Part.Controls.Add(Me.AnalT7KryptonTextBox)
        Me.Part.Controls.Add(Me.Treference)
        Me.Part.Controls.Add(Me.AnalT6)
        Me.Part.Controls.Add(Me.KQueryLink4)
        Me.Part.Controls.Add(Me.AnalT6KryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT0KryptonTextBox)
        Me.Part.Controls.Add(Me.D_C)
        Me.Part.Controls.Add(Me.KQueryLink3)
        Me.Part.Controls.Add(Me.DCKryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT0)
        Me.Part.Controls.Add(Me.Amount)
        Me.Part.Controls.Add(Me.KQueryLink2)
        Me.Part.Controls.Add(Me.AmountKryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT1KryptonTextBox)
        Me.Part.Controls.Add(Me.Descriptn)
        Me.Part.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.Part.Controls.Add(Me.KQueryLink1)
        Me.Part.Controls.Add(Me.AccntCode)
        Me.Part.Controls.Add(Me.AnalT1)
        Me.Part.Controls.Add(Me.AccntCodeKryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT3KryptonTextBox)
        Me.Part.Controls.Add(Me.KryptonLabel2)
        Me.Part.Controls.Add(Me.AnalT3)
        Me.Part.Controls.Add(Me.AnalT2KryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT2)
        Me.Part.Controls.Add(Me.AnalT4KryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT4)
        Me.Part.Controls.Add(Me.AnalT5KryptonTextBox)
        Me.Part.Controls.Add(Me.AnalT5)
        Me.Part.Size = New System.Drawing.Size(961, 459)
        '
        'JrnalType
        '
        Me.JrnalType.AutoSize = True
        Me.JrnalType.Location = New System.Drawing.Point(4, 17)
        Me.JrnalType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.JrnalType.Name = "JrnalType"
        Me.JrnalType.Size = New System.Drawing.Size(61, 13)
        Me.JrnalType.TabIndex = 0
        Me.JrnalType.Text = "Jrnal Type:"
        '
        'Period
        '
        Me.Period.AutoSize = True
        Me.Period.Location = New System.Drawing.Point(4, 82)
        Me.Period.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(41, 13)
        Me.Period.TabIndex = 2
        Me.Period.Text = "Period:"
        '
        'TransDate
        '
        Me.TransDate.AutoSize = True
        Me.TransDate.Location = New System.Drawing.Point(4, 115)
        Me.TransDate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.Size = New System.Drawing.Size(64, 13)
        Me.TransDate.TabIndex = 4
        Me.TransDate.Text = "Trans Date:"
        '
        'Treference
        '
        Me.Treference.AutoSize = True
        Me.Treference.Location = New System.Drawing.Point(4, 50)
        Me.Treference.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Treference.Name = "Treference"
        Me.Treference.Size = New System.Drawing.Size(64, 13)
        Me.Treference.TabIndex = 6
        Me.Treference.Text = "Treference:"
        '
        'AccntCode
        '
        Me.AccntCode.AutoSize = True
        Me.AccntCode.Location = New System.Drawing.Point(4, 179)
        Me.AccntCode.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AccntCode.Name = "AccntCode"
        Me.AccntCode.Size = New System.Drawing.Size(66, 13)
        Me.AccntCode.TabIndex = 8
        Me.AccntCode.Text = "Accnt Code:"
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(4, 146)
        Me.Descriptn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(56, 13)
        Me.Descriptn.TabIndex = 10
        Me.Descriptn.Text = "Descriptn:"
        '
        'Amount
        '
        Me.Amount.AutoSize = True
        Me.Amount.Location = New System.Drawing.Point(4, 246)
        Me.Amount.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Amount.Name = "Amount"
        Me.Amount.Size = New System.Drawing.Size(48, 13)
        Me.Amount.TabIndex = 12
        Me.Amount.Text = "Amount:"
        '
        'D_C
        '
        Me.D_C.Location = New System.Drawing.Point(9, 282)
        Me.D_C.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.D_C.Name = "D_C"
        Me.D_C.Size = New System.Drawing.Size(36, 20)
        Me.D_C.TabIndex = 14
        Me.D_C.Text = "DC:"
        '
        'AnalT0
        '
        Me.AnalT0.Location = New System.Drawing.Point(606, 17)
        Me.AnalT0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT0.Name = "AnalT0"
        Me.AnalT0.Size = New System.Drawing.Size(151, 20)
        Me.AnalT0.TabIndex = 16
        Me.AnalT0.Text = "Anal T0:"
        '
        'AnalT1
        '
        Me.AnalT1.Location = New System.Drawing.Point(606, 48)
        Me.AnalT1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT1.Name = "AnalT1"
        Me.AnalT1.Size = New System.Drawing.Size(151, 20)
        Me.AnalT1.TabIndex = 18
        Me.AnalT1.Text = "Anal T1:"
        '
        'AnalT3
        '
        Me.AnalT3.Location = New System.Drawing.Point(606, 115)
        Me.AnalT3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT3.Name = "AnalT3"
        Me.AnalT3.Size = New System.Drawing.Size(151, 20)
        Me.AnalT3.TabIndex = 20
        Me.AnalT3.Text = "Anal T3:"
        '
        'AnalT2
        '
        Me.AnalT2.Location = New System.Drawing.Point(606, 82)
        Me.AnalT2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT2.Name = "AnalT2"
        Me.AnalT2.Size = New System.Drawing.Size(151, 20)
        Me.AnalT2.TabIndex = 22
        Me.AnalT2.Text = "Anal T2:"
        '
        'AnalT4
        '
        Me.AnalT4.Location = New System.Drawing.Point(606, 148)
        Me.AnalT4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT4.Name = "AnalT4"
        Me.AnalT4.Size = New System.Drawing.Size(151, 20)
        Me.AnalT4.TabIndex = 24
        Me.AnalT4.Text = "Anal T4:"
        '
        'AnalT5
        '
        Me.AnalT5.Location = New System.Drawing.Point(606, 181)
        Me.AnalT5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT5.Name = "AnalT5"
        Me.AnalT5.Size = New System.Drawing.Size(151, 20)
        Me.AnalT5.TabIndex = 26
        Me.AnalT5.Text = "Anal T5:"
        '
        'AnalT6
        '
        Me.AnalT6.Location = New System.Drawing.Point(606, 212)
        Me.AnalT6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT6.Name = "AnalT6"
        Me.AnalT6.Size = New System.Drawing.Size(151, 20)
        Me.AnalT6.TabIndex = 28
        Me.AnalT6.Text = "Anal T6:"
        '
        'AnalT7
        '
        Me.AnalT7.Location = New System.Drawing.Point(606, 246)
        Me.AnalT7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT7.Name = "AnalT7"
        Me.AnalT7.Size = New System.Drawing.Size(151, 20)
        Me.AnalT7.TabIndex = 30
        Me.AnalT7.Text = "Anal T7:"
        '
        'AnalT8
        '
        Me.AnalT8.Location = New System.Drawing.Point(606, 279)
        Me.AnalT8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT8.Name = "AnalT8"
        Me.AnalT8.Size = New System.Drawing.Size(151, 20)
        Me.AnalT8.TabIndex = 32
        Me.AnalT8.Text = "Anal T8:"
        '
        'AnalT9
        '
        Me.AnalT9.Location = New System.Drawing.Point(606, 312)
        Me.AnalT9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT9.Name = "AnalT9"
        Me.AnalT9.Size = New System.Drawing.Size(151, 20)
        Me.AnalT9.TabIndex = 34
        Me.AnalT9.Text = "Anal T9:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(284, 21)
        Me.KryptonLabel1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(338, 184)
        Me.KryptonLabel2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(245, 20)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "..."
        '
        'btnReturnToAllocation
        '
        Me.btnReturnToAllocation.Location = New System.Drawing.Point(648, 381)
        Me.btnReturnToAllocation.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnReturnToAllocation.Name = "btnReturnToAllocation"
        Me.btnReturnToAllocation.Size = New System.Drawing.Size(219, 39)
        Me.btnReturnToAllocation.TabIndex = 18
        Me.btnReturnToAllocation.Text = "Return to Allocation"
        '
        'JDLink
        '
        Me.JDLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.JDLink.BackColor = System.Drawing.Color.Transparent
        Me.JDLink.DescriptionLabel = Me.KryptonLabel1
        Me.JDLink.DescriptionTextBox = Nothing
        Me.JDLink.LinkLabel = Me.JrnalType
        Me.JDLink.LinkSourceCode = "JDAA"
        Me.JDLink.LinkTextBox = Me.JrnalTypeKryptonTextBox
        Me.JDLink.Location = New System.Drawing.Point(260, 19)
        Me.JDLink.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.JDLink.Name = "JDLink"
        Me.JDLink.Prompt = ""
        Me.JDLink.Size = New System.Drawing.Size(26, 27)
        Me.JDLink.TabIndex = 39
        Me.JDLink.TabStop = False
        '
        'JrnalTypeKryptonTextBox
        '
        Me.JrnalTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "JrnalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalTypeKryptonTextBox.Location = New System.Drawing.Point(181, 19)
        Me.JrnalTypeKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.JrnalTypeKryptonTextBox.MaxLength = 5
        Me.JrnalTypeKryptonTextBox.Name = "JrnalTypeKryptonTextBox"
        Me.JrnalTypeKryptonTextBox.Size = New System.Drawing.Size(79, 23)
        Me.JrnalTypeKryptonTextBox.TabIndex = 0
        '
        'SimpleLedgerTransBindingSource
        '
        Me.SimpleLedgerTransBindingSource.DataSource = GetType(velvatix.BO.LA.SimpleLedgerTrans)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.SimpleLedgerTransBindingSource, True)
        '
        'KQueryLink11
        '
        Me.KQueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink11.DescriptionLabel = Me.KryptonLabel2
        Me.KQueryLink11.DescriptionTextBox = Nothing
        Me.KQueryLink11.LinkLabel = Me.AccntCode
        Me.KQueryLink11.LinkSourceCode = "CA"
        Me.KQueryLink11.LinkTextBox = Me.AccntCodeKryptonTextBox
        Me.KQueryLink11.Location = New System.Drawing.Point(314, 179)
        Me.KQueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink11.Name = "KQueryLink11"
        Me.KQueryLink11.Prompt = ""
        Me.KQueryLink11.Size = New System.Drawing.Size(24, 27)
        Me.KQueryLink11.TabIndex = 6
        Me.KQueryLink11.TabStop = False
        '
        'AccntCodeKryptonTextBox
        '
        Me.AccntCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeKryptonTextBox.Location = New System.Drawing.Point(181, 179)
        Me.AccntCodeKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AccntCodeKryptonTextBox.MaxLength = 15
        Me.AccntCodeKryptonTextBox.Name = "AccntCodeKryptonTextBox"
        Me.AccntCodeKryptonTextBox.Size = New System.Drawing.Size(131, 23)
        Me.AccntCodeKryptonTextBox.TabIndex = 5
        '
        'KQueryLink10
        '
        Me.KQueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink10.DescriptionLabel = Nothing
        Me.KQueryLink10.DescriptionTextBox = Nothing
        Me.KQueryLink10.LinkLabel = Me.AnalT9
        Me.KQueryLink10.LinkSourceCode = "T9"
        Me.KQueryLink10.LinkTextBox = Me.AnalT9KryptonTextBox
        Me.KQueryLink10.Location = New System.Drawing.Point(870, 308)
        Me.KQueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink10.Name = "KQueryLink10"
        Me.KQueryLink10.Prompt = ""
        Me.KQueryLink10.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink10.TabIndex = 37
        Me.KQueryLink10.TabStop = False
        '
        'AnalT9KryptonTextBox
        '
        Me.AnalT9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9KryptonTextBox.Location = New System.Drawing.Point(765, 309)
        Me.AnalT9KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT9KryptonTextBox.Name = "AnalT9KryptonTextBox"
        Me.AnalT9KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT9KryptonTextBox.TabIndex = 17
        Me.AnalT9KryptonTextBox.WordWrap = False
        '
        'KQueryLink9
        '
        Me.KQueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink9.DescriptionLabel = Nothing
        Me.KQueryLink9.DescriptionTextBox = Nothing
        Me.KQueryLink9.LinkLabel = Me.AnalT8
        Me.KQueryLink9.LinkSourceCode = "T8"
        Me.KQueryLink9.LinkTextBox = Me.AnalT8KryptonTextBox
        Me.KQueryLink9.Location = New System.Drawing.Point(870, 275)
        Me.KQueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink9.Name = "KQueryLink9"
        Me.KQueryLink9.Prompt = ""
        Me.KQueryLink9.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink9.TabIndex = 37
        Me.KQueryLink9.TabStop = False
        '
        'AnalT8KryptonTextBox
        '
        Me.AnalT8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8KryptonTextBox.Location = New System.Drawing.Point(765, 276)
        Me.AnalT8KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT8KryptonTextBox.Name = "AnalT8KryptonTextBox"
        Me.AnalT8KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT8KryptonTextBox.TabIndex = 16
        Me.AnalT8KryptonTextBox.WordWrap = False
        '
        'KQueryLink8
        '
        Me.KQueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink8.DescriptionLabel = Nothing
        Me.KQueryLink8.DescriptionTextBox = Nothing
        Me.KQueryLink8.LinkLabel = Me.AnalT7
        Me.KQueryLink8.LinkSourceCode = "T7"
        Me.KQueryLink8.LinkTextBox = Me.AnalT7KryptonTextBox
        Me.KQueryLink8.Location = New System.Drawing.Point(870, 241)
        Me.KQueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink8.Name = "KQueryLink8"
        Me.KQueryLink8.Prompt = ""
        Me.KQueryLink8.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink8.TabIndex = 37
        Me.KQueryLink8.TabStop = False
        '
        'AnalT7KryptonTextBox
        '
        Me.AnalT7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7KryptonTextBox.Location = New System.Drawing.Point(765, 243)
        Me.AnalT7KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT7KryptonTextBox.Name = "AnalT7KryptonTextBox"
        Me.AnalT7KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT7KryptonTextBox.TabIndex = 15
        Me.AnalT7KryptonTextBox.WordWrap = False
        '
        'KQueryLink7
        '
        Me.KQueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink7.DescriptionLabel = Nothing
        Me.KQueryLink7.DescriptionTextBox = Nothing
        Me.KQueryLink7.LinkLabel = Me.AnalT6
        Me.KQueryLink7.LinkSourceCode = "T6"
        Me.KQueryLink7.LinkTextBox = Me.AnalT6KryptonTextBox
        Me.KQueryLink7.Location = New System.Drawing.Point(870, 208)
        Me.KQueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink7.Name = "KQueryLink7"
        Me.KQueryLink7.Prompt = ""
        Me.KQueryLink7.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink7.TabIndex = 37
        Me.KQueryLink7.TabStop = False
        '
        'AnalT6KryptonTextBox
        '
        Me.AnalT6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6KryptonTextBox.Location = New System.Drawing.Point(765, 209)
        Me.AnalT6KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT6KryptonTextBox.Name = "AnalT6KryptonTextBox"
        Me.AnalT6KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT6KryptonTextBox.TabIndex = 14
        Me.AnalT6KryptonTextBox.WordWrap = False
        '
        'KQueryLink6
        '
        Me.KQueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink6.DescriptionLabel = Nothing
        Me.KQueryLink6.DescriptionTextBox = Nothing
        Me.KQueryLink6.LinkLabel = Me.AnalT5
        Me.KQueryLink6.LinkSourceCode = "T5"
        Me.KQueryLink6.LinkTextBox = Me.AnalT5KryptonTextBox
        Me.KQueryLink6.Location = New System.Drawing.Point(870, 177)
        Me.KQueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink6.Name = "KQueryLink6"
        Me.KQueryLink6.Prompt = ""
        Me.KQueryLink6.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink6.TabIndex = 37
        Me.KQueryLink6.TabStop = False
        '
        'AnalT5KryptonTextBox
        '
        Me.AnalT5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5KryptonTextBox.Location = New System.Drawing.Point(765, 178)
        Me.AnalT5KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT5KryptonTextBox.Name = "AnalT5KryptonTextBox"
        Me.AnalT5KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT5KryptonTextBox.TabIndex = 13
        Me.AnalT5KryptonTextBox.WordWrap = False
        '
        'KQueryLink5
        '
        Me.KQueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink5.DescriptionLabel = Nothing
        Me.KQueryLink5.DescriptionTextBox = Nothing
        Me.KQueryLink5.LinkLabel = Me.AnalT4
        Me.KQueryLink5.LinkSourceCode = "T4"
        Me.KQueryLink5.LinkTextBox = Me.AnalT4KryptonTextBox
        Me.KQueryLink5.Location = New System.Drawing.Point(870, 144)
        Me.KQueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink5.Name = "KQueryLink5"
        Me.KQueryLink5.Prompt = ""
        Me.KQueryLink5.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink5.TabIndex = 37
        Me.KQueryLink5.TabStop = False
        '
        'AnalT4KryptonTextBox
        '
        Me.AnalT4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4KryptonTextBox.Location = New System.Drawing.Point(765, 145)
        Me.AnalT4KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT4KryptonTextBox.Name = "AnalT4KryptonTextBox"
        Me.AnalT4KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT4KryptonTextBox.TabIndex = 12
        Me.AnalT4KryptonTextBox.WordWrap = False
        '
        'KQueryLink4
        '
        Me.KQueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink4.DescriptionLabel = Nothing
        Me.KQueryLink4.DescriptionTextBox = Nothing
        Me.KQueryLink4.LinkLabel = Me.AnalT3
        Me.KQueryLink4.LinkSourceCode = "T3"
        Me.KQueryLink4.LinkTextBox = Me.AnalT3KryptonTextBox
        Me.KQueryLink4.Location = New System.Drawing.Point(870, 111)
        Me.KQueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink4.Name = "KQueryLink4"
        Me.KQueryLink4.Prompt = ""
        Me.KQueryLink4.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink4.TabIndex = 37
        Me.KQueryLink4.TabStop = False
        '
        'AnalT3KryptonTextBox
        '
        Me.AnalT3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3KryptonTextBox.Location = New System.Drawing.Point(765, 112)
        Me.AnalT3KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT3KryptonTextBox.Name = "AnalT3KryptonTextBox"
        Me.AnalT3KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT3KryptonTextBox.TabIndex = 11
        Me.AnalT3KryptonTextBox.WordWrap = False
        '
        'KQueryLink3
        '
        Me.KQueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink3.DescriptionLabel = Nothing
        Me.KQueryLink3.DescriptionTextBox = Nothing
        Me.KQueryLink3.LinkLabel = Me.AnalT2
        Me.KQueryLink3.LinkSourceCode = "T2"
        Me.KQueryLink3.LinkTextBox = Me.AnalT2KryptonTextBox
        Me.KQueryLink3.Location = New System.Drawing.Point(870, 77)
        Me.KQueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink3.Name = "KQueryLink3"
        Me.KQueryLink3.Prompt = ""
        Me.KQueryLink3.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink3.TabIndex = 37
        Me.KQueryLink3.TabStop = False
        '
        'AnalT2KryptonTextBox
        '
        Me.AnalT2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2KryptonTextBox.Location = New System.Drawing.Point(765, 79)
        Me.AnalT2KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT2KryptonTextBox.Name = "AnalT2KryptonTextBox"
        Me.AnalT2KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT2KryptonTextBox.TabIndex = 10
        Me.AnalT2KryptonTextBox.WordWrap = False
        '
        'KQueryLink2
        '
        Me.KQueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink2.DescriptionLabel = Nothing
        Me.KQueryLink2.DescriptionTextBox = Nothing
        Me.KQueryLink2.LinkLabel = Me.AnalT1
        Me.KQueryLink2.LinkSourceCode = "T1"
        Me.KQueryLink2.LinkTextBox = Me.AnalT1KryptonTextBox
        Me.KQueryLink2.Location = New System.Drawing.Point(870, 47)
        Me.KQueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink2.Name = "KQueryLink2"
        Me.KQueryLink2.Prompt = ""
        Me.KQueryLink2.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink2.TabIndex = 37
        Me.KQueryLink2.TabStop = False
        '
        'AnalT1KryptonTextBox
        '
        Me.AnalT1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1KryptonTextBox.Location = New System.Drawing.Point(765, 45)
        Me.AnalT1KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT1KryptonTextBox.Name = "AnalT1KryptonTextBox"
        Me.AnalT1KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT1KryptonTextBox.TabIndex = 9
        Me.AnalT1KryptonTextBox.WordWrap = False
        '
        'KQueryLink1
        '
        Me.KQueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink1.DescriptionLabel = Nothing
        Me.KQueryLink1.DescriptionTextBox = Nothing
        Me.KQueryLink1.LinkLabel = Me.AnalT0
        Me.KQueryLink1.LinkSourceCode = "T0"
        Me.KQueryLink1.LinkTextBox = Me.AnalT0KryptonTextBox
        Me.KQueryLink1.Location = New System.Drawing.Point(870, 14)
        Me.KQueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink1.Name = "KQueryLink1"
        Me.KQueryLink1.Prompt = ""
        Me.KQueryLink1.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink1.TabIndex = 37
        Me.KQueryLink1.TabStop = False
        '
        'AnalT0KryptonTextBox
        '
        Me.AnalT0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0KryptonTextBox.Location = New System.Drawing.Point(765, 14)
        Me.AnalT0KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT0KryptonTextBox.Name = "AnalT0KryptonTextBox"
        Me.AnalT0KryptonTextBox.Size = New System.Drawing.Size(97, 23)
        Me.AnalT0KryptonTextBox.TabIndex = 8
        Me.AnalT0KryptonTextBox.WordWrap = False
        '
        'DCKryptonTextBox
        '
        Me.DCKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "D_C", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DCKryptonTextBox.Location = New System.Drawing.Point(181, 279)
        Me.DCKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DCKryptonTextBox.MaxLength = 1
        Me.DCKryptonTextBox.Name = "DCKryptonTextBox"
        Me.DCKryptonTextBox.Size = New System.Drawing.Size(55, 23)
        Me.DCKryptonTextBox.TabIndex = 7
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(181, 246)
        Me.AmountKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(131, 23)
        Me.AmountKryptonTextBox.TabIndex = 6
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(181, 146)
        Me.DescriptnKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(402, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 4
        '
        'TreferenceKryptonTextBox
        '
        Me.TreferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceKryptonTextBox.Location = New System.Drawing.Point(181, 50)
        Me.TreferenceKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreferenceKryptonTextBox.Name = "TreferenceKryptonTextBox"
        Me.TreferenceKryptonTextBox.Size = New System.Drawing.Size(131, 23)
        Me.TreferenceKryptonTextBox.TabIndex = 1
        '
        'TransDateKryptonTextBox
        '
        Me.TransDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(181, 115)
        Me.TransDateKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
        Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(131, 23)
        Me.TransDateKryptonTextBox.TabIndex = 3
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SimpleLedgerTransBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(181, 82)
        Me.PeriodKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(131, 23)
        Me.PeriodKryptonTextBox.TabIndex = 2
        '
        'BindingSourceRefresh1
        '
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.PeriodKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(317, 82)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(26, 27)
        Me.QueryLink1.TabIndex = 39
        Me.QueryLink1.TabStop = False
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.BlinkRate = 3
        Me.ErrorProvider2.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'GenerateJrnalUI
        '
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(961, 459)
        Me.Text = "Generate Journal"
        Me.Part.ResumeLayout(False)
        CType(Me.SimpleLedgerTransBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DCKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SimpleLedgerTransBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KQueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents JDLink As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents TreferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents btnReturnToAllocation As Gizmox.WebGUI.Forms.Button
    Friend WithEvents JrnalType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Period As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Treference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Amount As Gizmox.WebGUI.Forms.Label
    Friend WithEvents D_C As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ErrorProvider2 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
