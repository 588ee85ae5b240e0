Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MPUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.MvmntTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink24 = New velvatix.UI.QueryLink()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MvmntDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MvmntRefTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RecptRefTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AuditDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetSubTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QuantityTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StdValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LatValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AveValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LocationTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToLocationTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToAnalM9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbMvmntRef = New Gizmox.WebGUI.Forms.Label()
        Me.lbRecptRef = New Gizmox.WebGUI.Forms.Label()
        Me.lbPeriod = New Gizmox.WebGUI.Forms.Label()
        Me.lbMvmntDate = New Gizmox.WebGUI.Forms.Label()
        Me.lbAuditDate = New Gizmox.WebGUI.Forms.Label()
        Me.lbAccntCode = New Gizmox.WebGUI.Forms.Label()
        Me.lbAssetCode = New Gizmox.WebGUI.Forms.Label()
        Me.lbAssetSub = New Gizmox.WebGUI.Forms.Label()
        Me.lbMvmntType = New Gizmox.WebGUI.Forms.Label()
        Me.lbQuantity = New Gizmox.WebGUI.Forms.Label()
        Me.lbCost1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbCost2 = New Gizmox.WebGUI.Forms.Label()
        Me.lbCost3 = New Gizmox.WebGUI.Forms.Label()
        Me.lbValue1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbValue2 = New Gizmox.WebGUI.Forms.Label()
        Me.lbValue3 = New Gizmox.WebGUI.Forms.Label()
        Me.lbItemCode = New Gizmox.WebGUI.Forms.Label()
        Me.lbLocation = New Gizmox.WebGUI.Forms.Label()
        Me.lbFrom = New Gizmox.WebGUI.Forms.Label()
        Me.lbTo = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.M0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.M1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.M2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.M3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.M4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.M5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.M6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.M7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.M8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.M9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.QueryLink18 = New velvatix.UI.QueryLink()
        Me.QueryLink19 = New velvatix.UI.QueryLink()
        Me.QueryLink20 = New velvatix.UI.QueryLink()
        Me.QueryLink21 = New velvatix.UI.QueryLink()
        Me.QueryLink22 = New velvatix.UI.QueryLink()
        Me.QueryLink23 = New velvatix.UI.QueryLink()
        Me.QueryLink25 = New velvatix.UI.QueryLink()
        Me.QueryLink26 = New velvatix.UI.QueryLink()
        Me.TipsTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Tips = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.MPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.TipsTextBox)
        Me.WP.Controls.Add(Me.M9)
        Me.WP.Controls.Add(Me.QueryLink26)
        Me.WP.Controls.Add(Me.QueryLink25)
        Me.WP.Controls.Add(Me.M8)
        Me.WP.Controls.Add(Me.M7)
        Me.WP.Controls.Add(Me.M6)
        Me.WP.Controls.Add(Me.M5)
        Me.WP.Controls.Add(Me.M4)
        Me.WP.Controls.Add(Me.M3)
        Me.WP.Controls.Add(Me.M2)
        Me.WP.Controls.Add(Me.M1)
        Me.WP.Controls.Add(Me.M0)
        Me.WP.Controls.Add(Me.QueryLink22)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink21)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink20)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink19)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink18)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink17)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink16)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink15)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink23)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.lbValue3)
        Me.WP.Controls.Add(Me.lbCost3)
        Me.WP.Controls.Add(Me.lbValue2)
        Me.WP.Controls.Add(Me.lbCost2)
        Me.WP.Controls.Add(Me.lbValue1)
        Me.WP.Controls.Add(Me.lbCost1)
        Me.WP.Controls.Add(Me.Tips)
        Me.WP.Controls.Add(Me.lbQuantity)
        Me.WP.Controls.Add(Me.lbAssetSub)
        Me.WP.Controls.Add(Me.lbAuditDate)
        Me.WP.Controls.Add(Me.lbAssetCode)
        Me.WP.Controls.Add(Me.lbMvmntDate)
        Me.WP.Controls.Add(Me.lbAccntCode)
        Me.WP.Controls.Add(Me.lbPeriod)
        Me.WP.Controls.Add(Me.lbRecptRef)
        Me.WP.Controls.Add(Me.lbTo)
        Me.WP.Controls.Add(Me.lbFrom)
        Me.WP.Controls.Add(Me.lbLocation)
        Me.WP.Controls.Add(Me.lbItemCode)
        Me.WP.Controls.Add(Me.lbMvmntType)
        Me.WP.Controls.Add(Me.lbMvmntRef)
        Me.WP.Controls.Add(Me.ToAnalM9TextBox)
        Me.WP.Controls.Add(Me.ToAnalM8TextBox)
        Me.WP.Controls.Add(Me.ToAnalM7TextBox)
        Me.WP.Controls.Add(Me.ToAnalM6TextBox)
        Me.WP.Controls.Add(Me.ToAnalM5TextBox)
        Me.WP.Controls.Add(Me.ToAnalM4TextBox)
        Me.WP.Controls.Add(Me.ToAnalM3TextBox)
        Me.WP.Controls.Add(Me.ToAnalM2TextBox)
        Me.WP.Controls.Add(Me.ToAnalM1TextBox)
        Me.WP.Controls.Add(Me.ToAnalM0TextBox)
        Me.WP.Controls.Add(Me.AnalM9TextBox)
        Me.WP.Controls.Add(Me.AnalM8TextBox)
        Me.WP.Controls.Add(Me.AnalM7TextBox)
        Me.WP.Controls.Add(Me.AnalM6TextBox)
        Me.WP.Controls.Add(Me.AnalM5TextBox)
        Me.WP.Controls.Add(Me.AnalM4TextBox)
        Me.WP.Controls.Add(Me.AnalM3TextBox)
        Me.WP.Controls.Add(Me.AnalM2TextBox)
        Me.WP.Controls.Add(Me.AnalM1TextBox)
        Me.WP.Controls.Add(Me.AnalM0TextBox)
        Me.WP.Controls.Add(Me.ToLocationTextBox)
        Me.WP.Controls.Add(Me.LocationTextBox)
        Me.WP.Controls.Add(Me.AveValueTextBox)
        Me.WP.Controls.Add(Me.LatValueTextBox)
        Me.WP.Controls.Add(Me.StdValueTextBox)
        Me.WP.Controls.Add(Me.Cost3TextBox)
        Me.WP.Controls.Add(Me.Cost2TextBox)
        Me.WP.Controls.Add(Me.Cost1TextBox)
        Me.WP.Controls.Add(Me.QuantityTextBox)
        Me.WP.Controls.Add(Me.ItemCodeTextBox)
        Me.WP.Controls.Add(Me.AssetSubTextBox)
        Me.WP.Controls.Add(Me.AssetCodeTextBox)
        Me.WP.Controls.Add(Me.AccntCodeTextBox)
        Me.WP.Controls.Add(Me.AuditDateTextBox)
        Me.WP.Controls.Add(Me.RecptRefTextBox)
        Me.WP.Controls.Add(Me.MvmntRefTextBox)
        Me.WP.Controls.Add(Me.MvmntDateTextBox)
        Me.WP.Controls.Add(Me.PeriodTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(898, 558)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(900, 642)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'MPBindingSource
        '
        Me.MPBindingSource.DataSource = GetType(velvatix.BO.PI.MP)
        '
        'MvmntTypeTextBox
        '
        Me.MvmntTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "MvmntType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntTypeTextBox.Location = New System.Drawing.Point(11, 11)
        Me.MvmntTypeTextBox.Name = "MvmntTypeTextBox"
        Me.MvmntTypeTextBox.Size = New System.Drawing.Size(80, 23)
        Me.MvmntTypeTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.MvmntTypeTextBox)
        Me.key.Controls.Add(Me.QueryLink24)
        Me.key.Location = New System.Drawing.Point(190, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(139, 37)
        Me.key.TabIndex = 0
        '
        'QueryLink24
        '
        Me.QueryLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink24.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink24.DescriptionLabel = Nothing
        Me.QueryLink24.LinkLabel = Nothing
        Me.QueryLink24.LinkSourceCode = "MD"
        Me.QueryLink24.LinkTextBox = Me.MvmntTypeTextBox
        Me.QueryLink24.Location = New System.Drawing.Point(93, 10)
        Me.QueryLink24.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink24.Name = "QueryLink24"
        Me.QueryLink24.Prompt = ""
        Me.QueryLink24.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink24.TabIndex = 79
        Me.QueryLink24.TabStop = False
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(201, 171)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(80, 23)
        Me.PeriodTextBox.TabIndex = 3
        '
        'MvmntDateTextBox
        '
        Me.MvmntDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "MvmntDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntDateTextBox.Location = New System.Drawing.Point(201, 197)
        Me.MvmntDateTextBox.Name = "MvmntDateTextBox"
        Me.MvmntDateTextBox.Size = New System.Drawing.Size(80, 23)
        Me.MvmntDateTextBox.TabIndex = 4
        '
        'MvmntRefTextBox
        '
        Me.MvmntRefTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "MvmntRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntRefTextBox.Location = New System.Drawing.Point(201, 90)
        Me.MvmntRefTextBox.Name = "MvmntRefTextBox"
        Me.MvmntRefTextBox.Size = New System.Drawing.Size(80, 23)
        Me.MvmntRefTextBox.TabIndex = 1
        '
        'RecptRefTextBox
        '
        Me.RecptRefTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "RecptRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RecptRefTextBox.Location = New System.Drawing.Point(201, 116)
        Me.RecptRefTextBox.Name = "RecptRefTextBox"
        Me.RecptRefTextBox.Size = New System.Drawing.Size(80, 23)
        Me.RecptRefTextBox.TabIndex = 2
        '
        'AuditDateTextBox
        '
        Me.AuditDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AuditDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AuditDateTextBox.Location = New System.Drawing.Point(201, 223)
        Me.AuditDateTextBox.Name = "AuditDateTextBox"
        Me.AuditDateTextBox.Size = New System.Drawing.Size(80, 23)
        Me.AuditDateTextBox.TabIndex = 5
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(201, 294)
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(80, 23)
        Me.AccntCodeTextBox.TabIndex = 6
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(201, 320)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(80, 23)
        Me.AssetCodeTextBox.TabIndex = 7
        '
        'AssetSubTextBox
        '
        Me.AssetSubTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AssetSub", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetSubTextBox.Location = New System.Drawing.Point(201, 346)
        Me.AssetSubTextBox.Name = "AssetSubTextBox"
        Me.AssetSubTextBox.Size = New System.Drawing.Size(80, 23)
        Me.AssetSubTextBox.TabIndex = 8
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(576, 28)
        Me.ItemCodeTextBox.MaxLength = 20
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(127, 23)
        Me.ItemCodeTextBox.TabIndex = 9
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Quantity", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QuantityTextBox.Location = New System.Drawing.Point(201, 392)
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.Size = New System.Drawing.Size(80, 23)
        Me.QuantityTextBox.TabIndex = 32
        '
        'Cost1TextBox
        '
        Me.Cost1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Cost1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cost1TextBox.Location = New System.Drawing.Point(201, 418)
        Me.Cost1TextBox.Name = "Cost1TextBox"
        Me.Cost1TextBox.Size = New System.Drawing.Size(80, 23)
        Me.Cost1TextBox.TabIndex = 33
        '
        'Cost2TextBox
        '
        Me.Cost2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Cost2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cost2TextBox.Location = New System.Drawing.Point(201, 444)
        Me.Cost2TextBox.Name = "Cost2TextBox"
        Me.Cost2TextBox.Size = New System.Drawing.Size(80, 23)
        Me.Cost2TextBox.TabIndex = 34
        '
        'Cost3TextBox
        '
        Me.Cost3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Cost3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cost3TextBox.Location = New System.Drawing.Point(201, 470)
        Me.Cost3TextBox.Name = "Cost3TextBox"
        Me.Cost3TextBox.Size = New System.Drawing.Size(80, 23)
        Me.Cost3TextBox.TabIndex = 35
        '
        'StdValueTextBox
        '
        Me.StdValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "StdValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StdValueTextBox.Location = New System.Drawing.Point(576, 419)
        Me.StdValueTextBox.Name = "StdValueTextBox"
        Me.StdValueTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StdValueTextBox.TabIndex = 36
        '
        'LatValueTextBox
        '
        Me.LatValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "LatValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LatValueTextBox.Location = New System.Drawing.Point(576, 445)
        Me.LatValueTextBox.Name = "LatValueTextBox"
        Me.LatValueTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LatValueTextBox.TabIndex = 37
        '
        'AveValueTextBox
        '
        Me.AveValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AveValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AveValueTextBox.Location = New System.Drawing.Point(576, 471)
        Me.AveValueTextBox.Name = "AveValueTextBox"
        Me.AveValueTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AveValueTextBox.TabIndex = 38
        '
        'LocationTextBox
        '
        Me.LocationTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Location", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationTextBox.Location = New System.Drawing.Point(576, 87)
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LocationTextBox.TabIndex = 10
        '
        'ToLocationTextBox
        '
        Me.ToLocationTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToLocation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToLocationTextBox.Location = New System.Drawing.Point(709, 87)
        Me.ToLocationTextBox.Name = "ToLocationTextBox"
        Me.ToLocationTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToLocationTextBox.TabIndex = 11
        '
        'AnalM0TextBox
        '
        Me.AnalM0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM0TextBox.Location = New System.Drawing.Point(576, 113)
        Me.AnalM0TextBox.Name = "AnalM0TextBox"
        Me.AnalM0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM0TextBox.TabIndex = 12
        '
        'AnalM1TextBox
        '
        Me.AnalM1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM1TextBox.Location = New System.Drawing.Point(576, 139)
        Me.AnalM1TextBox.Name = "AnalM1TextBox"
        Me.AnalM1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM1TextBox.TabIndex = 14
        '
        'AnalM2TextBox
        '
        Me.AnalM2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM2TextBox.Location = New System.Drawing.Point(576, 165)
        Me.AnalM2TextBox.Name = "AnalM2TextBox"
        Me.AnalM2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM2TextBox.TabIndex = 16
        '
        'AnalM3TextBox
        '
        Me.AnalM3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM3TextBox.Location = New System.Drawing.Point(576, 191)
        Me.AnalM3TextBox.Name = "AnalM3TextBox"
        Me.AnalM3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM3TextBox.TabIndex = 18
        '
        'AnalM4TextBox
        '
        Me.AnalM4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM4TextBox.Location = New System.Drawing.Point(576, 217)
        Me.AnalM4TextBox.Name = "AnalM4TextBox"
        Me.AnalM4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM4TextBox.TabIndex = 20
        '
        'AnalM5TextBox
        '
        Me.AnalM5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM5TextBox.Location = New System.Drawing.Point(576, 243)
        Me.AnalM5TextBox.Name = "AnalM5TextBox"
        Me.AnalM5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM5TextBox.TabIndex = 22
        '
        'AnalM6TextBox
        '
        Me.AnalM6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM6TextBox.Location = New System.Drawing.Point(576, 269)
        Me.AnalM6TextBox.Name = "AnalM6TextBox"
        Me.AnalM6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM6TextBox.TabIndex = 24
        '
        'AnalM7TextBox
        '
        Me.AnalM7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM7TextBox.Location = New System.Drawing.Point(576, 295)
        Me.AnalM7TextBox.Name = "AnalM7TextBox"
        Me.AnalM7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM7TextBox.TabIndex = 26
        '
        'AnalM8TextBox
        '
        Me.AnalM8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM8TextBox.Location = New System.Drawing.Point(576, 321)
        Me.AnalM8TextBox.Name = "AnalM8TextBox"
        Me.AnalM8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM8TextBox.TabIndex = 28
        '
        'AnalM9TextBox
        '
        Me.AnalM9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "AnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM9TextBox.Location = New System.Drawing.Point(576, 347)
        Me.AnalM9TextBox.Name = "AnalM9TextBox"
        Me.AnalM9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalM9TextBox.TabIndex = 30
        '
        'ToAnalM0TextBox
        '
        Me.ToAnalM0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM0TextBox.Location = New System.Drawing.Point(709, 113)
        Me.ToAnalM0TextBox.Name = "ToAnalM0TextBox"
        Me.ToAnalM0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM0TextBox.TabIndex = 13
        '
        'ToAnalM1TextBox
        '
        Me.ToAnalM1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM1TextBox.Location = New System.Drawing.Point(709, 139)
        Me.ToAnalM1TextBox.Name = "ToAnalM1TextBox"
        Me.ToAnalM1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM1TextBox.TabIndex = 15
        '
        'ToAnalM2TextBox
        '
        Me.ToAnalM2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM2TextBox.Location = New System.Drawing.Point(709, 165)
        Me.ToAnalM2TextBox.Name = "ToAnalM2TextBox"
        Me.ToAnalM2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM2TextBox.TabIndex = 17
        '
        'ToAnalM3TextBox
        '
        Me.ToAnalM3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM3TextBox.Location = New System.Drawing.Point(709, 191)
        Me.ToAnalM3TextBox.Name = "ToAnalM3TextBox"
        Me.ToAnalM3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM3TextBox.TabIndex = 19
        '
        'ToAnalM4TextBox
        '
        Me.ToAnalM4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM4TextBox.Location = New System.Drawing.Point(709, 217)
        Me.ToAnalM4TextBox.Name = "ToAnalM4TextBox"
        Me.ToAnalM4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM4TextBox.TabIndex = 21
        '
        'ToAnalM5TextBox
        '
        Me.ToAnalM5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM5TextBox.Location = New System.Drawing.Point(709, 243)
        Me.ToAnalM5TextBox.Name = "ToAnalM5TextBox"
        Me.ToAnalM5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM5TextBox.TabIndex = 23
        '
        'ToAnalM6TextBox
        '
        Me.ToAnalM6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM6TextBox.Location = New System.Drawing.Point(709, 269)
        Me.ToAnalM6TextBox.Name = "ToAnalM6TextBox"
        Me.ToAnalM6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM6TextBox.TabIndex = 25
        '
        'ToAnalM7TextBox
        '
        Me.ToAnalM7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM7TextBox.Location = New System.Drawing.Point(709, 295)
        Me.ToAnalM7TextBox.Name = "ToAnalM7TextBox"
        Me.ToAnalM7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM7TextBox.TabIndex = 27
        '
        'ToAnalM8TextBox
        '
        Me.ToAnalM8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM8TextBox.Location = New System.Drawing.Point(709, 321)
        Me.ToAnalM8TextBox.Name = "ToAnalM8TextBox"
        Me.ToAnalM8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM8TextBox.TabIndex = 29
        '
        'ToAnalM9TextBox
        '
        Me.ToAnalM9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "ToAnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM9TextBox.Location = New System.Drawing.Point(709, 347)
        Me.ToAnalM9TextBox.Name = "ToAnalM9TextBox"
        Me.ToAnalM9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.ToAnalM9TextBox.TabIndex = 31
        '
        'lbMvmntRef
        '
        Me.lbMvmntRef.AutoSize = True
        Me.lbMvmntRef.Location = New System.Drawing.Point(22, 91)
        Me.lbMvmntRef.Name = "lbMvmntRef"
        Me.lbMvmntRef.Size = New System.Drawing.Size(149, 20)
        Me.lbMvmntRef.TabIndex = 78
        Me.lbMvmntRef.Text = "Movement Reference"
        '
        'lbRecptRef
        '
        Me.lbRecptRef.AutoSize = True
        Me.lbRecptRef.Location = New System.Drawing.Point(22, 117)
        Me.lbRecptRef.Name = "lbRecptRef"
        Me.lbRecptRef.Size = New System.Drawing.Size(130, 20)
        Me.lbRecptRef.TabIndex = 78
        Me.lbRecptRef.Text = "Receipt Reference"
        '
        'lbPeriod
        '
        Me.lbPeriod.AutoSize = True
        Me.lbPeriod.Location = New System.Drawing.Point(22, 172)
        Me.lbPeriod.Name = "lbPeriod"
        Me.lbPeriod.Size = New System.Drawing.Size(53, 20)
        Me.lbPeriod.TabIndex = 78
        Me.lbPeriod.Text = "Period"
        '
        'lbMvmntDate
        '
        Me.lbMvmntDate.AutoSize = True
        Me.lbMvmntDate.Location = New System.Drawing.Point(22, 198)
        Me.lbMvmntDate.Name = "lbMvmntDate"
        Me.lbMvmntDate.Size = New System.Drawing.Size(113, 20)
        Me.lbMvmntDate.TabIndex = 78
        Me.lbMvmntDate.Text = "Movement Date"
        '
        'lbAuditDate
        '
        Me.lbAuditDate.AutoSize = True
        Me.lbAuditDate.Location = New System.Drawing.Point(22, 224)
        Me.lbAuditDate.Name = "lbAuditDate"
        Me.lbAuditDate.Size = New System.Drawing.Size(78, 20)
        Me.lbAuditDate.TabIndex = 78
        Me.lbAuditDate.Text = "Audit Date"
        '
        'lbAccntCode
        '
        Me.lbAccntCode.AutoSize = True
        Me.lbAccntCode.Location = New System.Drawing.Point(22, 295)
        Me.lbAccntCode.Name = "lbAccntCode"
        Me.lbAccntCode.Size = New System.Drawing.Size(102, 20)
        Me.lbAccntCode.TabIndex = 78
        Me.lbAccntCode.Text = "Account Code"
        '
        'lbAssetCode
        '
        Me.lbAssetCode.AutoSize = True
        Me.lbAssetCode.Location = New System.Drawing.Point(22, 321)
        Me.lbAssetCode.Name = "lbAssetCode"
        Me.lbAssetCode.Size = New System.Drawing.Size(86, 20)
        Me.lbAssetCode.TabIndex = 78
        Me.lbAssetCode.Text = "Asset Code"
        '
        'lbAssetSub
        '
        Me.lbAssetSub.AutoSize = True
        Me.lbAssetSub.Location = New System.Drawing.Point(22, 347)
        Me.lbAssetSub.Name = "lbAssetSub"
        Me.lbAssetSub.Size = New System.Drawing.Size(77, 20)
        Me.lbAssetSub.TabIndex = 78
        Me.lbAssetSub.Text = "Asset Sub"
        '
        'lbMvmntType
        '
        Me.lbMvmntType.AutoSize = True
        Me.lbMvmntType.Location = New System.Drawing.Point(22, 29)
        Me.lbMvmntType.Name = "lbMvmntType"
        Me.lbMvmntType.Size = New System.Drawing.Size(114, 20)
        Me.lbMvmntType.TabIndex = 78
        Me.lbMvmntType.Text = "Movement Type"
        '
        'lbQuantity
        '
        Me.lbQuantity.AutoSize = True
        Me.lbQuantity.Location = New System.Drawing.Point(22, 393)
        Me.lbQuantity.Name = "lbQuantity"
        Me.lbQuantity.Size = New System.Drawing.Size(65, 20)
        Me.lbQuantity.TabIndex = 78
        Me.lbQuantity.Text = "Quantity"
        '
        'lbCost1
        '
        Me.lbCost1.AutoSize = True
        Me.lbCost1.Location = New System.Drawing.Point(22, 419)
        Me.lbCost1.Name = "lbCost1"
        Me.lbCost1.Size = New System.Drawing.Size(53, 20)
        Me.lbCost1.TabIndex = 78
        Me.lbCost1.Text = "Cost 1"
        '
        'lbCost2
        '
        Me.lbCost2.AutoSize = True
        Me.lbCost2.Location = New System.Drawing.Point(22, 445)
        Me.lbCost2.Name = "lbCost2"
        Me.lbCost2.Size = New System.Drawing.Size(53, 20)
        Me.lbCost2.TabIndex = 78
        Me.lbCost2.Text = "Cost 2"
        '
        'lbCost3
        '
        Me.lbCost3.AutoSize = True
        Me.lbCost3.Location = New System.Drawing.Point(22, 471)
        Me.lbCost3.Name = "lbCost3"
        Me.lbCost3.Size = New System.Drawing.Size(53, 20)
        Me.lbCost3.TabIndex = 78
        Me.lbCost3.Text = "Cost 3"
        '
        'lbValue1
        '
        Me.lbValue1.AutoSize = True
        Me.lbValue1.Location = New System.Drawing.Point(385, 419)
        Me.lbValue1.Name = "lbValue1"
        Me.lbValue1.Size = New System.Drawing.Size(60, 20)
        Me.lbValue1.TabIndex = 78
        Me.lbValue1.Text = "Value 1"
        '
        'lbValue2
        '
        Me.lbValue2.AutoSize = True
        Me.lbValue2.Location = New System.Drawing.Point(385, 445)
        Me.lbValue2.Name = "lbValue2"
        Me.lbValue2.Size = New System.Drawing.Size(60, 20)
        Me.lbValue2.TabIndex = 78
        Me.lbValue2.Text = "Value 2"
        '
        'lbValue3
        '
        Me.lbValue3.AutoSize = True
        Me.lbValue3.Location = New System.Drawing.Point(385, 471)
        Me.lbValue3.Name = "lbValue3"
        Me.lbValue3.Size = New System.Drawing.Size(60, 20)
        Me.lbValue3.TabIndex = 78
        Me.lbValue3.Text = "Value 3"
        '
        'lbItemCode
        '
        Me.lbItemCode.AutoSize = True
        Me.lbItemCode.Location = New System.Drawing.Point(384, 28)
        Me.lbItemCode.Name = "lbItemCode"
        Me.lbItemCode.Size = New System.Drawing.Size(78, 20)
        Me.lbItemCode.TabIndex = 78
        Me.lbItemCode.Text = "Item Code"
        '
        'lbLocation
        '
        Me.lbLocation.AutoSize = True
        Me.lbLocation.Location = New System.Drawing.Point(385, 90)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(66, 20)
        Me.lbLocation.TabIndex = 78
        Me.lbLocation.Text = "Location"
        '
        'lbFrom
        '
        Me.lbFrom.AutoSize = True
        Me.lbFrom.Location = New System.Drawing.Point(576, 62)
        Me.lbFrom.Name = "lbFrom"
        Me.lbFrom.Size = New System.Drawing.Size(45, 20)
        Me.lbFrom.TabIndex = 78
        Me.lbFrom.Text = "From"
        '
        'lbTo
        '
        Me.lbTo.AutoSize = True
        Me.lbTo.Location = New System.Drawing.Point(709, 62)
        Me.lbTo.Name = "lbTo"
        Me.lbTo.Size = New System.Drawing.Size(28, 20)
        Me.lbTo.TabIndex = 78
        Me.lbTo.Text = "To"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "LO"
        Me.QueryLink1.LinkTextBox = Me.LocationTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(677, 88)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 79
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Me.M0
        Me.QueryLink2.LinkSourceCode = "M0"
        Me.QueryLink2.LinkTextBox = Me.AnalM0TextBox
        Me.QueryLink2.Location = New System.Drawing.Point(677, 111)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 79
        Me.QueryLink2.TabStop = False
        '
        'M0
        '
        Me.M0.AutoSize = True
        Me.M0.ClientMode = False
        Me.M0.LinkColor = System.Drawing.Color.Blue
        Me.M0.Location = New System.Drawing.Point(385, 116)
        Me.M0.Name = "M0"
        Me.M0.Size = New System.Drawing.Size(31, 20)
        Me.M0.TabIndex = 80
        Me.M0.TabStop = True
        Me.M0.Text = "M0"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Me.M1
        Me.QueryLink3.LinkSourceCode = "M1"
        Me.QueryLink3.LinkTextBox = Me.AnalM1TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(678, 139)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink3.TabIndex = 79
        Me.QueryLink3.TabStop = False
        '
        'M1
        '
        Me.M1.AutoSize = True
        Me.M1.ClientMode = False
        Me.M1.LinkColor = System.Drawing.Color.Blue
        Me.M1.Location = New System.Drawing.Point(385, 142)
        Me.M1.Name = "M1"
        Me.M1.Size = New System.Drawing.Size(31, 20)
        Me.M1.TabIndex = 80
        Me.M1.TabStop = True
        Me.M1.Text = "M1"
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Me.M2
        Me.QueryLink4.LinkSourceCode = "M2"
        Me.QueryLink4.LinkTextBox = Me.AnalM2TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(678, 165)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink4.TabIndex = 79
        Me.QueryLink4.TabStop = False
        '
        'M2
        '
        Me.M2.AutoSize = True
        Me.M2.ClientMode = False
        Me.M2.LinkColor = System.Drawing.Color.Blue
        Me.M2.Location = New System.Drawing.Point(385, 168)
        Me.M2.Name = "M2"
        Me.M2.Size = New System.Drawing.Size(31, 20)
        Me.M2.TabIndex = 80
        Me.M2.TabStop = True
        Me.M2.Text = "M2"
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.LinkLabel = Me.M3
        Me.QueryLink5.LinkSourceCode = "M3"
        Me.QueryLink5.LinkTextBox = Me.AnalM3TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(678, 191)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink5.TabIndex = 79
        Me.QueryLink5.TabStop = False
        '
        'M3
        '
        Me.M3.AutoSize = True
        Me.M3.ClientMode = False
        Me.M3.LinkColor = System.Drawing.Color.Blue
        Me.M3.Location = New System.Drawing.Point(385, 194)
        Me.M3.Name = "M3"
        Me.M3.Size = New System.Drawing.Size(31, 20)
        Me.M3.TabIndex = 80
        Me.M3.TabStop = True
        Me.M3.Text = "M3"
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.LinkLabel = Me.M4
        Me.QueryLink6.LinkSourceCode = "M4"
        Me.QueryLink6.LinkTextBox = Me.AnalM4TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(678, 217)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink6.TabIndex = 79
        Me.QueryLink6.TabStop = False
        '
        'M4
        '
        Me.M4.AutoSize = True
        Me.M4.ClientMode = False
        Me.M4.LinkColor = System.Drawing.Color.Blue
        Me.M4.Location = New System.Drawing.Point(385, 220)
        Me.M4.Name = "M4"
        Me.M4.Size = New System.Drawing.Size(31, 20)
        Me.M4.TabIndex = 80
        Me.M4.TabStop = True
        Me.M4.Text = "M4"
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.LinkLabel = Me.M5
        Me.QueryLink7.LinkSourceCode = "M5"
        Me.QueryLink7.LinkTextBox = Me.AnalM5TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(678, 243)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink7.TabIndex = 79
        Me.QueryLink7.TabStop = False
        '
        'M5
        '
        Me.M5.AutoSize = True
        Me.M5.ClientMode = False
        Me.M5.LinkColor = System.Drawing.Color.Blue
        Me.M5.Location = New System.Drawing.Point(385, 246)
        Me.M5.Name = "M5"
        Me.M5.Size = New System.Drawing.Size(31, 20)
        Me.M5.TabIndex = 80
        Me.M5.TabStop = True
        Me.M5.Text = "M5"
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.LinkLabel = Me.M6
        Me.QueryLink8.LinkSourceCode = "M6"
        Me.QueryLink8.LinkTextBox = Me.AnalM6TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(678, 269)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink8.TabIndex = 79
        Me.QueryLink8.TabStop = False
        '
        'M6
        '
        Me.M6.AutoSize = True
        Me.M6.ClientMode = False
        Me.M6.LinkColor = System.Drawing.Color.Blue
        Me.M6.Location = New System.Drawing.Point(385, 272)
        Me.M6.Name = "M6"
        Me.M6.Size = New System.Drawing.Size(31, 20)
        Me.M6.TabIndex = 80
        Me.M6.TabStop = True
        Me.M6.Text = "M6"
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.LinkLabel = Me.M7
        Me.QueryLink9.LinkSourceCode = "M7"
        Me.QueryLink9.LinkTextBox = Me.AnalM7TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(678, 295)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink9.TabIndex = 79
        Me.QueryLink9.TabStop = False
        '
        'M7
        '
        Me.M7.AutoSize = True
        Me.M7.ClientMode = False
        Me.M7.LinkColor = System.Drawing.Color.Blue
        Me.M7.Location = New System.Drawing.Point(385, 298)
        Me.M7.Name = "M7"
        Me.M7.Size = New System.Drawing.Size(31, 20)
        Me.M7.TabIndex = 80
        Me.M7.TabStop = True
        Me.M7.Text = "M7"
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.LinkLabel = Me.M8
        Me.QueryLink10.LinkSourceCode = "M8"
        Me.QueryLink10.LinkTextBox = Me.AnalM8TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(677, 322)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink10.TabIndex = 79
        Me.QueryLink10.TabStop = False
        '
        'M8
        '
        Me.M8.AutoSize = True
        Me.M8.ClientMode = False
        Me.M8.LinkColor = System.Drawing.Color.Blue
        Me.M8.Location = New System.Drawing.Point(385, 323)
        Me.M8.Name = "M8"
        Me.M8.Size = New System.Drawing.Size(31, 20)
        Me.M8.TabIndex = 80
        Me.M8.TabStop = True
        Me.M8.Text = "M8"
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.LinkLabel = Me.M9
        Me.QueryLink11.LinkSourceCode = "M9"
        Me.QueryLink11.LinkTextBox = Me.AnalM9TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(677, 347)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink11.TabIndex = 79
        Me.QueryLink11.TabStop = False
        '
        'M9
        '
        Me.M9.AutoSize = True
        Me.M9.ClientMode = False
        Me.M9.LinkColor = System.Drawing.Color.Blue
        Me.M9.Location = New System.Drawing.Point(385, 350)
        Me.M9.Name = "M9"
        Me.M9.Size = New System.Drawing.Size(31, 20)
        Me.M9.TabIndex = 80
        Me.M9.TabStop = True
        Me.M9.Text = "M9"
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "LO"
        Me.QueryLink12.LinkTextBox = Me.ToLocationTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(815, 87)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink12.TabIndex = 79
        Me.QueryLink12.TabStop = False
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "M0"
        Me.QueryLink13.LinkTextBox = Me.ToAnalM0TextBox
        Me.QueryLink13.Location = New System.Drawing.Point(815, 110)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink13.TabIndex = 79
        Me.QueryLink13.TabStop = False
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "M1"
        Me.QueryLink14.LinkTextBox = Me.ToAnalM1TextBox
        Me.QueryLink14.Location = New System.Drawing.Point(816, 138)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink14.TabIndex = 79
        Me.QueryLink14.TabStop = False
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "M2"
        Me.QueryLink15.LinkTextBox = Me.ToAnalM2TextBox
        Me.QueryLink15.Location = New System.Drawing.Point(816, 164)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink15.TabIndex = 79
        Me.QueryLink15.TabStop = False
        '
        'QueryLink16
        '
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "M3"
        Me.QueryLink16.LinkTextBox = Me.ToAnalM3TextBox
        Me.QueryLink16.Location = New System.Drawing.Point(816, 190)
        Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink16.TabIndex = 79
        Me.QueryLink16.TabStop = False
        '
        'QueryLink17
        '
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "M4"
        Me.QueryLink17.LinkTextBox = Me.ToAnalM4TextBox
        Me.QueryLink17.Location = New System.Drawing.Point(816, 216)
        Me.QueryLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink17.TabIndex = 79
        Me.QueryLink17.TabStop = False
        '
        'QueryLink18
        '
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "M5"
        Me.QueryLink18.LinkTextBox = Me.ToAnalM5TextBox
        Me.QueryLink18.Location = New System.Drawing.Point(816, 242)
        Me.QueryLink18.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink18.TabIndex = 79
        Me.QueryLink18.TabStop = False
        '
        'QueryLink19
        '
        Me.QueryLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink19.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink19.DescriptionLabel = Nothing
        Me.QueryLink19.LinkLabel = Nothing
        Me.QueryLink19.LinkSourceCode = "M6"
        Me.QueryLink19.LinkTextBox = Me.ToAnalM6TextBox
        Me.QueryLink19.Location = New System.Drawing.Point(816, 268)
        Me.QueryLink19.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink19.Name = "QueryLink19"
        Me.QueryLink19.Prompt = ""
        Me.QueryLink19.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink19.TabIndex = 79
        Me.QueryLink19.TabStop = False
        '
        'QueryLink20
        '
        Me.QueryLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink20.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink20.DescriptionLabel = Nothing
        Me.QueryLink20.LinkLabel = Nothing
        Me.QueryLink20.LinkSourceCode = "M7"
        Me.QueryLink20.LinkTextBox = Me.ToAnalM7TextBox
        Me.QueryLink20.Location = New System.Drawing.Point(816, 294)
        Me.QueryLink20.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink20.Name = "QueryLink20"
        Me.QueryLink20.Prompt = ""
        Me.QueryLink20.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink20.TabIndex = 79
        Me.QueryLink20.TabStop = False
        '
        'QueryLink21
        '
        Me.QueryLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink21.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink21.DescriptionLabel = Nothing
        Me.QueryLink21.LinkLabel = Nothing
        Me.QueryLink21.LinkSourceCode = "M8"
        Me.QueryLink21.LinkTextBox = Me.ToAnalM8TextBox
        Me.QueryLink21.Location = New System.Drawing.Point(815, 321)
        Me.QueryLink21.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink21.Name = "QueryLink21"
        Me.QueryLink21.Prompt = ""
        Me.QueryLink21.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink21.TabIndex = 79
        Me.QueryLink21.TabStop = False
        '
        'QueryLink22
        '
        Me.QueryLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink22.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink22.DescriptionLabel = Nothing
        Me.QueryLink22.LinkLabel = Nothing
        Me.QueryLink22.LinkSourceCode = "M9"
        Me.QueryLink22.LinkTextBox = Me.ToAnalM9TextBox
        Me.QueryLink22.Location = New System.Drawing.Point(815, 346)
        Me.QueryLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink22.Name = "QueryLink22"
        Me.QueryLink22.Prompt = ""
        Me.QueryLink22.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink22.TabIndex = 79
        Me.QueryLink22.TabStop = False
        '
        'QueryLink23
        '
        Me.QueryLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink23.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink23.DescriptionLabel = Nothing
        Me.QueryLink23.LinkLabel = Nothing
        Me.QueryLink23.LinkSourceCode = "IR"
        Me.QueryLink23.LinkTextBox = Me.ItemCodeTextBox
        Me.QueryLink23.Location = New System.Drawing.Point(709, 27)
        Me.QueryLink23.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink23.Name = "QueryLink23"
        Me.QueryLink23.Prompt = ""
        Me.QueryLink23.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink23.TabIndex = 79
        Me.QueryLink23.TabStop = False
        '
        'QueryLink25
        '
        Me.QueryLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink25.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink25.DescriptionLabel = Nothing
        Me.QueryLink25.LinkLabel = Nothing
        Me.QueryLink25.LinkSourceCode = "CA"
        Me.QueryLink25.LinkTextBox = Me.AccntCodeTextBox
        Me.QueryLink25.Location = New System.Drawing.Point(286, 293)
        Me.QueryLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink25.Name = "QueryLink25"
        Me.QueryLink25.Prompt = ""
        Me.QueryLink25.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink25.TabIndex = 79
        Me.QueryLink25.TabStop = False
        '
        'QueryLink26
        '
        Me.QueryLink26.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink26.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink26.DescriptionLabel = Nothing
        Me.QueryLink26.LinkLabel = Nothing
        Me.QueryLink26.LinkSourceCode = "AR"
        Me.QueryLink26.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLink26.Location = New System.Drawing.Point(287, 320)
        Me.QueryLink26.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink26.Name = "QueryLink26"
        Me.QueryLink26.Prompt = ""
        Me.QueryLink26.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink26.TabIndex = 79
        Me.QueryLink26.TabStop = False
        '
        'TipsTextBox
        '
        Me.TipsTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MPBindingSource, "Tips", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TipsTextBox.Location = New System.Drawing.Point(201, 503)
        Me.TipsTextBox.MaxLength = 200
        Me.TipsTextBox.Multiline = True
        Me.TipsTextBox.Name = "TipsTextBox"
        Me.TipsTextBox.Size = New System.Drawing.Size(545, 45)
        Me.TipsTextBox.TabIndex = 39
        '
        'Tips
        '
        Me.Tips.AutoSize = True
        Me.Tips.Location = New System.Drawing.Point(22, 508)
        Me.Tips.Name = "Tips"
        Me.Tips.Size = New System.Drawing.Size(38, 20)
        Me.Tips.TabIndex = 78
        Me.Tips.Text = "Tips"
        '
        'MPUI
        '
        Me.Size = New System.Drawing.Size(900, 642)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.MPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MvmntTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AnalM5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToLocationTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LocationTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AveValueTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LatValueTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StdValueTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QuantityTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetSubTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AuditDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RecptRefTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MvmntRefTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MvmntDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbAssetSub As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAuditDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbMvmntDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAccntCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbPeriod As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbRecptRef As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbMvmntType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbMvmntRef As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToAnalM9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAnalM0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalM6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents lbValue3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbCost3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbValue2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbCost2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbValue1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbCost1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbQuantity As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbFrom As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLocation As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbItemCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents M9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink26 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink25 As velvatix.UI.QueryLink
    Friend WithEvents M8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents M0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink22 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink21 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink20 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink19 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink18 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink17 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink16 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink23 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink24 As velvatix.UI.QueryLink
    Friend WithEvents TipsTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Tips As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
