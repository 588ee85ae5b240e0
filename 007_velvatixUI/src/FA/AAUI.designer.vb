Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AAUI
    Inherits velvatix.UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetSubCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FactorTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.AssetCode = New Gizmox.WebGUI.Forms.Label()
        Me.AssetSubCode = New Gizmox.WebGUI.Forms.Label()
        Me.Lookup = New Gizmox.WebGUI.Forms.Label()
        Me.Description = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Factor = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.labAnalysis = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.AABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.labAnalysis)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.AnalT9)
        Me.WP.Controls.Add(Me.AnalT8)
        Me.WP.Controls.Add(Me.AnalT7)
        Me.WP.Controls.Add(Me.AnalT6)
        Me.WP.Controls.Add(Me.AnalT5)
        Me.WP.Controls.Add(Me.AnalT4)
        Me.WP.Controls.Add(Me.AnalT3)
        Me.WP.Controls.Add(Me.AnalT2)
        Me.WP.Controls.Add(Me.AnalT1)
        Me.WP.Controls.Add(Me.AnalT0)
        Me.WP.Controls.Add(Me.Factor)
        Me.WP.Controls.Add(Me.Description)
        Me.WP.Controls.Add(Me.Lookup)
        Me.WP.Controls.Add(Me.AssetSubCode)
        Me.WP.Controls.Add(Me.AssetCode)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.FactorTextBox)
        Me.WP.Controls.Add(Me.AnalT9TextBox)
        Me.WP.Controls.Add(Me.AnalT8TextBox)
        Me.WP.Controls.Add(Me.AnalT7TextBox)
        Me.WP.Controls.Add(Me.AnalT6TextBox)
        Me.WP.Controls.Add(Me.AnalT5TextBox)
        Me.WP.Controls.Add(Me.AnalT4TextBox)
        Me.WP.Controls.Add(Me.AnalT3TextBox)
        Me.WP.Controls.Add(Me.AnalT2TextBox)
        Me.WP.Controls.Add(Me.AnalT1TextBox)
        Me.WP.Controls.Add(Me.AnalT0TextBox)
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        Me.WP.Size = New System.Drawing.Size(874, 540)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(876, 617)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'AABindingSource
        '
        Me.AABindingSource.DataSource = GetType(velvatix.BO.FA.AA)
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(14, 17)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AssetCodeTextBox.TabIndex = 1
        '
        'AssetSubCodeTextBox
        '
        Me.AssetSubCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AssetSubCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetSubCodeTextBox.Location = New System.Drawing.Point(14, 43)
        Me.AssetSubCodeTextBox.Name = "AssetSubCodeTextBox"
        Me.AssetSubCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AssetSubCodeTextBox.TabIndex = 2
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(211, 106)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(309, 22)
        Me.DescriptnTextBox.TabIndex = 2
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(211, 80)
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupTextBox.TabIndex = 1
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(211, 200)
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT0TextBox.TabIndex = 3
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(211, 229)
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT1TextBox.TabIndex = 4
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(211, 258)
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT2TextBox.TabIndex = 5
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(211, 287)
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT3TextBox.TabIndex = 6
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(211, 316)
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT4TextBox.TabIndex = 7
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(211, 345)
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT5TextBox.TabIndex = 8
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(211, 374)
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT6TextBox.TabIndex = 9
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(211, 403)
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT7TextBox.TabIndex = 10
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(211, 432)
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT8TextBox.TabIndex = 11
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(211, 461)
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalT9TextBox.TabIndex = 12
        '
        'FactorTextBox
        '
        Me.FactorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.AABindingSource, "Factor", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FactorTextBox.Location = New System.Drawing.Point(211, 517)
        Me.FactorTextBox.Name = "FactorTextBox"
        Me.FactorTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FactorTextBox.TabIndex = 13
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.AssetSubCodeTextBox)
        Me.key.Controls.Add(Me.AssetCodeTextBox)
        Me.key.Location = New System.Drawing.Point(197, 3)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(176, 71)
        Me.key.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "AA"
        Me.QueryLink2.LinkTextBox = Me.AssetSubCodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(120, 45)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 18)
        Me.QueryLink2.TabIndex = 4
        Me.QueryLink2.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "AR"
        Me.QueryLink1.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(119, 19)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(23, 20)
        Me.QueryLink1.TabIndex = 4
        Me.QueryLink1.TabStop = False
        '
        'AssetCode
        '
        Me.AssetCode.AutoSize = True
        Me.AssetCode.Location = New System.Drawing.Point(43, 21)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(66, 19)
        Me.AssetCode.TabIndex = 31
        Me.AssetCode.Text = "Asset Code"
        '
        'AssetSubCode
        '
        Me.AssetSubCode.AutoSize = True
        Me.AssetSubCode.Location = New System.Drawing.Point(43, 47)
        Me.AssetSubCode.Name = "AssetSubCode"
        Me.AssetSubCode.Size = New System.Drawing.Size(59, 19)
        Me.AssetSubCode.TabIndex = 31
        Me.AssetSubCode.Text = "Sub Code"
        '
        'Lookup
        '
        Me.Lookup.AutoSize = True
        Me.Lookup.Location = New System.Drawing.Point(43, 81)
        Me.Lookup.Name = "Lookup"
        Me.Lookup.Size = New System.Drawing.Size(51, 19)
        Me.Lookup.TabIndex = 31
        Me.Lookup.Text = "Look up"
        '
        'Description
        '
        Me.Description.AutoSize = True
        Me.Description.Location = New System.Drawing.Point(43, 107)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(67, 19)
        Me.Description.TabIndex = 31
        Me.Description.Text = "Description"
        '
        'AnalT0
        '
        Me.AnalT0.AutoSize = True
        Me.AnalT0.ClientMode = False
        Me.AnalT0.LinkColor = System.Drawing.Color.Blue
        Me.AnalT0.Location = New System.Drawing.Point(43, 201)
        Me.AnalT0.Name = "AnalT0"
        Me.AnalT0.Size = New System.Drawing.Size(22, 19)
        Me.AnalT0.TabIndex = 32
        Me.AnalT0.TabStop = True
        Me.AnalT0.Text = "T0"
        '
        'AnalT1
        '
        Me.AnalT1.AutoSize = True
        Me.AnalT1.ClientMode = False
        Me.AnalT1.LinkColor = System.Drawing.Color.Blue
        Me.AnalT1.Location = New System.Drawing.Point(43, 227)
        Me.AnalT1.Name = "AnalT1"
        Me.AnalT1.Size = New System.Drawing.Size(22, 19)
        Me.AnalT1.TabIndex = 32
        Me.AnalT1.TabStop = True
        Me.AnalT1.Text = "T1"
        '
        'AnalT2
        '
        Me.AnalT2.AutoSize = True
        Me.AnalT2.ClientMode = False
        Me.AnalT2.LinkColor = System.Drawing.Color.Blue
        Me.AnalT2.Location = New System.Drawing.Point(43, 253)
        Me.AnalT2.Name = "AnalT2"
        Me.AnalT2.Size = New System.Drawing.Size(22, 19)
        Me.AnalT2.TabIndex = 32
        Me.AnalT2.TabStop = True
        Me.AnalT2.Text = "T0"
        '
        'AnalT3
        '
        Me.AnalT3.AutoSize = True
        Me.AnalT3.ClientMode = False
        Me.AnalT3.LinkColor = System.Drawing.Color.Blue
        Me.AnalT3.Location = New System.Drawing.Point(43, 279)
        Me.AnalT3.Name = "AnalT3"
        Me.AnalT3.Size = New System.Drawing.Size(22, 19)
        Me.AnalT3.TabIndex = 32
        Me.AnalT3.TabStop = True
        Me.AnalT3.Text = "T0"
        '
        'AnalT4
        '
        Me.AnalT4.AutoSize = True
        Me.AnalT4.ClientMode = False
        Me.AnalT4.LinkColor = System.Drawing.Color.Blue
        Me.AnalT4.Location = New System.Drawing.Point(43, 305)
        Me.AnalT4.Name = "AnalT4"
        Me.AnalT4.Size = New System.Drawing.Size(22, 19)
        Me.AnalT4.TabIndex = 32
        Me.AnalT4.TabStop = True
        Me.AnalT4.Text = "T0"
        '
        'AnalT5
        '
        Me.AnalT5.AutoSize = True
        Me.AnalT5.ClientMode = False
        Me.AnalT5.LinkColor = System.Drawing.Color.Blue
        Me.AnalT5.Location = New System.Drawing.Point(43, 336)
        Me.AnalT5.Name = "AnalT5"
        Me.AnalT5.Size = New System.Drawing.Size(22, 19)
        Me.AnalT5.TabIndex = 32
        Me.AnalT5.TabStop = True
        Me.AnalT5.Text = "T0"
        '
        'AnalT6
        '
        Me.AnalT6.AutoSize = True
        Me.AnalT6.ClientMode = False
        Me.AnalT6.LinkColor = System.Drawing.Color.Blue
        Me.AnalT6.Location = New System.Drawing.Point(43, 366)
        Me.AnalT6.Name = "AnalT6"
        Me.AnalT6.Size = New System.Drawing.Size(22, 19)
        Me.AnalT6.TabIndex = 32
        Me.AnalT6.TabStop = True
        Me.AnalT6.Text = "T0"
        '
        'AnalT7
        '
        Me.AnalT7.AutoSize = True
        Me.AnalT7.ClientMode = False
        Me.AnalT7.LinkColor = System.Drawing.Color.Blue
        Me.AnalT7.Location = New System.Drawing.Point(43, 397)
        Me.AnalT7.Name = "AnalT7"
        Me.AnalT7.Size = New System.Drawing.Size(22, 19)
        Me.AnalT7.TabIndex = 32
        Me.AnalT7.TabStop = True
        Me.AnalT7.Text = "T0"
        '
        'AnalT8
        '
        Me.AnalT8.AutoSize = True
        Me.AnalT8.ClientMode = False
        Me.AnalT8.LinkColor = System.Drawing.Color.Blue
        Me.AnalT8.Location = New System.Drawing.Point(43, 427)
        Me.AnalT8.Name = "AnalT8"
        Me.AnalT8.Size = New System.Drawing.Size(22, 19)
        Me.AnalT8.TabIndex = 32
        Me.AnalT8.TabStop = True
        Me.AnalT8.Tag = ""
        Me.AnalT8.Text = "T0"
        '
        'AnalT9
        '
        Me.AnalT9.AutoSize = True
        Me.AnalT9.ClientMode = False
        Me.AnalT9.LinkColor = System.Drawing.Color.Blue
        Me.AnalT9.Location = New System.Drawing.Point(43, 462)
        Me.AnalT9.Name = "AnalT9"
        Me.AnalT9.Size = New System.Drawing.Size(22, 19)
        Me.AnalT9.TabIndex = 32
        Me.AnalT9.TabStop = True
        Me.AnalT9.Text = "T0"
        '
        'Factor
        '
        Me.Factor.AutoSize = True
        Me.Factor.CustomStyle = "stTitle"
        Me.Factor.Location = New System.Drawing.Point(43, 512)
        Me.Factor.Name = "Factor"
        Me.Factor.Size = New System.Drawing.Size(64, 27)
        Me.Factor.TabIndex = 31
        Me.Factor.Text = "Factor"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink3.LinkLabel = Me.AnalT0
        Me.QueryLink3.LinkSourceCode = "T0"
        Me.QueryLink3.LinkTextBox = Me.AnalT0TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(317, 201)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink3.TabIndex = 4
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(367, 204)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 37
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink4.LinkLabel = Me.AnalT1
        Me.QueryLink4.LinkSourceCode = "T1"
        Me.QueryLink4.LinkTextBox = Me.AnalT1TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(317, 229)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink4.TabIndex = 4
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(367, 232)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 37
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink5.LinkLabel = Me.AnalT2
        Me.QueryLink5.LinkSourceCode = "T2"
        Me.QueryLink5.LinkTextBox = Me.AnalT2TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(317, 258)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink5.TabIndex = 4
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(367, 261)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 37
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink6.LinkLabel = Me.AnalT3
        Me.QueryLink6.LinkSourceCode = "T3"
        Me.QueryLink6.LinkTextBox = Me.AnalT3TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(317, 287)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink6.TabIndex = 4
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(367, 290)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 37
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink7.LinkLabel = Me.AnalT4
        Me.QueryLink7.LinkSourceCode = "T4"
        Me.QueryLink7.LinkTextBox = Me.AnalT4TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(317, 316)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink7.TabIndex = 4
        Me.QueryLink7.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(367, 319)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 37
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink8.LinkLabel = Me.AnalT5
        Me.QueryLink8.LinkSourceCode = "T5"
        Me.QueryLink8.LinkTextBox = Me.AnalT5TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(317, 345)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink8.TabIndex = 4
        Me.QueryLink8.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(367, 348)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 37
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink9.LinkLabel = Me.AnalT6
        Me.QueryLink9.LinkSourceCode = "T6"
        Me.QueryLink9.LinkTextBox = Me.AnalT6TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(316, 374)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink9.TabIndex = 4
        Me.QueryLink9.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(367, 377)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 37
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink10.LinkLabel = Me.AnalT7
        Me.QueryLink10.LinkSourceCode = "T7"
        Me.QueryLink10.LinkTextBox = Me.AnalT7TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(317, 403)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink10.TabIndex = 4
        Me.QueryLink10.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(367, 406)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 37
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink11.LinkLabel = Me.AnalT8
        Me.QueryLink11.LinkSourceCode = "T8"
        Me.QueryLink11.LinkTextBox = Me.AnalT8TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(316, 432)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink11.TabIndex = 4
        Me.QueryLink11.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(367, 435)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 37
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink12.LinkLabel = Me.AnalT9
        Me.QueryLink12.LinkSourceCode = "T9"
        Me.QueryLink12.LinkTextBox = Me.AnalT9TextBox
        Me.QueryLink12.Location = New System.Drawing.Point(317, 461)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink12.TabIndex = 4
        Me.QueryLink12.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(367, 464)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 37
        Me.KryptonLabel10.Text = "..."
        '
        'labAnalysis
        '
        Me.labAnalysis.AutoSize = True
        Me.labAnalysis.CustomStyle = "stTitle"
        Me.labAnalysis.Location = New System.Drawing.Point(43, 160)
        Me.labAnalysis.Name = "lbAnalysis"
        Me.labAnalysis.Size = New System.Drawing.Size(79, 27)
        Me.labAnalysis.TabIndex = 38
        Me.labAnalysis.Text = "Analysis"
        '
        'AAUI
        '
        Me.Size = New System.Drawing.Size(876, 617)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.AABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetSubCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FactorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents AnalT9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Factor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Description As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Lookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetSubCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAnalysis As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
