Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IBUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ItemCode = New Gizmox.WebGUI.Forms.Label()
        Me.LocationCode = New Gizmox.WebGUI.Forms.Label()
        Me.BinName = New Gizmox.WebGUI.Forms.Label()
        Me.Quantity = New Gizmox.WebGUI.Forms.Label()
        Me.MinLevel = New Gizmox.WebGUI.Forms.Label()
        Me.MaxLevel = New Gizmox.WebGUI.Forms.Label()
        Me.PhBalance = New Gizmox.WebGUI.Forms.Label()
        Me.OrderBalance = New Gizmox.WebGUI.Forms.Label()
        Me.AllocBalance = New Gizmox.WebGUI.Forms.Label()
        Me.PickedBalance = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.lbItemDesc = New Gizmox.WebGUI.Forms.Label()
        Me.ItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IBBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.lbLoc = New Gizmox.WebGUI.Forms.Label()
        Me.LocationTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BinNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MinimumTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaximumTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PhysicalTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OnOrderTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AllocatedTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PickedTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StCurrNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StCurrDtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StLastNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StLastDtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StCurNo = New Gizmox.WebGUI.Forms.Label()
        Me.StLastNo = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.StStatus = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly3 = New Gizmox.WebGUI.Forms.Panel()
        Me.COSTINGVALUE = New Gizmox.WebGUI.Forms.Label()
        Me.LatCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AveCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StdCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AVECOST = New Gizmox.WebGUI.Forms.Label()
        Me.LATCOST = New Gizmox.WebGUI.Forms.Label()
        Me.STDCOST = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.IBBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.readonly3.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.COSTINGVALUE)
        Me.WP.Controls.Add(Me.LatCostTextBox)
        Me.WP.Controls.Add(Me.AveCostTextBox)
        Me.WP.Controls.Add(Me.StdCostTextBox)
        Me.WP.Controls.Add(Me.AVECOST)
        Me.WP.Controls.Add(Me.LATCOST)
        Me.WP.Controls.Add(Me.STDCOST)
        Me.WP.Controls.Add(Me.readonly3)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.MaximumTextBox)
        Me.WP.Controls.Add(Me.MinimumTextBox)
        Me.WP.Controls.Add(Me.BinNameTextBox)
        Me.WP.Controls.Add(Me.StLastNo)
        Me.WP.Controls.Add(Me.StCurNo)
        Me.WP.Controls.Add(Me.MaxLevel)
        Me.WP.Controls.Add(Me.MinLevel)
        Me.WP.Controls.Add(Me.PickedBalance)
        Me.WP.Controls.Add(Me.AllocBalance)
        Me.WP.Controls.Add(Me.OrderBalance)
        Me.WP.Controls.Add(Me.PhBalance)
        Me.WP.Controls.Add(Me.StStatus)
        Me.WP.Controls.Add(Me.Quantity)
        Me.WP.Controls.Add(Me.BinName)
        Me.WP.Controls.Add(Me.LocationCode)
        Me.WP.Controls.Add(Me.ItemCode)
        Me.WP.Size = New System.Drawing.Size(820, 578)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(822, 655)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ItemCode
        '
        Me.ItemCode.AutoSize = True
        Me.ItemCode.Location = New System.Drawing.Point(39, 14)
        Me.ItemCode.Name = "ItemCode"
        Me.ItemCode.Size = New System.Drawing.Size(77, 23)
        Me.ItemCode.TabIndex = 2
        Me.ItemCode.Text = "Item Code"
        '
        'LocationCode
        '
        Me.LocationCode.AutoSize = True
        Me.LocationCode.Location = New System.Drawing.Point(39, 46)
        Me.LocationCode.Name = "LocationCode"
        Me.LocationCode.Size = New System.Drawing.Size(65, 23)
        Me.LocationCode.TabIndex = 2
        Me.LocationCode.Text = "Location"
        '
        'BinName
        '
        Me.BinName.AutoSize = True
        Me.BinName.Location = New System.Drawing.Point(39, 92)
        Me.BinName.Name = "BinName"
        Me.BinName.Size = New System.Drawing.Size(73, 23)
        Me.BinName.TabIndex = 2
        Me.BinName.Text = "Bin Name"
        '
        'Quantity
        '
        Me.Quantity.AutoSize = True
        Me.Quantity.CustomStyle = "stTitle"
        Me.Quantity.Location = New System.Drawing.Point(31, 126)
        Me.Quantity.Name = "Quantity"
        Me.Quantity.Size = New System.Drawing.Size(105, 34)
        Me.Quantity.TabIndex = 2
        Me.Quantity.Text = "Quantity"
        '
        'MinLevel
        '
        Me.MinLevel.AutoSize = True
        Me.MinLevel.Location = New System.Drawing.Point(233, 174)
        Me.MinLevel.Name = "MinLevel"
        Me.MinLevel.Size = New System.Drawing.Size(108, 23)
        Me.MinLevel.TabIndex = 2
        Me.MinLevel.Text = "Minimum Level"
        '
        'MaxLevel
        '
        Me.MaxLevel.AutoSize = True
        Me.MaxLevel.Location = New System.Drawing.Point(561, 175)
        Me.MaxLevel.Name = "MaxLevel"
        Me.MaxLevel.Size = New System.Drawing.Size(111, 23)
        Me.MaxLevel.TabIndex = 2
        Me.MaxLevel.Text = "Maximum Level"
        '
        'PhBalance
        '
        Me.PhBalance.AutoSize = True
        Me.PhBalance.Location = New System.Drawing.Point(39, 235)
        Me.PhBalance.Name = "PhBalance"
        Me.PhBalance.Size = New System.Drawing.Size(61, 23)
        Me.PhBalance.TabIndex = 2
        Me.PhBalance.Text = "Physical"
        '
        'OrderBalance
        '
        Me.OrderBalance.AutoSize = True
        Me.OrderBalance.Location = New System.Drawing.Point(39, 261)
        Me.OrderBalance.Name = "OrderBalance"
        Me.OrderBalance.Size = New System.Drawing.Size(71, 23)
        Me.OrderBalance.TabIndex = 2
        Me.OrderBalance.Text = "On Order"
        '
        'AllocBalance
        '
        Me.AllocBalance.AutoSize = True
        Me.AllocBalance.Location = New System.Drawing.Point(428, 235)
        Me.AllocBalance.Name = "AllocBalance"
        Me.AllocBalance.Size = New System.Drawing.Size(71, 23)
        Me.AllocBalance.TabIndex = 2
        Me.AllocBalance.Text = "Allocated"
        '
        'PickedBalance
        '
        Me.PickedBalance.AutoSize = True
        Me.PickedBalance.Location = New System.Drawing.Point(428, 261)
        Me.PickedBalance.Name = "PickedBalance"
        Me.PickedBalance.Size = New System.Drawing.Size(53, 23)
        Me.PickedBalance.TabIndex = 2
        Me.PickedBalance.Text = "Picked"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.lbItemDesc
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "IR"
        Me.QueryLink1.LinkTextBox = Me.ItemCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(204, 4)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 25)
        Me.QueryLink1.TabIndex = 3
        Me.QueryLink1.TabStop = False
        '
        'lbItemDesc
        '
        Me.lbItemDesc.Location = New System.Drawing.Point(236, 7)
        Me.lbItemDesc.Name = "lbItemDesc"
        Me.lbItemDesc.Size = New System.Drawing.Size(21, 23)
        Me.lbItemDesc.TabIndex = 2
        Me.lbItemDesc.Text = "..."
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(45, 4)
        Me.ItemCodeTextBox.MaxLength = 20
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(153, 26)
        Me.ItemCodeTextBox.TabIndex = 0
        '
        'IBBindingSource
        '
        Me.IBBindingSource.DataSource = GetType(velvatix.BO.PB.IB)
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.lbLoc
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "LO"
        Me.QueryLink2.LinkTextBox = Me.LocationTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(203, 32)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(30, 22)
        Me.QueryLink2.TabIndex = 3
        Me.QueryLink2.TabStop = False
        '
        'lbLoc
        '
        Me.lbLoc.Location = New System.Drawing.Point(236, 35)
        Me.lbLoc.Name = "lbLoc"
        Me.lbLoc.Size = New System.Drawing.Size(21, 23)
        Me.lbLoc.TabIndex = 2
        Me.lbLoc.Text = "..."
        '
        'LocationTextBox
        '
        Me.LocationTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Location", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationTextBox.Location = New System.Drawing.Point(98, 36)
        Me.LocationTextBox.MaxLength = 5
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(100, 26)
        Me.LocationTextBox.TabIndex = 1
        '
        'BinNameTextBox
        '
        Me.BinNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "BinName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BinNameTextBox.Location = New System.Drawing.Point(237, 92)
        Me.BinNameTextBox.Name = "BinNameTextBox"
        Me.BinNameTextBox.Size = New System.Drawing.Size(153, 26)
        Me.BinNameTextBox.TabIndex = 1
        '
        'MinimumTextBox
        '
        Me.MinimumTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Minimum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MinimumTextBox.Location = New System.Drawing.Point(237, 199)
        Me.MinimumTextBox.Name = "MinimumTextBox"
        Me.MinimumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.MinimumTextBox.TabIndex = 2
        '
        'MaximumTextBox
        '
        Me.MaximumTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Maximum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaximumTextBox.Location = New System.Drawing.Point(561, 199)
        Me.MaximumTextBox.Name = "MaximumTextBox"
        Me.MaximumTextBox.Size = New System.Drawing.Size(100, 26)
        Me.MaximumTextBox.TabIndex = 3
        '
        'PhysicalTextBox
        '
        Me.PhysicalTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Physical", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PhysicalTextBox.Location = New System.Drawing.Point(33, 3)
        Me.PhysicalTextBox.Name = "PhysicalTextBox"
        Me.PhysicalTextBox.Size = New System.Drawing.Size(100, 26)
        Me.PhysicalTextBox.TabIndex = 0
        '
        'OnOrderTextBox
        '
        Me.OnOrderTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "OnOrder", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OnOrderTextBox.Location = New System.Drawing.Point(33, 33)
        Me.OnOrderTextBox.Name = "OnOrderTextBox"
        Me.OnOrderTextBox.Size = New System.Drawing.Size(100, 26)
        Me.OnOrderTextBox.TabIndex = 1
        '
        'AllocatedTextBox
        '
        Me.AllocatedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Allocated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AllocatedTextBox.Location = New System.Drawing.Point(28, 3)
        Me.AllocatedTextBox.Name = "AllocatedTextBox"
        Me.AllocatedTextBox.Size = New System.Drawing.Size(100, 26)
        Me.AllocatedTextBox.TabIndex = 0
        '
        'PickedTextBox
        '
        Me.PickedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "Picked", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PickedTextBox.Location = New System.Drawing.Point(28, 33)
        Me.PickedTextBox.Name = "PickedTextBox"
        Me.PickedTextBox.Size = New System.Drawing.Size(100, 26)
        Me.PickedTextBox.TabIndex = 1
        '
        'StCurrNoTextBox
        '
        Me.StCurrNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "StCurrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StCurrNoTextBox.Location = New System.Drawing.Point(6, 6)
        Me.StCurrNoTextBox.Name = "StCurrNoTextBox"
        Me.StCurrNoTextBox.Size = New System.Drawing.Size(62, 26)
        Me.StCurrNoTextBox.TabIndex = 9
        '
        'StCurrDtTextBox
        '
        Me.StCurrDtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "StCurrDt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StCurrDtTextBox.Location = New System.Drawing.Point(74, 6)
        Me.StCurrDtTextBox.Name = "StCurrDtTextBox"
        Me.StCurrDtTextBox.Size = New System.Drawing.Size(100, 26)
        Me.StCurrDtTextBox.TabIndex = 10
        '
        'StLastNoTextBox
        '
        Me.StLastNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "StLastNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StLastNoTextBox.Location = New System.Drawing.Point(6, 39)
        Me.StLastNoTextBox.Name = "StLastNoTextBox"
        Me.StLastNoTextBox.Size = New System.Drawing.Size(62, 26)
        Me.StLastNoTextBox.TabIndex = 11
        '
        'StLastDtTextBox
        '
        Me.StLastDtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "StLastDt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StLastDtTextBox.Location = New System.Drawing.Point(74, 38)
        Me.StLastDtTextBox.Name = "StLastDtTextBox"
        Me.StLastDtTextBox.Size = New System.Drawing.Size(100, 26)
        Me.StLastDtTextBox.TabIndex = 12
        '
        'StCurNo
        '
        Me.StCurNo.AutoSize = True
        Me.StCurNo.Location = New System.Drawing.Point(39, 479)
        Me.StCurNo.Name = "StCurNo"
        Me.StCurNo.Size = New System.Drawing.Size(154, 23)
        Me.StCurNo.TabIndex = 2
        Me.StCurNo.Text = "Current Stock Take No"
        '
        'StLastNo
        '
        Me.StLastNo.AutoSize = True
        Me.StLastNo.Location = New System.Drawing.Point(39, 514)
        Me.StLastNo.Name = "StLastNo"
        Me.StLastNo.Size = New System.Drawing.Size(132, 23)
        Me.StLastNo.TabIndex = 2
        Me.StLastNo.Text = "Last Stock Take No"
        '
        'key
        '
        Me.key.Controls.Add(Me.ItemCodeTextBox)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.LocationTextBox)
        Me.key.Controls.Add(Me.lbItemDesc)
        Me.key.Controls.Add(Me.lbLoc)
        Me.key.Location = New System.Drawing.Point(192, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(541, 76)
        Me.key.TabIndex = 0
        '
        'StStatus
        '
        Me.StStatus.AutoSize = True
        Me.StStatus.CustomStyle = "stTitle"
        Me.StStatus.Location = New System.Drawing.Point(39, 425)
        Me.StStatus.Name = "StStatus"
        Me.StStatus.Size = New System.Drawing.Size(219, 34)
        Me.StStatus.TabIndex = 2
        Me.StStatus.Text = "Stock Taking Status"
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.OnOrderTextBox)
        Me.readonly1.Controls.Add(Me.PhysicalTextBox)
        Me.readonly1.Location = New System.Drawing.Point(204, 228)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(185, 65)
        Me.readonly1.TabIndex = 4
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.PickedTextBox)
        Me.readonly2.Controls.Add(Me.AllocatedTextBox)
        Me.readonly2.Location = New System.Drawing.Point(533, 228)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(174, 77)
        Me.readonly2.TabIndex = 5
        '
        'readonly3
        '
        Me.readonly3.Controls.Add(Me.StLastDtTextBox)
        Me.readonly3.Controls.Add(Me.StLastNoTextBox)
        Me.readonly3.Controls.Add(Me.StCurrDtTextBox)
        Me.readonly3.Controls.Add(Me.StCurrNoTextBox)
        Me.readonly3.Location = New System.Drawing.Point(231, 472)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(201, 83)
        Me.readonly3.TabIndex = 9
        '
        'COSTINGVALUE
        '
        Me.COSTINGVALUE.AutoSize = True
        Me.COSTINGVALUE.CustomStyle = "stTitle"
        Me.COSTINGVALUE.Location = New System.Drawing.Point(31, 287)
        Me.COSTINGVALUE.Name = "COSTINGVALUE"
        Me.COSTINGVALUE.Size = New System.Drawing.Size(157, 34)
        Me.COSTINGVALUE.TabIndex = 41
        Me.COSTINGVALUE.Text = "Costing Value"
        '
        'LatCostTextBox
        '
        Me.LatCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "LatCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LatCostTextBox.Location = New System.Drawing.Point(232, 356)
        Me.LatCostTextBox.Name = "LatCostTextBox"
        Me.LatCostTextBox.Size = New System.Drawing.Size(142, 26)
        Me.LatCostTextBox.TabIndex = 7
        '
        'AveCostTextBox
        '
        Me.AveCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "AveCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AveCostTextBox.Location = New System.Drawing.Point(232, 384)
        Me.AveCostTextBox.Name = "AveCostTextBox"
        Me.AveCostTextBox.Size = New System.Drawing.Size(142, 26)
        Me.AveCostTextBox.TabIndex = 8
        '
        'StdCostTextBox
        '
        Me.StdCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IBBindingSource, "StdCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StdCostTextBox.Location = New System.Drawing.Point(232, 328)
        Me.StdCostTextBox.Name = "StdCostTextBox"
        Me.StdCostTextBox.Size = New System.Drawing.Size(142, 26)
        Me.StdCostTextBox.TabIndex = 6
        '
        'AVECOST
        '
        Me.AVECOST.AutoSize = True
        Me.AVECOST.Location = New System.Drawing.Point(36, 387)
        Me.AVECOST.Name = "AVECOST"
        Me.AVECOST.Size = New System.Drawing.Size(63, 23)
        Me.AVECOST.TabIndex = 43
        Me.AVECOST.Text = "Average"
        '
        'LATCOST
        '
        Me.LATCOST.AutoSize = True
        Me.LATCOST.Location = New System.Drawing.Point(36, 359)
        Me.LATCOST.Name = "LATCOST"
        Me.LATCOST.Size = New System.Drawing.Size(49, 23)
        Me.LATCOST.TabIndex = 45
        Me.LATCOST.Text = "Latest"
        '
        'STDCOST
        '
        Me.STDCOST.AutoSize = True
        Me.STDCOST.Location = New System.Drawing.Point(36, 331)
        Me.STDCOST.Name = "STDCOST"
        Me.STDCOST.Size = New System.Drawing.Size(69, 23)
        Me.STDCOST.TabIndex = 44
        Me.STDCOST.Text = "Standard"
        '
        'IBUI
        '
        Me.Size = New System.Drawing.Size(822, 655)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.IBBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.readonly3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MaxLevel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MinLevel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PickedBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AllocBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrderBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PhBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Quantity As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BinName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LocationCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ItemCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IBBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LocationTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BinNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StLastDtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StLastNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StCurrDtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StCurrNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PickedTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaximumTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AllocatedTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MinimumTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OnOrderTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PhysicalTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StLastNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StCurNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents StStatus As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbItemDesc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLoc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents COSTINGVALUE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LatCostTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AveCostTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StdCostTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AVECOST As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LATCOST As Gizmox.WebGUI.Forms.Label
    Friend WithEvents STDCOST As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
