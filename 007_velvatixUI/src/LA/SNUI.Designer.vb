Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SNUI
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
        Me.FormatLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SNBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LedgerTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NextNumberTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.SequenceCode = New Gizmox.WebGUI.Forms.Label()
        Me.LDG = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.labAutoReset = New Gizmox.WebGUI.Forms.Label()
        Me.NextNumber = New Gizmox.WebGUI.Forms.Label()
        Me.FormatKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkAutoReset = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.SNBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        Me.WP.Controls.Add(Me.chkAutoReset)
        Me.WP.Controls.Add(Me.FormatLabel)
        Me.WP.Controls.Add(Me.FormatKryptonTextBox)
        Me.WP.Controls.Add(Me.NextNumber)
        Me.WP.Controls.Add(Me.labAutoReset)
        Me.WP.Controls.Add(Me.Descriptn)
        Me.WP.Controls.Add(Me.LDG)
        Me.WP.Controls.Add(Me.SequenceCode)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.DescriptionTextBox)
        Me.WP.Controls.Add(Me.NextNumberTextBox)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'FormatLabel
        '
        Me.FormatLabel.AutoSize = True
        Me.FormatLabel.Location = New System.Drawing.Point(23, 240)
        Me.FormatLabel.Name = "FormatLabel"
        Me.FormatLabel.Size = New System.Drawing.Size(61, 20)
        Me.FormatLabel.TabIndex = 11
        Me.FormatLabel.Text = "Format:"
        '
        'SNBindingSource
        '
        Me.SNBindingSource.DataSource = GetType(velvatix.BO.LA.SN)
        '
        'CodeTextBox
        '
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SNBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(37, 3)
        Me.CodeTextBox.MaxLength = 5
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CodeTextBox.TabIndex = 0
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SNBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(342, 121)
        Me.DescriptionTextBox.MaxLength = 30
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(312, 23)
        Me.DescriptionTextBox.TabIndex = 1
        '
        'LedgerTextBox
        '
        Me.LedgerTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SNBindingSource, "Ledger", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LedgerTextBox.Location = New System.Drawing.Point(37, 32)
        Me.LedgerTextBox.MaxLength = 1
        Me.LedgerTextBox.Name = "LedgerTextBox"
        Me.LedgerTextBox.Size = New System.Drawing.Size(48, 23)
        Me.LedgerTextBox.TabIndex = 1
        '
        'NextNumberTextBox
        '
        Me.NextNumberTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SNBindingSource, "NextNumber", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextNumberTextBox.Location = New System.Drawing.Point(342, 202)
        Me.NextNumberTextBox.MaxLength = 7
        Me.NextNumberTextBox.Name = "NextNumberTextBox"
        Me.NextNumberTextBox.Size = New System.Drawing.Size(100, 23)
        Me.NextNumberTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.CodeTextBox)
        Me.key.Controls.Add(Me.LedgerTextBox)
        Me.key.Location = New System.Drawing.Point(305, 50)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(346, 60)
        Me.key.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "SN"
        Me.QueryLink2.LinkTextBox = Me.CodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(141, 6)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 3
        Me.QueryLink2.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "BD"
        Me.QueryLink1.LinkTextBox = Me.LedgerTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(88, 35)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(30, 22)
        Me.QueryLink1.TabIndex = 3
        Me.QueryLink1.TabStop = False
        '
        'SequenceCode
        '
        Me.SequenceCode.AutoSize = True
        Me.SequenceCode.Location = New System.Drawing.Point(23, 50)
        Me.SequenceCode.Name = "SequenceCode"
        Me.SequenceCode.Size = New System.Drawing.Size(114, 20)
        Me.SequenceCode.TabIndex = 11
        Me.SequenceCode.Text = "Sequence Code"
        '
        'LDG
        '
        Me.LDG.AutoSize = True
        Me.LDG.Location = New System.Drawing.Point(23, 78)
        Me.LDG.Name = "LDG"
        Me.LDG.Size = New System.Drawing.Size(112, 20)
        Me.LDG.TabIndex = 11
        Me.LDG.Text = "Apply to Ledger"
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(23, 118)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(83, 20)
        Me.Descriptn.TabIndex = 11
        Me.Descriptn.Text = "Description"
        '
        'labAutoReset
        '
        Me.labAutoReset.AutoSize = True
        Me.labAutoReset.Location = New System.Drawing.Point(23, 174)
        Me.labAutoReset.Name = "lbAutoReset"
        Me.labAutoReset.Size = New System.Drawing.Size(271, 20)
        Me.labAutoReset.TabIndex = 11
        Me.labAutoReset.Text = "Auto Reset"
        '
        'NextNumber
        '
        Me.NextNumber.AutoSize = True
        Me.NextNumber.Location = New System.Drawing.Point(23, 202)
        Me.NextNumber.Name = "NextNumber"
        Me.NextNumber.Size = New System.Drawing.Size(92, 20)
        Me.NextNumber.TabIndex = 11
        Me.NextNumber.Text = "NextNumber"
        '
        'FormatKryptonTextBox
        '
        Me.FormatKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SNBindingSource, "Format", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FormatKryptonTextBox.Location = New System.Drawing.Point(342, 237)
        Me.FormatKryptonTextBox.MaxLength = 20
        Me.FormatKryptonTextBox.Name = "FormatKryptonTextBox"
        Me.FormatKryptonTextBox.Size = New System.Drawing.Size(312, 23)
        Me.FormatKryptonTextBox.TabIndex = 4
        '
        'chkAutoReset
        '
        Me.chkAutoReset.AutoSize = True
        Me.chkAutoReset.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkAutoReset.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.SNBindingSource, "AutoReset", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.chkAutoReset.Location = New System.Drawing.Point(342, 170)
        Me.chkAutoReset.Name = "chkAutoReset"
        Me.chkAutoReset.Size = New System.Drawing.Size(32, 17)
        Me.chkAutoReset.TabIndex = 2
        Me.chkAutoReset.Text = "_"
        Me.chkAutoReset.UseVisualStyleBackColor = True
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.SNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SNBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LedgerTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NextNumberTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents NextNumber As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAutoReset As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LDG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SequenceCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents FormatKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FormatLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkAutoReset As Gizmox.WebGUI.Forms.CheckBox

End Class
End Namespace
