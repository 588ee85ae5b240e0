Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IDUI
    Inherits UI.UIGenPart

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLinkLabel1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink1 = New UI.QueryLink()
        Me.ItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.IRLink = New UI.QueryLink()
        Me.ItemCode = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.RecordNumberTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AdditionalCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RecordNumber = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.AdditionalCode = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.IDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ItemCode)
        Me.WP.Controls.Add(Me.AdditionalCode)
        Me.WP.Controls.Add(Me.Descriptn)
        Me.WP.Controls.Add(Me.RecordNumber)
        Me.WP.Controls.Add(Me.AdditionalCodeTextBox)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        Me.WP.Controls.Add(Me.key)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Controls.Add(Me.KryptonLinkLabel1)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.IRLink)
        Me.key.Controls.Add(Me.RecordNumberTextBox)
        Me.key.Controls.Add(Me.ItemCodeTextBox)
        Me.key.Location = New System.Drawing.Point(245, 33)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(558, 58)
        Me.key.TabIndex = 0
        '
        'KryptonLinkLabel1
        '
        Me.KryptonLinkLabel1.ClientMode = False
        Me.KryptonLinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.KryptonLinkLabel1.Location = New System.Drawing.Point(212, 4)
        Me.KryptonLinkLabel1.Name = "KryptonLinkLabel1"
        Me.KryptonLinkLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLinkLabel1.TabIndex = 10
        Me.KryptonLinkLabel1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "IR"
        Me.QueryLink1.LinkTextBox = Me.ItemCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(48, 30)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 11
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IDBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(3, 3)
        Me.ItemCodeTextBox.MaxLength = 20
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(172, 23)
        Me.ItemCodeTextBox.TabIndex = 1
        '
        'IDBindingSource
        '
        Me.IDBindingSource.DataSource = GetType(BO.PB.ID)
        '
        'IRLink
        '
        Me.IRLink.AutoSize = True
        Me.IRLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.IRLink.BackColor = System.Drawing.Color.Transparent
        Me.IRLink.DescriptionLabel = Me.KryptonLinkLabel1
        Me.IRLink.LinkLabel = Me.ItemCode
        Me.IRLink.LinkSourceCode = "IR"
        Me.IRLink.LinkTextBox = Me.ItemCodeTextBox
        Me.IRLink.Location = New System.Drawing.Point(181, 4)
        Me.IRLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.IRLink.Name = "IRLink"
        Me.IRLink.Prompt = "Select Item Code"
        Me.IRLink.Size = New System.Drawing.Size(29, 21)
        Me.IRLink.TabIndex = 7
        Me.IRLink.TabStop = False
        '
        'ItemCode
        '
        Me.ItemCode.AutoSize = True
        Me.ItemCode.ClientMode = False
        Me.ItemCode.LinkColor = System.Drawing.Color.Blue
        Me.ItemCode.Location = New System.Drawing.Point(24, 36)
        Me.ItemCode.Name = "ItemCode"
        Me.ItemCode.Size = New System.Drawing.Size(78, 20)
        Me.ItemCode.TabIndex = 10
        Me.ItemCode.Text = "Item Code"
        '
        'RecordNumberTextBox
        '
        Me.RecordNumberTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IDBindingSource, "RecordNumber", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RecordNumberTextBox.Location = New System.Drawing.Point(3, 30)
        Me.RecordNumberTextBox.MaxLength = 1
        Me.RecordNumberTextBox.Name = "RecordNumberTextBox"
        Me.RecordNumberTextBox.Size = New System.Drawing.Size(39, 23)
        Me.RecordNumberTextBox.TabIndex = 2
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(248, 117)
        Me.DescriptnTextBox.Multiline = True
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(555, 115)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'AdditionalCodeTextBox
        '
        Me.AdditionalCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IDBindingSource, "AdditionalCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AdditionalCodeTextBox.Location = New System.Drawing.Point(248, 238)
        Me.AdditionalCodeTextBox.Name = "AdditionalCodeTextBox"
        Me.AdditionalCodeTextBox.Size = New System.Drawing.Size(172, 23)
        Me.AdditionalCodeTextBox.TabIndex = 2
        '
        'RecordNumber
        '
        Me.RecordNumber.AutoSize = True
        Me.RecordNumber.Location = New System.Drawing.Point(24, 63)
        Me.RecordNumber.Name = "RecordNumber"
        Me.RecordNumber.Size = New System.Drawing.Size(150, 20)
        Me.RecordNumber.TabIndex = 9
        Me.RecordNumber.Text = "Record Number"
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(24, 117)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(83, 20)
        Me.Descriptn.TabIndex = 9
        Me.Descriptn.Text = "Description"
        '
        'AdditionalCode
        '
        Me.AdditionalCode.AutoSize = True
        Me.AdditionalCode.Location = New System.Drawing.Point(24, 238)
        Me.AdditionalCode.Name = "AdditionalCode"
        Me.AdditionalCode.Size = New System.Drawing.Size(113, 20)
        Me.AdditionalCode.TabIndex = 9
        Me.AdditionalCode.Text = "Additional Code"
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.IDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel

    Friend WithEvents IDBindingSource As Gizmox.WebGUI.Forms.BindingSource

    Friend WithEvents ItemCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RecordNumberTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemCode As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents RecordNumber As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AdditionalCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AdditionalCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IRLink As UI.QueryLink
    Friend WithEvents KryptonLinkLabel1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink1 As UI.QueryLink
End Class
End Namespace
