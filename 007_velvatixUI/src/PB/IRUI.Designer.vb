Namespace PB
Partial Class IRUI
    Inherits UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'ProcessCompTextBox
        '
        Me.ProcessCompTextBox.Location = New System.Drawing.Point(835, 293)
        Me.ProcessCompTextBox.MaxLength = 1
        Me.ProcessCompTextBox.Name = "ProcessCompTextBox"
        Me.ProcessCompTextBox.Size = New System.Drawing.Size(45, 23)
        Me.ProcessCompTextBox.TabIndex = 12
        '
        'SuppCntrlTextBox
        '
        Me.SuppCntrlTextBox.AllowDrag = False
        Me.SuppCntrlTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuppCntrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "SuppCntrl", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppCntrlTextBox.Location = New System.Drawing.Point(835, 118)
        Me.SuppCntrlTextBox.MaxLength = 1
        Me.SuppCntrlTextBox.Name = "SuppCntrlTextBox"
        Me.SuppCntrlTextBox.Size = New System.Drawing.Size(45, 23)
        Me.SuppCntrlTextBox.TabIndex = 9
        '
        'CustCntrlTextBox
        '
        Me.CustCntrlTextBox.AllowDrag = False
        Me.CustCntrlTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CustCntrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "CustCntrl", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CustCntrlTextBox.Location = New System.Drawing.Point(835, 150)
        Me.CustCntrlTextBox.MaxLength = 1
        Me.CustCntrlTextBox.Name = "CustCntrlTextBox"
        Me.CustCntrlTextBox.Size = New System.Drawing.Size(45, 23)
        Me.CustCntrlTextBox.TabIndex = 10
        '
        'UNITSALE
        '
        Me.UNITSALE.AutoSize = True
        Me.UNITSALE.Location = New System.Drawing.Point(22, 57)
        Me.UNITSALE.Name = "UNITSALE"
        Me.UNITSALE.Size = New System.Drawing.Size(74, 23)
        Me.UNITSALE.TabIndex = 12
        Me.UNITSALE.Text = "Sales Unit"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(544, 57)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(143, 23)
        Me.SuspendLabel.TabIndex = 12
        Me.SuspendLabel.Text = "Suspend"
        '
        'StFreq
        '
        Me.StFreq.AutoSize = True
        Me.StFreq.Location = New System.Drawing.Point(544, 87)
        Me.StFreq.Name = "StFreq"
        Me.StFreq.Size = New System.Drawing.Size(145, 23)
        Me.StFreq.TabIndex = 12
        Me.StFreq.Text = "StockTake Frequency"
        '
        'UNITSTOCK
        '
        Me.UNITSTOCK.AutoSize = True
        Me.UNITSTOCK.Location = New System.Drawing.Point(22, 87)
        Me.UNITSTOCK.Name = "UNITSTOCK"
        Me.UNITSTOCK.Size = New System.Drawing.Size(76, 23)
        Me.UNITSTOCK.TabIndex = 12
        Me.UNITSTOCK.Text = "Stock Unit"
        '
        'AssemblyLevelTextBox
        '
        Me.AssemblyLevelTextBox.AllowDrag = False
        Me.AssemblyLevelTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AssemblyLevelTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AssemblyLevel", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssemblyLevelTextBox.Location = New System.Drawing.Point(835, 261)
        Me.AssemblyLevelTextBox.MaxLength = 1
        Me.AssemblyLevelTextBox.Name = "AssemblyLevelTextBox"
        Me.AssemblyLevelTextBox.Size = New System.Drawing.Size(45, 23)
        Me.AssemblyLevelTextBox.TabIndex = 11
        '
        'SuppCntrl
        '
        Me.SuppCntrl.AutoSize = True
        Me.SuppCntrl.Location = New System.Drawing.Point(544, 118)
        Me.SuppCntrl.Name = "SuppCntrl"
        Me.SuppCntrl.Size = New System.Drawing.Size(186, 23)
        Me.SuppCntrl.TabIndex = 12
        Me.SuppCntrl.Text = "Supplier Control"
        '
        'PickByXDateCheckBox
        '
        Me.PickByXDateCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.IRBindingSource, "PickByXDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PickByXDateCheckBox.Location = New System.Drawing.Point(304, 288)
        Me.PickByXDateCheckBox.Name = "PickByXDateCheckBox"
        Me.PickByXDateCheckBox.Size = New System.Drawing.Size(30, 23)
        Me.PickByXDateCheckBox.TabIndex = 6
        Me.PickByXDateCheckBox.Text = "_"
        '
        'UNITWGHT
        '
        Me.UNITWGHT.AutoSize = True
        Me.UNITWGHT.Location = New System.Drawing.Point(22, 118)
        Me.UNITWGHT.Name = "UNITWGHT"
        Me.UNITWGHT.Size = New System.Drawing.Size(88, 23)
        Me.UNITWGHT.TabIndex = 12
        Me.UNITWGHT.Text = "Unit Weight"
        '
        'AllocMethTextBox
        '
        Me.AllocMethTextBox.AllowDrag = False
        Me.AllocMethTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AllocMethTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AllocMeth", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AllocMethTextBox.Location = New System.Drawing.Point(304, 259)
        Me.AllocMethTextBox.MaxLength = 1
        Me.AllocMethTextBox.Name = "AllocMethTextBox"
        Me.AllocMethTextBox.Size = New System.Drawing.Size(49, 23)
        Me.AllocMethTextBox.TabIndex = 5
        '
        'AllocMeth
        '
        Me.AllocMeth.AutoSize = True
        Me.AllocMeth.Location = New System.Drawing.Point(16, 260)
        Me.AllocMeth.Name = "AllocMeth"
        Me.AllocMeth.Size = New System.Drawing.Size(213, 23)
        Me.AllocMeth.TabIndex = 12
        Me.AllocMeth.Text = "Allocation Method"
        '
        'CustCntrl
        '
        Me.CustCntrl.AutoSize = True
        Me.CustCntrl.Location = New System.Drawing.Point(544, 148)
        Me.CustCntrl.Name = "CustCntrl"
        Me.CustCntrl.Size = New System.Drawing.Size(195, 23)
        Me.CustCntrl.TabIndex = 12
        Me.CustCntrl.Text = "Customer Control"
        '
        'navVALUE
        '
        Me.navVALUE.AutoScroll = True
        Me.navVALUE.Controls.Add(Me.COSTINGVALUE)
        Me.navVALUE.Controls.Add(Me.CalendarLink4)
        Me.navVALUE.Controls.Add(Me.LatCostTextBox)
        Me.navVALUE.Controls.Add(Me.CalendarLink3)
        Me.navVALUE.Controls.Add(Me.AveCostTextBox)
        Me.navVALUE.Controls.Add(Me.CalendarLink2)
        Me.navVALUE.Controls.Add(Me.StdCostTextBox)
        Me.navVALUE.Controls.Add(Me.CalendarLink1)
        Me.navVALUE.Controls.Add(Me.DefPurchPriceTextBox)
        Me.navVALUE.Controls.Add(Me.NEXTPRICE4)
        Me.navVALUE.Controls.Add(Me.UpdPurchPriceTextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE4)
        Me.navVALUE.Controls.Add(Me.BasePrice1TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTPRICE3)
        Me.navVALUE.Controls.Add(Me.BasePrice2TextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE3)
        Me.navVALUE.Controls.Add(Me.BasePrice3TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTPRICE2)
        Me.navVALUE.Controls.Add(Me.BasePrice4TextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE2)
        Me.navVALUE.Controls.Add(Me.NextPrice1TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTDATE4)
        Me.navVALUE.Controls.Add(Me.NextPrice2TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTDATE3)
        Me.navVALUE.Controls.Add(Me.NextPrice3TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTDATE2)
        Me.navVALUE.Controls.Add(Me.NextPrice4TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTDATE1)
        Me.navVALUE.Controls.Add(Me.NextDate1TextBox)
        Me.navVALUE.Controls.Add(Me.NEXTPRICE1)
        Me.navVALUE.Controls.Add(Me.NextDate2TextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE1)
        Me.navVALUE.Controls.Add(Me.NextDate3TextBox)
        Me.navVALUE.Controls.Add(Me.UPDPURCHPRICE)
        Me.navVALUE.Controls.Add(Me.NextDate4TextBox)
        Me.navVALUE.Controls.Add(Me.AVECOST)
        Me.navVALUE.Controls.Add(Me.PRICEUPDATEPLANNING)
        Me.navVALUE.Controls.Add(Me.DEFPURCHPRICE)
        Me.navVALUE.Controls.Add(Me.PURCHASEPRICE)
        Me.navVALUE.Controls.Add(Me.LATCOST)
        Me.navVALUE.Controls.Add(Me.STDCOST)
        Me.navVALUE.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navVALUE.Location = New System.Drawing.Point(0, 0)
        Me.navVALUE.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navVALUE.Name = "navVALUE"
        Me.navVALUE.Size = New System.Drawing.Size(924, 433)
        Me.navVALUE.TabIndex = 1
        Me.navVALUE.Text = "VALUE"
        '
        'COSTINGVALUE
        '
        Me.COSTINGVALUE.AutoSize = True
        Me.COSTINGVALUE.CustomStyle = "stTitle"
        Me.COSTINGVALUE.Location = New System.Drawing.Point(20, 8)
        Me.COSTINGVALUE.Name = "COSTINGVALUE"
        Me.COSTINGVALUE.Size = New System.Drawing.Size(157, 34)
        Me.COSTINGVALUE.TabIndex = 34
        Me.COSTINGVALUE.Text = "Costing Value"
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.NextDate4TextBox
        Me.CalendarLink4.LinkLabel = Me.NEXTDATE4
        Me.CalendarLink4.Location = New System.Drawing.Point(827, 283)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 3
        Me.CalendarLink4.TabStop = False
        '
        'NextDate4TextBox
        '
        Me.NextDate4TextBox.AllowDrag = False
        Me.NextDate4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextDate4TextBox.Location = New System.Drawing.Point(748, 283)
        Me.NextDate4TextBox.Name = "NextDate4TextBox"
        Me.NextDate4TextBox.Size = New System.Drawing.Size(79, 23)
        Me.NextDate4TextBox.TabIndex = 17
        Me.NextDate4TextBox.Tag = ""
        '
        'NEXTDATE4
        '
        Me.NEXTDATE4.AutoSize = True
        Me.NEXTDATE4.Location = New System.Drawing.Point(591, 286)
        Me.NEXTDATE4.Name = "NEXTDATE4"
        Me.NEXTDATE4.Size = New System.Drawing.Size(125, 23)
        Me.NEXTDATE4.TabIndex = 38
        Me.NEXTDATE4.Text = "Update Price 4 on"
        '
        'LatCostTextBox
        '
        Me.LatCostTextBox.AllowDrag = False
        Me.LatCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "LatCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LatCostTextBox.Location = New System.Drawing.Point(181, 77)
        Me.LatCostTextBox.Name = "LatCostTextBox"
        Me.LatCostTextBox.Size = New System.Drawing.Size(142, 23)
        Me.LatCostTextBox.TabIndex = 2
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.NextDate3TextBox
        Me.CalendarLink3.LinkLabel = Me.NEXTDATE3
        Me.CalendarLink3.Location = New System.Drawing.Point(827, 255)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 2
        Me.CalendarLink3.TabStop = False
        '
        'NextDate3TextBox
        '
        Me.NextDate3TextBox.AllowDrag = False
        Me.NextDate3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextDate3TextBox.Location = New System.Drawing.Point(748, 255)
        Me.NextDate3TextBox.Name = "NextDate3TextBox"
        Me.NextDate3TextBox.Size = New System.Drawing.Size(79, 23)
        Me.NextDate3TextBox.TabIndex = 16
        Me.NextDate3TextBox.Tag = ""
        '
        'NEXTDATE3
        '
        Me.NEXTDATE3.AutoSize = True
        Me.NEXTDATE3.Location = New System.Drawing.Point(591, 258)
        Me.NEXTDATE3.Name = "NEXTDATE3"
        Me.NEXTDATE3.Size = New System.Drawing.Size(125, 23)
        Me.NEXTDATE3.TabIndex = 38
        Me.NEXTDATE3.Text = "Update Price 3 on"
        '
        'AveCostTextBox
        '
        Me.AveCostTextBox.AllowDrag = False
        Me.AveCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AveCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AveCostTextBox.Location = New System.Drawing.Point(181, 105)
        Me.AveCostTextBox.Name = "AveCostTextBox"
        Me.AveCostTextBox.Size = New System.Drawing.Size(142, 23)
        Me.AveCostTextBox.TabIndex = 3
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.NextDate2TextBox
        Me.CalendarLink2.LinkLabel = Me.NEXTDATE2
        Me.CalendarLink2.Location = New System.Drawing.Point(827, 227)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 1
        Me.CalendarLink2.TabStop = False
        '
        'NextDate2TextBox
        '
        Me.NextDate2TextBox.AllowDrag = False
        Me.NextDate2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextDate2TextBox.Location = New System.Drawing.Point(748, 227)
        Me.NextDate2TextBox.Name = "NextDate2TextBox"
        Me.NextDate2TextBox.Size = New System.Drawing.Size(79, 23)
        Me.NextDate2TextBox.TabIndex = 15
        Me.NextDate2TextBox.Tag = ""
        '
        'NEXTDATE2
        '
        Me.NEXTDATE2.AutoSize = True
        Me.NEXTDATE2.Location = New System.Drawing.Point(591, 230)
        Me.NEXTDATE2.Name = "NEXTDATE2"
        Me.NEXTDATE2.Size = New System.Drawing.Size(125, 23)
        Me.NEXTDATE2.TabIndex = 38
        Me.NEXTDATE2.Text = "Update Price 2 on"
        '
        'StdCostTextBox
        '
        Me.StdCostTextBox.AllowDrag = False
        Me.StdCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "StdCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StdCostTextBox.Location = New System.Drawing.Point(181, 49)
        Me.StdCostTextBox.Name = "StdCostTextBox"
        Me.StdCostTextBox.Size = New System.Drawing.Size(142, 23)
        Me.StdCostTextBox.TabIndex = 1
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.NextDate1TextBox
        Me.CalendarLink1.LinkLabel = Me.NEXTDATE1
        Me.CalendarLink1.Location = New System.Drawing.Point(827, 199)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 0
        Me.CalendarLink1.TabStop = False
        '
        'NextDate1TextBox
        '
        Me.NextDate1TextBox.AllowDrag = False
        Me.NextDate1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextDate1TextBox.Location = New System.Drawing.Point(748, 199)
        Me.NextDate1TextBox.Name = "NextDate1TextBox"
        Me.NextDate1TextBox.Size = New System.Drawing.Size(79, 23)
        Me.NextDate1TextBox.TabIndex = 14
        Me.NextDate1TextBox.Tag = ""
        '
        'NEXTDATE1
        '
        Me.NEXTDATE1.AutoSize = True
        Me.NEXTDATE1.Location = New System.Drawing.Point(591, 202)
        Me.NEXTDATE1.Name = "NEXTDATE1"
        Me.NEXTDATE1.Size = New System.Drawing.Size(125, 23)
        Me.NEXTDATE1.TabIndex = 38
        Me.NEXTDATE1.Text = "Update Price 1 on"
        '
        'DefPurchPriceTextBox
        '
        Me.DefPurchPriceTextBox.AllowDrag = False
        Me.DefPurchPriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "DefPurchPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefPurchPriceTextBox.Location = New System.Drawing.Point(646, 77)
        Me.DefPurchPriceTextBox.Name = "DefPurchPriceTextBox"
        Me.DefPurchPriceTextBox.Size = New System.Drawing.Size(181, 23)
        Me.DefPurchPriceTextBox.TabIndex = 4
        '
        'NEXTPRICE4
        '
        Me.NEXTPRICE4.AutoSize = True
        Me.NEXTPRICE4.Location = New System.Drawing.Point(351, 286)
        Me.NEXTPRICE4.Name = "NEXTPRICE4"
        Me.NEXTPRICE4.Size = New System.Drawing.Size(87, 23)
        Me.NEXTPRICE4.TabIndex = 38
        Me.NEXTPRICE4.Text = "Next Price 4"
        '
        'UpdPurchPriceTextBox
        '
        Me.UpdPurchPriceTextBox.AllowDrag = False
        Me.UpdPurchPriceTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.UpdPurchPriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "UpdPurchPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdPurchPriceTextBox.Location = New System.Drawing.Point(646, 105)
        Me.UpdPurchPriceTextBox.MaxLength = 1
        Me.UpdPurchPriceTextBox.Name = "UpdPurchPriceTextBox"
        Me.UpdPurchPriceTextBox.Size = New System.Drawing.Size(56, 23)
        Me.UpdPurchPriceTextBox.TabIndex = 5
        '
        'BASEPRICE4
        '
        Me.BASEPRICE4.AutoSize = True
        Me.BASEPRICE4.Location = New System.Drawing.Point(52, 286)
        Me.BASEPRICE4.Name = "BASEPRICE4"
        Me.BASEPRICE4.Size = New System.Drawing.Size(87, 23)
        Me.BASEPRICE4.TabIndex = 38
        Me.BASEPRICE4.Text = "Base Price 4"
        '
        'BasePrice1TextBox
        '
        Me.BasePrice1TextBox.AllowDrag = False
        Me.BasePrice1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "BasePrice1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice1TextBox.Location = New System.Drawing.Point(207, 199)
        Me.BasePrice1TextBox.Name = "BasePrice1TextBox"
        Me.BasePrice1TextBox.Size = New System.Drawing.Size(142, 23)
        Me.BasePrice1TextBox.TabIndex = 6
        '
        'NEXTPRICE3
        '
        Me.NEXTPRICE3.AutoSize = True
        Me.NEXTPRICE3.Location = New System.Drawing.Point(350, 258)
        Me.NEXTPRICE3.Name = "NEXTPRICE3"
        Me.NEXTPRICE3.Size = New System.Drawing.Size(87, 23)
        Me.NEXTPRICE3.TabIndex = 38
        Me.NEXTPRICE3.Text = "Next Price 3"
        '
        'BasePrice2TextBox
        '
        Me.BasePrice2TextBox.AllowDrag = False
        Me.BasePrice2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "BasePrice2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice2TextBox.Location = New System.Drawing.Point(207, 227)
        Me.BasePrice2TextBox.Name = "BasePrice2TextBox"
        Me.BasePrice2TextBox.Size = New System.Drawing.Size(142, 23)
        Me.BasePrice2TextBox.TabIndex = 7
        '
        'BASEPRICE3
        '
        Me.BASEPRICE3.AutoSize = True
        Me.BASEPRICE3.Location = New System.Drawing.Point(51, 258)
        Me.BASEPRICE3.Name = "BASEPRICE3"
        Me.BASEPRICE3.Size = New System.Drawing.Size(87, 23)
        Me.BASEPRICE3.TabIndex = 38
        Me.BASEPRICE3.Text = "Base Price 3"
        '
        'BasePrice3TextBox
        '
        Me.BasePrice3TextBox.AllowDrag = False
        Me.BasePrice3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "BasePrice3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice3TextBox.Location = New System.Drawing.Point(207, 255)
        Me.BasePrice3TextBox.Name = "BasePrice3TextBox"
        Me.BasePrice3TextBox.Size = New System.Drawing.Size(142, 23)
        Me.BasePrice3TextBox.TabIndex = 8
        '
        'NEXTPRICE2
        '
        Me.NEXTPRICE2.AutoSize = True
        Me.NEXTPRICE2.Location = New System.Drawing.Point(351, 230)
        Me.NEXTPRICE2.Name = "NEXTPRICE2"
        Me.NEXTPRICE2.Size = New System.Drawing.Size(87, 23)
        Me.NEXTPRICE2.TabIndex = 38
        Me.NEXTPRICE2.Text = "Next Price 2"
        '
        'BasePrice4TextBox
        '
        Me.BasePrice4TextBox.AllowDrag = False
        Me.BasePrice4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "BasePrice4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice4TextBox.Location = New System.Drawing.Point(207, 283)
        Me.BasePrice4TextBox.Name = "BasePrice4TextBox"
        Me.BasePrice4TextBox.Size = New System.Drawing.Size(142, 23)
        Me.BasePrice4TextBox.TabIndex = 9
        '
        'BASEPRICE2
        '
        Me.BASEPRICE2.AutoSize = True
        Me.BASEPRICE2.Location = New System.Drawing.Point(52, 230)
        Me.BASEPRICE2.Name = "BASEPRICE2"
        Me.BASEPRICE2.Size = New System.Drawing.Size(87, 23)
        Me.BASEPRICE2.TabIndex = 38
        Me.BASEPRICE2.Text = "Base Price 2"
        '
        'NextPrice1TextBox
        '
        Me.NextPrice1TextBox.AllowDrag = False
        Me.NextPrice1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextPrice1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextPrice1TextBox.Location = New System.Drawing.Point(450, 199)
        Me.NextPrice1TextBox.Name = "NextPrice1TextBox"
        Me.NextPrice1TextBox.Size = New System.Drawing.Size(128, 23)
        Me.NextPrice1TextBox.TabIndex = 10
        '
        'NextPrice2TextBox
        '
        Me.NextPrice2TextBox.AllowDrag = False
        Me.NextPrice2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextPrice2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextPrice2TextBox.Location = New System.Drawing.Point(450, 227)
        Me.NextPrice2TextBox.Name = "NextPrice2TextBox"
        Me.NextPrice2TextBox.Size = New System.Drawing.Size(128, 23)
        Me.NextPrice2TextBox.TabIndex = 11
        '
        'NextPrice3TextBox
        '
        Me.NextPrice3TextBox.AllowDrag = False
        Me.NextPrice3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextPrice3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextPrice3TextBox.Location = New System.Drawing.Point(450, 255)
        Me.NextPrice3TextBox.Name = "NextPrice3TextBox"
        Me.NextPrice3TextBox.Size = New System.Drawing.Size(128, 23)
        Me.NextPrice3TextBox.TabIndex = 12
        '
        'NextPrice4TextBox
        '
        Me.NextPrice4TextBox.AllowDrag = False
        Me.NextPrice4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "NextPrice4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextPrice4TextBox.Location = New System.Drawing.Point(450, 283)
        Me.NextPrice4TextBox.Name = "NextPrice4TextBox"
        Me.NextPrice4TextBox.Size = New System.Drawing.Size(128, 23)
        Me.NextPrice4TextBox.TabIndex = 13
        '
        'NEXTPRICE1
        '
        Me.NEXTPRICE1.AutoSize = True
        Me.NEXTPRICE1.Location = New System.Drawing.Point(350, 202)
        Me.NEXTPRICE1.Name = "NEXTPRICE1"
        Me.NEXTPRICE1.Size = New System.Drawing.Size(87, 23)
        Me.NEXTPRICE1.TabIndex = 38
        Me.NEXTPRICE1.Text = "Next Price 1"
        '
        'BASEPRICE1
        '
        Me.BASEPRICE1.AutoSize = True
        Me.BASEPRICE1.Location = New System.Drawing.Point(51, 202)
        Me.BASEPRICE1.Name = "BASEPRICE1"
        Me.BASEPRICE1.Size = New System.Drawing.Size(87, 23)
        Me.BASEPRICE1.TabIndex = 38
        Me.BASEPRICE1.Text = "Base Price 1"
        '
        'UPDPURCHPRICE
        '
        Me.UPDPURCHPRICE.AutoSize = True
        Me.UPDPURCHPRICE.Location = New System.Drawing.Point(411, 108)
        Me.UPDPURCHPRICE.Name = "UPDPURCHPRICE"
        Me.UPDPURCHPRICE.Size = New System.Drawing.Size(200, 23)
        Me.UPDPURCHPRICE.TabIndex = 37
        Me.UPDPURCHPRICE.Text = "Update Purchase Price"
        '
        'AVECOST
        '
        Me.AVECOST.AutoSize = True
        Me.AVECOST.Location = New System.Drawing.Point(25, 108)
        Me.AVECOST.Name = "AVECOST"
        Me.AVECOST.Size = New System.Drawing.Size(63, 23)
        Me.AVECOST.TabIndex = 37
        Me.AVECOST.Text = "Average"
        '
        'PRICEUPDATEPLANNING
        '
        Me.PRICEUPDATEPLANNING.AutoSize = True
        Me.PRICEUPDATEPLANNING.CustomStyle = "stTitle"
        Me.PRICEUPDATEPLANNING.Location = New System.Drawing.Point(20, 143)
        Me.PRICEUPDATEPLANNING.Name = "PRICEUPDATEPLANNING"
        Me.PRICEUPDATEPLANNING.Size = New System.Drawing.Size(245, 34)
        Me.PRICEUPDATEPLANNING.TabIndex = 34
        Me.PRICEUPDATEPLANNING.Text = "Price Update Planning"
        '
        'DEFPURCHPRICE
        '
        Me.DEFPURCHPRICE.AutoSize = True
        Me.DEFPURCHPRICE.Location = New System.Drawing.Point(411, 80)
        Me.DEFPURCHPRICE.Name = "DEFPURCHPRICE"
        Me.DEFPURCHPRICE.Size = New System.Drawing.Size(153, 23)
        Me.DEFPURCHPRICE.TabIndex = 37
        Me.DEFPURCHPRICE.Text = "Default Purchase Price"
        '
        'PURCHASEPRICE
        '
        Me.PURCHASEPRICE.AutoSize = True
        Me.PURCHASEPRICE.CustomStyle = "stTitle"
        Me.PURCHASEPRICE.Location = New System.Drawing.Point(411, 8)
        Me.PURCHASEPRICE.Name = "PURCHASEPRICE"
        Me.PURCHASEPRICE.Size = New System.Drawing.Size(186, 34)
        Me.PURCHASEPRICE.TabIndex = 34
        Me.PURCHASEPRICE.Text = "Purchasing Price"
        '
        'LATCOST
        '
        Me.LATCOST.AutoSize = True
        Me.LATCOST.Location = New System.Drawing.Point(25, 80)
        Me.LATCOST.Name = "LATCOST"
        Me.LATCOST.Size = New System.Drawing.Size(49, 23)
        Me.LATCOST.TabIndex = 37
        Me.LATCOST.Text = "Latest"
        '
        'STDCOST
        '
        Me.STDCOST.AutoSize = True
        Me.STDCOST.Location = New System.Drawing.Point(25, 52)
        Me.STDCOST.Name = "STDCOST"
        Me.STDCOST.Size = New System.Drawing.Size(69, 23)
        Me.STDCOST.TabIndex = 37
        Me.STDCOST.Text = "Standard"
        '
        'navAnalysis
        '
        Me.navAnalysis.AutoScroll = True
        Me.navAnalysis.Controls.Add(Me.KryptonLabel20)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel19)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel18)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel17)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel16)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel15)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel14)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel13)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel12)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel11)
        Me.navAnalysis.Controls.Add(Me.lbAnalI0)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI9)
        Me.navAnalysis.Controls.Add(Me.AnalI0TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI4)
        Me.navAnalysis.Controls.Add(Me.AnalI1TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI8)
        Me.navAnalysis.Controls.Add(Me.AnalI2TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI3)
        Me.navAnalysis.Controls.Add(Me.AnalI3TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI7)
        Me.navAnalysis.Controls.Add(Me.AnalI4TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI2)
        Me.navAnalysis.Controls.Add(Me.AnalI5TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI6)
        Me.navAnalysis.Controls.Add(Me.AnalI6TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI1)
        Me.navAnalysis.Controls.Add(Me.AnalI7TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI5)
        Me.navAnalysis.Controls.Add(Me.AnalI8TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI0)
        Me.navAnalysis.Controls.Add(Me.AnalI9TextBox)
        Me.navAnalysis.Controls.Add(Me.lbAnalI9)
        Me.navAnalysis.Controls.Add(Me.lbAnalI5)
        Me.navAnalysis.Controls.Add(Me.lbAnalI4)
        Me.navAnalysis.Controls.Add(Me.lbAnalI1)
        Me.navAnalysis.Controls.Add(Me.lbAnalI8)
        Me.navAnalysis.Controls.Add(Me.lbAnalI6)
        Me.navAnalysis.Controls.Add(Me.lbAnalI3)
        Me.navAnalysis.Controls.Add(Me.lbAnalI2)
        Me.navAnalysis.Controls.Add(Me.lbAnalI7)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
    End Sub

End Class
End Namespace
