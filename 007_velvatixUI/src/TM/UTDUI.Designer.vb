Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UTDUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UTDUI))
        Me.UtdCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ImportQdIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DAGLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UtdSchemaLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.labAllowInsert = New Gizmox.WebGUI.Forms.Label()
        Me.labAllowDelete = New Gizmox.WebGUI.Forms.Label()
        Me.UTDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.UtdCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ImportQdIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DAGKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UtdSchemaKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DeleteKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AllowInsertKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lnkConn = New velvatix.UI.QueryLink()
        Me.DALookUp = New velvatix.UI.QueryLink()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.UTDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Size = New System.Drawing.Size(885, 458)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(887, 535)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'UtdCodeLabel
        '
        Me.UtdCodeLabel.Location = New System.Drawing.Point(19, 22)
        Me.UtdCodeLabel.Name = "UtdCodeLabel"
        Me.UtdCodeLabel.Size = New System.Drawing.Size(76, 20)
        Me.UtdCodeLabel.TabIndex = 0
        Me.UtdCodeLabel.Text = "Utd Code:"
        '
        'ImportQdIdLabel
        '
        Me.ImportQdIdLabel.Location = New System.Drawing.Point(19, 68)
        Me.ImportQdIdLabel.Name = "ImportQdIdLabel"
        Me.ImportQdIdLabel.Size = New System.Drawing.Size(95, 20)
        Me.ImportQdIdLabel.TabIndex = 3
        Me.ImportQdIdLabel.Text = "Import Qd Id:"
        '
        'DAGLabel
        '
        Me.DAGLabel.Location = New System.Drawing.Point(591, 67)
        Me.DAGLabel.Name = "DAGLabel"
        Me.DAGLabel.Size = New System.Drawing.Size(46, 20)
        Me.DAGLabel.TabIndex = 5
        Me.DAGLabel.Text = "DAG:"
        '
        'UtdSchemaLabel
        '
        Me.UtdSchemaLabel.CustomStyle = "stTitle"
        Me.UtdSchemaLabel.Location = New System.Drawing.Point(19, 150)
        Me.UtdSchemaLabel.Name = "UtdSchemaLabel"
        Me.UtdSchemaLabel.Size = New System.Drawing.Size(146, 30)
        Me.UtdSchemaLabel.TabIndex = 7
        Me.UtdSchemaLabel.Text = "Utd Schema:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(337, 71)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(248, 20)
        Me.KryptonLabel1.TabIndex = 75
        Me.KryptonLabel1.Text = "..."
        '
        'labAllowInsert
        '
        Me.labAllowInsert.Location = New System.Drawing.Point(19, 113)
        Me.labAllowInsert.Name = "lbAllowInsert"
        Me.labAllowInsert.Size = New System.Drawing.Size(86, 20)
        Me.labAllowInsert.TabIndex = 3
        Me.labAllowInsert.Text = "Allow Insert"
        '
        'labAllowDelete
        '
        Me.labAllowDelete.Location = New System.Drawing.Point(591, 113)
        Me.labAllowDelete.Name = "lbAllowDelete"
        Me.labAllowDelete.Size = New System.Drawing.Size(91, 20)
        Me.labAllowDelete.TabIndex = 3
        Me.labAllowDelete.Text = "Allow Delete"
        '
        'UTDBindingSource
        '
        Me.UTDBindingSource.DataSource = GetType(velvatix.BO.TM.UTD)
        '
        'UtdCodeKryptonTextBox
        '
        Me.UtdCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.UtdCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UTDBindingSource, "UtdCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UtdCodeKryptonTextBox.Location = New System.Drawing.Point(22, 6)
        Me.UtdCodeKryptonTextBox.MaxLength = 15
        Me.UtdCodeKryptonTextBox.Name = "UtdCodeKryptonTextBox"
        Me.UtdCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UtdCodeKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UTDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(318, 22)
        Me.DescriptnKryptonTextBox.MaxLength = 50
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(520, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'ImportQdIdKryptonTextBox
        '
        Me.ImportQdIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UTDBindingSource, "ImportQdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ImportQdIdKryptonTextBox.Location = New System.Drawing.Point(203, 68)
        Me.ImportQdIdKryptonTextBox.MaxLength = 15
        Me.ImportQdIdKryptonTextBox.Name = "ImportQdIdKryptonTextBox"
        Me.ImportQdIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ImportQdIdKryptonTextBox.TabIndex = 2
        '
        'DAGKryptonTextBox
        '
        Me.DAGKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UTDBindingSource, "DAG", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DAGKryptonTextBox.Location = New System.Drawing.Point(733, 68)
        Me.DAGKryptonTextBox.MaxLength = 5
        Me.DAGKryptonTextBox.Name = "DAGKryptonTextBox"
        Me.DAGKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DAGKryptonTextBox.TabIndex = 3
        '
        'UtdSchemaKryptonTextBox
        '
        Me.UtdSchemaKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.UtdSchemaKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.UTDBindingSource, "UtdSchema", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, resources.GetObject("UtdSchemaKryptonTextBox.DataBindings")))
        Me.UtdSchemaKryptonTextBox.Location = New System.Drawing.Point(15, 12)
        Me.UtdSchemaKryptonTextBox.Multiline = True
        Me.UtdSchemaKryptonTextBox.Name = "UtdSchemaKryptonTextBox"
        Me.UtdSchemaKryptonTextBox.Size = New System.Drawing.Size(857, 244)
        Me.UtdSchemaKryptonTextBox.TabIndex = 0
        '
        'key
        '
        Me.key.Controls.Add(Me.UtdCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(181, 16)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(130, 39)
        Me.key.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DeleteKryptonCheckBox)
        Me.Panel1.Controls.Add(Me.AllowInsertKryptonCheckBox)
        Me.Panel1.Controls.Add(Me.lnkConn)
        Me.Panel1.Controls.Add(Me.KryptonLabel1)
        Me.Panel1.Controls.Add(Me.DALookUp)
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(Me.UtdSchemaLabel)
        Me.Panel1.Controls.Add(Me.DAGLabel)
        Me.Panel1.Controls.Add(Me.DAGKryptonTextBox)
        Me.Panel1.Controls.Add(Me.labAllowDelete)
        Me.Panel1.Controls.Add(Me.labAllowInsert)
        Me.Panel1.Controls.Add(Me.ImportQdIdLabel)
        Me.Panel1.Controls.Add(Me.ImportQdIdKryptonTextBox)
        Me.Panel1.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.Panel1.Controls.Add(Me.UtdCodeLabel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(885, 192)
        Me.Panel1.TabIndex = 0
        '
        'DeleteKryptonCheckBox
        '
        Me.DeleteKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DeleteKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.UTDBindingSource, "AllowDelete", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DeleteKryptonCheckBox.Location = New System.Drawing.Point(738, 113)
        Me.DeleteKryptonCheckBox.Name = "DeleteKryptonCheckBox"
        Me.DeleteKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.DeleteKryptonCheckBox.TabIndex = 5
        Me.DeleteKryptonCheckBox.Text = "_"
        '
        'AllowInsertKryptonCheckBox
        '
        Me.AllowInsertKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AllowInsertKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.UTDBindingSource, "AllowInsert", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AllowInsertKryptonCheckBox.Location = New System.Drawing.Point(203, 113)
        Me.AllowInsertKryptonCheckBox.Name = "AllowInsertKryptonCheckBox"
        Me.AllowInsertKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.AllowInsertKryptonCheckBox.TabIndex = 4
        Me.AllowInsertKryptonCheckBox.Text = "_"
        '
        'lnkConn
        '
        Me.lnkConn.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkConn.BackColor = System.Drawing.Color.Transparent
        Me.lnkConn.DescriptionLabel = Me.KryptonLabel1
        Me.lnkConn.LinkLabel = Nothing
        Me.lnkConn.LinkSourceCode = "QD"
        Me.lnkConn.LinkTextBox = Me.ImportQdIdKryptonTextBox
        Me.lnkConn.Location = New System.Drawing.Point(308, 71)
        Me.lnkConn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkConn.Name = "lnkConn"
        Me.lnkConn.Prompt = ""
        Me.lnkConn.Size = New System.Drawing.Size(27, 20)
        Me.lnkConn.TabIndex = 76
        Me.lnkConn.TabStop = False
        '
        'DALookUp
        '
        Me.DALookUp.AutoSize = True
        Me.DALookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DALookUp.BackColor = System.Drawing.Color.Transparent
        Me.DALookUp.DescriptionLabel = Nothing
        Me.DALookUp.LinkLabel = Nothing
        Me.DALookUp.LinkSourceCode = "DA"
        Me.DALookUp.LinkTextBox = Me.DAGKryptonTextBox
        Me.DALookUp.Location = New System.Drawing.Point(840, 67)
        Me.DALookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DALookUp.Name = "DALookUp"
        Me.DALookUp.Prompt = "Select Conversion Code"
        Me.DALookUp.Size = New System.Drawing.Size(29, 26)
        Me.DALookUp.TabIndex = 74
        Me.DALookUp.TabStop = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.UtdSchemaKryptonTextBox)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 192)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(885, 266)
        Me.KryptonPanel1.TabIndex = 1
        '
        'UTDUI
        '
        Me.Size = New System.Drawing.Size(887, 535)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.UTDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UtdCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UTDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents UtdSchemaKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DAGKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ImportQdIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DALookUp As velvatix.UI.QueryLink
    Friend WithEvents lnkConn As velvatix.UI.QueryLink
    Friend WithEvents DeleteKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AllowInsertKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UtdSchemaLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAGLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAllowDelete As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAllowInsert As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ImportQdIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UtdCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
