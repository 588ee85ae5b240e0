<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RDUI
    Inherits velvatix.UI.UIGenPart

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
        Me.components = New System.ComponentModel.Container()
        Me.RDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ReportDefinitionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LayoutTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ReportDefinition = New Gizmox.WebGUI.Forms.Label()
        Me.Description = New Gizmox.WebGUI.Forms.Label()
        Me.LayoutType = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.LayoutTypeKryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.DagTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.OutputFormatLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.OutputFormatTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.RDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.Label2)
        Me.WP.Controls.Add(Me.OutputFormatTextBox1)
        Me.WP.Controls.Add(Me.OutputFormatLabel1)
        Me.WP.Controls.Add(Me.DagLabel1)
        Me.WP.Controls.Add(Me.DagTextBox)
        Me.WP.Controls.Add(Me.LayoutTypeKryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.LayoutType)
        Me.WP.Controls.Add(Me.Description)
        Me.WP.Controls.Add(Me.ReportDefinition)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.LayoutTypeTextBox)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'RDBindingSource
        '
        Me.RDBindingSource.DataSource = GetType(velvatix.BO.RD)
        '
        'ReportDefinitionTextBox
        '
        Me.ReportDefinitionTextBox.AllowDrag = False
        Me.ReportDefinitionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RDBindingSource, "ReportDefinition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportDefinitionTextBox.Location = New System.Drawing.Point(12, 4)
        Me.ReportDefinitionTextBox.MaxLength = 10
        Me.ReportDefinitionTextBox.Name = "ReportDefinitionTextBox"
        Me.ReportDefinitionTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReportDefinitionTextBox.TabIndex = 1
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.AllowDrag = False
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(209, 82)
        Me.DescriptnTextBox.MaxLength = 50
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(463, 22)
        Me.DescriptnTextBox.TabIndex = 3
        '
        'LayoutTypeTextBox
        '
        Me.LayoutTypeTextBox.AllowDrag = False
        Me.LayoutTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RDBindingSource, "LayoutType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LayoutTypeTextBox.Location = New System.Drawing.Point(209, 117)
        Me.LayoutTypeTextBox.MaxLength = 10
        Me.LayoutTypeTextBox.Name = "LayoutTypeTextBox"
        Me.LayoutTypeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LayoutTypeTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.ReportDefinitionTextBox)
        Me.key.Location = New System.Drawing.Point(197, 36)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(500, 33)
        Me.key.TabIndex = 6
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "RD"
        Me.QueryLink1.LinkTextBox = Me.ReportDefinitionTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(116, 4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'ReportDefinition
        '
        Me.ReportDefinition.Location = New System.Drawing.Point(35, 41)
        Me.ReportDefinition.Name = "ReportDefinition"
        Me.ReportDefinition.Size = New System.Drawing.Size(96, 19)
        Me.ReportDefinition.TabIndex = 7
        Me.ReportDefinition.Text = "Report Definition"
        '
        'Description
        '
        Me.Description.Location = New System.Drawing.Point(35, 83)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(67, 19)
        Me.Description.TabIndex = 7
        Me.Description.Text = "Description"
        '
        'LayoutType
        '
        Me.LayoutType.Location = New System.Drawing.Point(35, 120)
        Me.LayoutType.Name = "LayoutType"
        Me.LayoutType.Size = New System.Drawing.Size(68, 19)
        Me.LayoutType.TabIndex = 7
        Me.LayoutType.Text = "LayoutType"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.LayoutTypeKryptonLabel1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "LayoutType"
        Me.QueryLink2.LinkTextBox = Me.LayoutTypeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(313, 118)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 2
        Me.QueryLink2.TabStop = False
        '
        'LayoutTypeKryptonLabel1
        '
        Me.LayoutTypeKryptonLabel1.Location = New System.Drawing.Point(337, 120)
        Me.LayoutTypeKryptonLabel1.Name = "LayoutTypeKryptonLabel1"
        Me.LayoutTypeKryptonLabel1.Size = New System.Drawing.Size(15, 19)
        Me.LayoutTypeKryptonLabel1.TabIndex = 8
        Me.LayoutTypeKryptonLabel1.Text = "_"
        '
        'DagTextBox
        '
        Me.DagTextBox.AllowDrag = False
        Me.DagTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RDBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagTextBox.Location = New System.Drawing.Point(209, 164)
        Me.DagTextBox.MaxLength = 50
        Me.DagTextBox.Name = "DagTextBox"
        Me.DagTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagTextBox.TabIndex = 6
        '
        'DagLabel1
        '
        Me.DagLabel1.Location = New System.Drawing.Point(35, 167)
        Me.DagLabel1.Name = "DagLabel1"
        Me.DagLabel1.Size = New System.Drawing.Size(110, 19)
        Me.DagLabel1.TabIndex = 7
        Me.DagLabel1.Text = "Data Access Group"
        '
        'OutputFormatLabel1
        '
        Me.OutputFormatLabel1.Location = New System.Drawing.Point(35, 217)
        Me.OutputFormatLabel1.Name = "OutputFormatLabel1"
        Me.OutputFormatLabel1.Size = New System.Drawing.Size(110, 19)
        Me.OutputFormatLabel1.TabIndex = 7
        Me.OutputFormatLabel1.Text = "Output Format"
        '
        'OutputFormatTextBox1
        '
        Me.OutputFormatTextBox1.AllowDrag = False
        Me.OutputFormatTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RDBindingSource, "OutputFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OutputFormatTextBox1.Location = New System.Drawing.Point(243, 214)
        Me.OutputFormatTextBox1.MaxLength = 50
        Me.OutputFormatTextBox1.Name = "OutputFormatTextBox1"
        Me.OutputFormatTextBox1.Size = New System.Drawing.Size(66, 22)
        Me.OutputFormatTextBox1.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(338, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "_"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.Label2
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "DA"
        Me.QueryLink3.LinkTextBox = Me.DagTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(313, 164)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink3.TabIndex = 2
        Me.QueryLink3.TabStop = False
        '
        'RDUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.RDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportDefinitionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LayoutTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LayoutType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Description As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportDefinition As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents LayoutTypeKryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OutputFormatTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OutputFormatLabel1 As Gizmox.WebGUI.Forms.Label
End Class
