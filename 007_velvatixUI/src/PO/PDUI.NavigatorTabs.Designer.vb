Namespace PO
Partial Public Class PDUI
    Inherits UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Detail
        '
        Me.Detail.Location = New System.Drawing.Point(355, 29)
        Me.Detail.Name = "Detail"
        Me.Detail.Size = New System.Drawing.Size(61, 27)
        Me.Detail.TabIndex = 40
        Me.Detail.Text = "Detail"
        '
        'Header
        '
        Me.Header.CustomStyle = "stTitle"
        Me.Header.Location = New System.Drawing.Point(203, 29)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(72, 27)
        Me.Header.TabIndex = 40
        Me.Header.Text = "Header"
        '
        'M9
        '
        Me.M9.Location = New System.Drawing.Point(37, 306)
        Me.M9.Name = "M9"
        Me.M9.Size = New System.Drawing.Size(30, 19)
        Me.M9.TabIndex = 40
        Me.M9.Text = " M9"
        '
        'M8
        '
        Me.M8.Location = New System.Drawing.Point(37, 280)
        Me.M8.Name = "M8"
        Me.M8.Size = New System.Drawing.Size(30, 19)
        Me.M8.TabIndex = 40
        Me.M8.Text = " M8"
        '
        'M7
        '
        Me.M7.Location = New System.Drawing.Point(37, 254)
        Me.M7.Name = "M7"
        Me.M7.Size = New System.Drawing.Size(30, 19)
        Me.M7.TabIndex = 40
        Me.M7.Text = " M7"
        '
        'M6
        '
        Me.M6.Location = New System.Drawing.Point(37, 228)
        Me.M6.Name = "M6"
        Me.M6.Size = New System.Drawing.Size(30, 19)
        Me.M6.TabIndex = 40
        Me.M6.Text = " M6"
        '
        'M5
        '
        Me.M5.Location = New System.Drawing.Point(37, 202)
        Me.M5.Name = "M5"
        Me.M5.Size = New System.Drawing.Size(30, 19)
        Me.M5.TabIndex = 40
        Me.M5.Text = " M5"
        '
        'M4
        '
        Me.M4.Location = New System.Drawing.Point(37, 176)
        Me.M4.Name = "M4"
        Me.M4.Size = New System.Drawing.Size(30, 19)
        Me.M4.TabIndex = 40
        Me.M4.Text = " M4"
        '
        'M3
        '
        Me.M3.Location = New System.Drawing.Point(37, 150)
        Me.M3.Name = "M3"
        Me.M3.Size = New System.Drawing.Size(30, 19)
        Me.M3.TabIndex = 40
        Me.M3.Text = " M3"
        '
        'M2
        '
        Me.M2.Location = New System.Drawing.Point(37, 124)
        Me.M2.Name = "M2"
        Me.M2.Size = New System.Drawing.Size(30, 19)
        Me.M2.TabIndex = 40
        Me.M2.Text = " M2"
        '
        'M1
        '
        Me.M1.Location = New System.Drawing.Point(37, 98)
        Me.M1.Name = "M1"
        Me.M1.Size = New System.Drawing.Size(30, 19)
        Me.M1.TabIndex = 40
        Me.M1.Text = " M1"
        '
        'M0
        '
        Me.M0.Location = New System.Drawing.Point(37, 72)
        Me.M0.Name = "M0"
        Me.M0.Size = New System.Drawing.Size(30, 19)
        Me.M0.TabIndex = 40
        Me.M0.Text = " M0"
        '
        'DAnalM0CheckBox
        '
        Me.DAnalM0CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM0CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM0CheckBox.Location = New System.Drawing.Point(380, 72)
        Me.DAnalM0CheckBox.Name = "DAnalM0CheckBox"
        Me.DAnalM0CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM0CheckBox.TabIndex = 10
        Me.DAnalM0CheckBox.Text = "_"
        '
        'DAnalM9CheckBox
        '
        Me.DAnalM9CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM9CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM9CheckBox.Location = New System.Drawing.Point(380, 306)
        Me.DAnalM9CheckBox.Name = "DAnalM9CheckBox"
        Me.DAnalM9CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM9CheckBox.TabIndex = 19
        Me.DAnalM9CheckBox.Text = "_"
        '
        'DAnalM8CheckBox
        '
        Me.DAnalM8CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM8CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM8CheckBox.Location = New System.Drawing.Point(380, 280)
        Me.DAnalM8CheckBox.Name = "DAnalM8CheckBox"
        Me.DAnalM8CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM8CheckBox.TabIndex = 18
        Me.DAnalM8CheckBox.Text = "_"
        '
        'DAnalM7CheckBox
        '
        Me.DAnalM7CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM7CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM7CheckBox.Location = New System.Drawing.Point(380, 254)
        Me.DAnalM7CheckBox.Name = "DAnalM7CheckBox"
        Me.DAnalM7CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM7CheckBox.TabIndex = 17
        Me.DAnalM7CheckBox.Text = "_"
        '
        'DAnalM6CheckBox
        '
        Me.DAnalM6CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM6CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM6CheckBox.Location = New System.Drawing.Point(380, 228)
        Me.DAnalM6CheckBox.Name = "DAnalM6CheckBox"
        Me.DAnalM6CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM6CheckBox.TabIndex = 16
        Me.DAnalM6CheckBox.Text = "_"
        '
        'DAnalM5CheckBox
        '
        Me.DAnalM5CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM5CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM5CheckBox.Location = New System.Drawing.Point(380, 202)
        Me.DAnalM5CheckBox.Name = "DAnalM5CheckBox"
        Me.DAnalM5CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM5CheckBox.TabIndex = 15
        Me.DAnalM5CheckBox.Text = "_"
        '
        'DAnalM4CheckBox
        '
        Me.DAnalM4CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM4CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM4CheckBox.Location = New System.Drawing.Point(380, 176)
        Me.DAnalM4CheckBox.Name = "DAnalM4CheckBox"
        Me.DAnalM4CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM4CheckBox.TabIndex = 14
        Me.DAnalM4CheckBox.Text = "_"
        '
        'DAnalM3CheckBox
        '
        Me.DAnalM3CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM3CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM3CheckBox.Location = New System.Drawing.Point(380, 150)
        Me.DAnalM3CheckBox.Name = "DAnalM3CheckBox"
        Me.DAnalM3CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM3CheckBox.TabIndex = 13
        Me.DAnalM3CheckBox.Text = "_"
        '
        'DAnalM2CheckBox
        '
        Me.DAnalM2CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM2CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM2CheckBox.Location = New System.Drawing.Point(380, 124)
        Me.DAnalM2CheckBox.Name = "DAnalM2CheckBox"
        Me.DAnalM2CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM2CheckBox.TabIndex = 12
        Me.DAnalM2CheckBox.Text = "_"
        '
        'DAnalM1CheckBox
        '
        Me.DAnalM1CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DAnalM1CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "DAnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAnalM1CheckBox.Location = New System.Drawing.Point(380, 98)
        Me.DAnalM1CheckBox.Name = "DAnalM1CheckBox"
        Me.DAnalM1CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DAnalM1CheckBox.TabIndex = 11
        Me.DAnalM1CheckBox.Text = "_"
        '
        'HAnalM9CheckBox
        '
        Me.HAnalM9CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM9CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM9CheckBox.Location = New System.Drawing.Point(227, 306)
        Me.HAnalM9CheckBox.Name = "HAnalM9CheckBox"
        Me.HAnalM9CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM9CheckBox.TabIndex = 9
        Me.HAnalM9CheckBox.Text = "_"
        '
        'HAnalM8CheckBox
        '
        Me.HAnalM8CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM8CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM8CheckBox.Location = New System.Drawing.Point(227, 280)
        Me.HAnalM8CheckBox.Name = "HAnalM8CheckBox"
        Me.HAnalM8CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM8CheckBox.TabIndex = 8
        Me.HAnalM8CheckBox.Text = "_"
        '
        'HAnalM7CheckBox
        '
        Me.HAnalM7CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM7CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM7CheckBox.Location = New System.Drawing.Point(227, 254)
        Me.HAnalM7CheckBox.Name = "HAnalM7CheckBox"
        Me.HAnalM7CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM7CheckBox.TabIndex = 7
        Me.HAnalM7CheckBox.Text = "_"
        '
        'HAnalM6CheckBox
        '
        Me.HAnalM6CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM6CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM6CheckBox.Location = New System.Drawing.Point(227, 228)
        Me.HAnalM6CheckBox.Name = "HAnalM6CheckBox"
        Me.HAnalM6CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM6CheckBox.TabIndex = 6
        Me.HAnalM6CheckBox.Text = "_"
        '
        'HAnalM5CheckBox
        '
        Me.HAnalM5CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM5CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM5CheckBox.Location = New System.Drawing.Point(227, 202)
        Me.HAnalM5CheckBox.Name = "HAnalM5CheckBox"
        Me.HAnalM5CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM5CheckBox.TabIndex = 5
        Me.HAnalM5CheckBox.Text = "_"
        '
        'HAnalM4CheckBox
        '
        Me.HAnalM4CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM4CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM4CheckBox.Location = New System.Drawing.Point(227, 176)
        Me.HAnalM4CheckBox.Name = "HAnalM4CheckBox"
        Me.HAnalM4CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM4CheckBox.TabIndex = 4
        Me.HAnalM4CheckBox.Text = "_"
        '
        'HAnalM3CheckBox
        '
        Me.HAnalM3CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM3CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM3CheckBox.Location = New System.Drawing.Point(227, 150)
        Me.HAnalM3CheckBox.Name = "HAnalM3CheckBox"
        Me.HAnalM3CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM3CheckBox.TabIndex = 3
        Me.HAnalM3CheckBox.Text = "_"
        '
        'HAnalM2CheckBox
        '
        Me.HAnalM2CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM2CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM2CheckBox.Location = New System.Drawing.Point(227, 124)
        Me.HAnalM2CheckBox.Name = "HAnalM2CheckBox"
        Me.HAnalM2CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM2CheckBox.TabIndex = 2
        Me.HAnalM2CheckBox.Text = "_"
        '
        'HAnalM1CheckBox
        '
        Me.HAnalM1CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM1CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM1CheckBox.Location = New System.Drawing.Point(227, 98)
        Me.HAnalM1CheckBox.Name = "HAnalM1CheckBox"
        Me.HAnalM1CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM1CheckBox.TabIndex = 1
        Me.HAnalM1CheckBox.Text = "_"
        '
        'HAnalM0CheckBox
        '
        Me.HAnalM0CheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HAnalM0CheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "HAnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HAnalM0CheckBox.Location = New System.Drawing.Point(227, 72)
        Me.HAnalM0CheckBox.Name = "HAnalM0CheckBox"
        Me.HAnalM0CheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HAnalM0CheckBox.TabIndex = 0
        Me.HAnalM0CheckBox.Text = "_"
        '
        'PDNavigator
        '
        Me.PDNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
        Me.PDNavigator.Controls.Add(Me.navGeneral)
        Me.PDNavigator.Controls.Add(Me.navCalculation)
        Me.PDNavigator.Controls.Add(Me.navAnalysis)
        Me.PDNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PDNavigator.Location = New System.Drawing.Point(0, 58)
        Me.PDNavigator.Name = "PDNavigator"
        Me.PDNavigator.SelectedIndex = 1
        Me.PDNavigator.Size = New System.Drawing.Size(936, 642)
        Me.PDNavigator.TabIndex = 1
        Me.PDNavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = True
        Me.navGeneral.Controls.Add(Me.LiApprInvLabel)
        Me.navGeneral.Controls.Add(Me.LiApprInvKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.LiInventoryLabel)
        Me.navGeneral.Controls.Add(Me.LiInventoryKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.LiCommitmentLabel)
        Me.navGeneral.Controls.Add(Me.LiCommitmentKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.QueryLink33)
        Me.navGeneral.Controls.Add(Me.QueryLink32)
        Me.navGeneral.Controls.Add(Me.QueryLink31)
        Me.navGeneral.Controls.Add(Me.QueryLink19)
        Me.navGeneral.Controls.Add(Me.QueryLink18)
        Me.navGeneral.Controls.Add(Me.OrdRet)
        Me.navGeneral.Controls.Add(Me.ManualRef)
        Me.navGeneral.Controls.Add(Me.OrdRetTextBox)
        Me.navGeneral.Controls.Add(Me.PoPrefix)
        Me.navGeneral.Controls.Add(Me.OrdInvEntryTextBox)
        Me.navGeneral.Controls.Add(Me.AuditDate)
        Me.navGeneral.Controls.Add(Me.GrnCheckBox)
        Me.navGeneral.Controls.Add(Me.UpdateStock)
        Me.navGeneral.Controls.Add(Me.UpdateStockTextBox)
        Me.navGeneral.Controls.Add(Me.ReceiptPerLine)
        Me.navGeneral.Controls.Add(Me.DueDatePerLineCheckBox)
        Me.navGeneral.Controls.Add(Me.GRN)
        Me.navGeneral.Controls.Add(Me.AccntPerLineTextBox)
        Me.navGeneral.Controls.Add(Me.AssetPerLine)
        Me.navGeneral.Controls.Add(Me.InvAddrCodeTextBox)
        Me.navGeneral.Controls.Add(Me.PoFormat)
        Me.navGeneral.Controls.Add(Me.ManualRefCheckBox)
        Me.navGeneral.Controls.Add(Me.AccntPerLine)
        Me.navGeneral.Controls.Add(Me.DirectPrintTextBox)
        Me.navGeneral.Controls.Add(Me.DirectPrint)
        Me.navGeneral.Controls.Add(Me.AuditDateCheckBox)
        Me.navGeneral.Controls.Add(Me.DueDatePerLine)
        Me.navGeneral.Controls.Add(Me.AssetPerLineTextBox)
        Me.navGeneral.Controls.Add(Me.InvAddrCode)
        Me.navGeneral.Controls.Add(Me.ReceiptPerLineCheckBox)
        Me.navGeneral.Controls.Add(Me.OrdInvEntry)
        Me.navGeneral.Controls.Add(Me.PoPrefixTextBox)
        Me.navGeneral.Controls.Add(Me.PoFormatTextBox)
        Me.navGeneral.Controls.Add(Me.LILabel)
        Me.navGeneral.Controls.Add(Me.Behaviors)
        Me.navGeneral.Controls.Add(Me.EntryRules)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(927, 609)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'LiApprInvKryptonTextBox
        '
        Me.LiApprInvKryptonTextBox.AllowDrag = False
        Me.LiApprInvKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "LiApprInv", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LiApprInvKryptonTextBox.Location = New System.Drawing.Point(707, 414)
        Me.LiApprInvKryptonTextBox.MaxLength = 5
        Me.LiApprInvKryptonTextBox.Name = "LiApprInvKryptonTextBox"
        Me.LiApprInvKryptonTextBox.Size = New System.Drawing.Size(70, 22)
        Me.LiApprInvKryptonTextBox.TabIndex = 16
        '
        'LiInventoryKryptonTextBox
        '
        Me.LiInventoryKryptonTextBox.AllowDrag = False
        Me.LiInventoryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "LiInventory", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LiInventoryKryptonTextBox.Location = New System.Drawing.Point(707, 383)
        Me.LiInventoryKryptonTextBox.MaxLength = 5
        Me.LiInventoryKryptonTextBox.Name = "LiInventoryKryptonTextBox"
        Me.LiInventoryKryptonTextBox.Size = New System.Drawing.Size(70, 22)
        Me.LiInventoryKryptonTextBox.TabIndex = 15
        '
        'LiCommitmentKryptonTextBox
        '
        Me.LiCommitmentKryptonTextBox.AllowDrag = False
        Me.LiCommitmentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "LiCommitment", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LiCommitmentKryptonTextBox.Location = New System.Drawing.Point(707, 352)
        Me.LiCommitmentKryptonTextBox.MaxLength = 5
        Me.LiCommitmentKryptonTextBox.Name = "LiCommitmentKryptonTextBox"
        Me.LiCommitmentKryptonTextBox.Size = New System.Drawing.Size(70, 22)
        Me.LiCommitmentKryptonTextBox.TabIndex = 14
        '
        'QueryLink33
        '
        Me.QueryLink33.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink33.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink33.DescriptionLabel = Nothing
        Me.QueryLink33.DescriptionTextBox = Nothing
        Me.QueryLink33.LinkLabel = Nothing
        Me.QueryLink33.LinkSourceCode = "LI"
        Me.QueryLink33.LinkTextBox = Me.LiApprInvKryptonTextBox
        Me.QueryLink33.Location = New System.Drawing.Point(784, 410)
        Me.QueryLink33.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink33.Name = "QueryLink33"
        Me.QueryLink33.Prompt = ""
        Me.QueryLink33.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink33.TabIndex = 34
        '
        'QueryLink32
        '
        Me.QueryLink32.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink32.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink32.DescriptionLabel = Nothing
        Me.QueryLink32.DescriptionTextBox = Nothing
        Me.QueryLink32.LinkLabel = Nothing
        Me.QueryLink32.LinkSourceCode = "LI"
        Me.QueryLink32.LinkTextBox = Me.LiInventoryKryptonTextBox
        Me.QueryLink32.Location = New System.Drawing.Point(784, 379)
        Me.QueryLink32.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink32.Name = "QueryLink32"
        Me.QueryLink32.Prompt = ""
        Me.QueryLink32.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink32.TabIndex = 34
        '
        'QueryLink31
        '
        Me.QueryLink31.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink31.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink31.DescriptionLabel = Nothing
        Me.QueryLink31.DescriptionTextBox = Nothing
        Me.QueryLink31.LinkLabel = Nothing
        Me.QueryLink31.LinkSourceCode = "LI"
        Me.QueryLink31.LinkTextBox = Me.LiCommitmentKryptonTextBox
        Me.QueryLink31.Location = New System.Drawing.Point(784, 348)
        Me.QueryLink31.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink31.Name = "QueryLink31"
        Me.QueryLink31.Prompt = ""
        Me.QueryLink31.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink31.TabIndex = 34
        '
        'QueryLink19
        '
        Me.QueryLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink19.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink19.DescriptionLabel = Nothing
        Me.QueryLink19.DescriptionTextBox = Nothing
        Me.QueryLink19.LinkLabel = Nothing
        Me.QueryLink19.LinkSourceCode = "RD"
        Me.QueryLink19.LinkTextBox = Me.PoFormatTextBox
        Me.QueryLink19.Location = New System.Drawing.Point(814, 150)
        Me.QueryLink19.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink19.Name = "QueryLink19"
        Me.QueryLink19.Prompt = ""
        Me.QueryLink19.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink19.TabIndex = 34
        '
        'QueryLink18
        '
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Nothing
        Me.QueryLink18.DescriptionTextBox = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "NA"
        Me.QueryLink18.LinkTextBox = Me.InvAddrCodeTextBox
        Me.QueryLink18.Location = New System.Drawing.Point(814, 70)
        Me.QueryLink18.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink18.TabIndex = 34
        '
        'LILabel
        '
        Me.LILabel.CustomStyle = "stTitle"
        Me.LILabel.Location = New System.Drawing.Point(444, 292)
        Me.LILabel.Name = "LILabel"
        Me.LILabel.Size = New System.Drawing.Size(147, 27)
        Me.LILabel.TabIndex = 28
        Me.LILabel.Text = "Ledger Interface"
        '
        'navCalculation
        '
        Me.navCalculation.AutoScroll = True
        Me.navCalculation.Controls.Add(Me.OverrideBpcKryptonTextBox)
        Me.navCalculation.Controls.Add(Me.ControlLabel)
        Me.navCalculation.Controls.Add(Me.InventoryLabel)
        Me.navCalculation.Controls.Add(Me.POLineLabel)
        Me.navCalculation.Controls.Add(Me.AveValueLabel)
        Me.navCalculation.Controls.Add(Me.AveValueTextBox)
        Me.navCalculation.Controls.Add(Me.LatValueLabel)
        Me.navCalculation.Controls.Add(Me.LatValueTextBox)
        Me.navCalculation.Controls.Add(Me.StdValueLabel)
        Me.navCalculation.Controls.Add(Me.StdValueTextBox)
        Me.navCalculation.Controls.Add(Me.ExpValueLabel)
        Me.navCalculation.Controls.Add(Me.ExpValueKryptonTextBox)
        Me.navCalculation.Controls.Add(Me.BudgetValueLabel)
        Me.navCalculation.Controls.Add(Me.BudgetValueTextBox)
        Me.navCalculation.Controls.Add(Me.MatchValue4Label)
        Me.navCalculation.Controls.Add(Me.MatchValue4TextBox)
        Me.navCalculation.Controls.Add(Me.MatchValue3Label)
        Me.navCalculation.Controls.Add(Me.MatchValue3TextBox)
        Me.navCalculation.Controls.Add(Me.MatchValue2Label)
        Me.navCalculation.Controls.Add(Me.MatchValue2TextBox)
        Me.navCalculation.Controls.Add(Me.MatchValue1Label)
        Me.navCalculation.Controls.Add(Me.MatchValue1TextBox)
        Me.navCalculation.Controls.Add(Me.SplitValueLabel)
        Me.navCalculation.Controls.Add(Me.SplitValueTextBox)
        Me.navCalculation.Controls.Add(Me.LineValueLabel)
        Me.navCalculation.Controls.Add(Me.LineValueTextBox)
        Me.navCalculation.Controls.Add(Me.Cal17ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal16ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal15ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal14ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal13ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal12ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal11ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal10ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal09ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal08ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal07ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal06ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal05ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal04ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal03ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal02ModeTextBox)
        Me.navCalculation.Controls.Add(Me.Cal01ModeTextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink30)
        Me.navCalculation.Controls.Add(Me.QueryLink29)
        Me.navCalculation.Controls.Add(Me.QueryLink28)
        Me.navCalculation.Controls.Add(Me.QueryLink27)
        Me.navCalculation.Controls.Add(Me.KryptonLabel28)
        Me.navCalculation.Controls.Add(Me.QueryLink26)
        Me.navCalculation.Controls.Add(Me.KryptonLabel27)
        Me.navCalculation.Controls.Add(Me.QueryLink25)
        Me.navCalculation.Controls.Add(Me.KryptonLabel26)
        Me.navCalculation.Controls.Add(Me.QueryLink24)
        Me.navCalculation.Controls.Add(Me.KryptonLabel25)
        Me.navCalculation.Controls.Add(Me.QueryLink23)
        Me.navCalculation.Controls.Add(Me.KryptonLabel24)
        Me.navCalculation.Controls.Add(Me.QueryLink22)
        Me.navCalculation.Controls.Add(Me.KryptonLabel23)
        Me.navCalculation.Controls.Add(Me.QueryLink21)
        Me.navCalculation.Controls.Add(Me.KryptonLabel22)
        Me.navCalculation.Controls.Add(Me.QueryLink20)
        Me.navCalculation.Controls.Add(Me.KryptonLabel21)
        Me.navCalculation.Controls.Add(Me.QueryLink17)
        Me.navCalculation.Controls.Add(Me.KryptonLabel20)
        Me.navCalculation.Controls.Add(Me.Cal01TextBox)
        Me.navCalculation.Controls.Add(Me.KryptonLabel19)
        Me.navCalculation.Controls.Add(Me.QueryLink16)
        Me.navCalculation.Controls.Add(Me.KryptonLabel18)
        Me.navCalculation.Controls.Add(Me.KryptonLabel17)
        Me.navCalculation.Controls.Add(Me.KryptonLabel16)
        Me.navCalculation.Controls.Add(Me.KryptonLabel15)
        Me.navCalculation.Controls.Add(Me.KryptonLabel14)
        Me.navCalculation.Controls.Add(Me.KryptonLabel13)
        Me.navCalculation.Controls.Add(Me.KryptonLabel12)
        Me.navCalculation.Controls.Add(Me.KryptonLabel11)
        Me.navCalculation.Controls.Add(Me.KryptonLabel10)
        Me.navCalculation.Controls.Add(Me.KryptonLabel9)
        Me.navCalculation.Controls.Add(Me.KryptonLabel8)
        Me.navCalculation.Controls.Add(Me.KryptonLabel7)
        Me.navCalculation.Controls.Add(Me.KryptonLabel6)
        Me.navCalculation.Controls.Add(Me.KryptonLabel5)
        Me.navCalculation.Controls.Add(Me.KryptonLabel4)
        Me.navCalculation.Controls.Add(Me.KryptonLabel3)
        Me.navCalculation.Controls.Add(Me.KryptonLabel2)
        Me.navCalculation.Controls.Add(Me.KryptonLabel1)
        Me.navCalculation.Controls.Add(Me.EntryLabel)
        Me.navCalculation.Controls.Add(Me.CalCodesLabel)
        Me.navCalculation.Controls.Add(Me.QueryLink15)
        Me.navCalculation.Controls.Add(Me.Cal02TextBox)
        Me.navCalculation.Controls.Add(Me.labBasePurchCost)
        Me.navCalculation.Controls.Add(Me.QueryLink8)
        Me.navCalculation.Controls.Add(Me.No01)
        Me.navCalculation.Controls.Add(Me.No02)
        Me.navCalculation.Controls.Add(Me.QueryLink9)
        Me.navCalculation.Controls.Add(Me.Cal03TextBox)
        Me.navCalculation.Controls.Add(Me.QueryLink10)
        Me.navCalculation.Controls.Add(Me.No03)
    End Sub

End Class
End Namespace
