Namespace PB
Partial Class IRUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'QueryLinkAcc5
        '
        Me.QueryLinkAcc5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc5.Name = "QueryLinkAcc5"
        Me.QueryLinkAcc5.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc5.TabIndex = 28
        Me.QueryLinkAcc5.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(437, 142)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel5.TabIndex = 13
        Me.KryptonLabel5.Text = "..."
        '
        'GliAccount3
        '
        Me.GliAccount3.AutoSize = True
        Me.GliAccount3.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount3.Location = New System.Drawing.Point(22, 145)
        Me.GliAccount3.Name = "GliAccount3"
        Me.GliAccount3.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount3.TabIndex = 26
        Me.GliAccount3.TabStop = True
        Me.GliAccount3.Text = "Account 3"
        '
        'GliAccount3TextBox
        '
        Me.GliAccount3TextBox.AllowDrag = False
        Me.GliAccount3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount3TextBox.Location = New System.Drawing.Point(290, 139)
        Me.GliAccount3TextBox.Name = "GliAccount3TextBox"
        Me.GliAccount3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount3TextBox.TabIndex = 4
        '
        'PurchAccTextBox
        '
        Me.PurchAccTextBox.AllowDrag = False
        Me.PurchAccTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "PurchAcc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchAccTextBox.Location = New System.Drawing.Point(290, 55)
        Me.PurchAccTextBox.Name = "PurchAccTextBox"
        Me.PurchAccTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PurchAccTextBox.TabIndex = 1
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(437, 170)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel6.TabIndex = 13
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(437, 255)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel9.TabIndex = 13
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(437, 227)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel8.TabIndex = 13
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(437, 86)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel3.TabIndex = 13
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(437, 199)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel7.TabIndex = 13
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(437, 58)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel2.TabIndex = 13
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(437, 114)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel4.TabIndex = 13
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(437, 30)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel1.TabIndex = 13
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLinkAcc9
        '
        Me.QueryLinkAcc9.AutoSize = True
        Me.QueryLinkAcc9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLinkAcc9.DescriptionTextBox = Nothing
        Me.QueryLinkAcc9.Filters = Nothing
        Me.QueryLinkAcc9.LinkLabel = Me.GliAccount7
        Me.QueryLinkAcc9.LinkSourceCode = "CA"
        Me.QueryLinkAcc9.LinkTextBox = Me.GliAccount7TextBox
        Me.QueryLinkAcc9.Location = New System.Drawing.Point(392, 251)
        Me.QueryLinkAcc9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc9.Name = "QueryLinkAcc9"
        Me.QueryLinkAcc9.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc9.TabIndex = 28
        Me.QueryLinkAcc9.TabStop = False
        '
        'GliAccount7
        '
        Me.GliAccount7.AutoSize = True
        Me.GliAccount7.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount7.Location = New System.Drawing.Point(22, 258)
        Me.GliAccount7.Name = "GliAccount7"
        Me.GliAccount7.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount7.TabIndex = 27
        Me.GliAccount7.TabStop = True
        Me.GliAccount7.Text = "Account 7"
        '
        'GliAccount7TextBox
        '
        Me.GliAccount7TextBox.AllowDrag = False
        Me.GliAccount7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount7TextBox.Location = New System.Drawing.Point(290, 252)
        Me.GliAccount7TextBox.Name = "GliAccount7TextBox"
        Me.GliAccount7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount7TextBox.TabIndex = 8
        '
        'GliAccount1TextBox
        '
        Me.GliAccount1TextBox.AllowDrag = False
        Me.GliAccount1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount1TextBox.Location = New System.Drawing.Point(290, 83)
        Me.GliAccount1TextBox.Name = "GliAccount1TextBox"
        Me.GliAccount1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount1TextBox.TabIndex = 2
        '
        'QueryLinkAcc4
        '
        Me.QueryLinkAcc4.AutoSize = True
        Me.QueryLinkAcc4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLinkAcc4.DescriptionTextBox = Nothing
        Me.QueryLinkAcc4.Filters = Nothing
        Me.QueryLinkAcc4.LinkLabel = Me.GliAccount2
        Me.QueryLinkAcc4.LinkSourceCode = "CA"
        Me.QueryLinkAcc4.LinkTextBox = Me.GliAccount2TextBox
        Me.QueryLinkAcc4.Location = New System.Drawing.Point(392, 112)
        Me.QueryLinkAcc4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc4.Name = "QueryLinkAcc4"
        Me.QueryLinkAcc4.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc4.TabIndex = 28
        Me.QueryLinkAcc4.TabStop = False
        '
        'GliAccount2
        '
        Me.GliAccount2.AutoSize = True
        Me.GliAccount2.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount2.Location = New System.Drawing.Point(22, 117)
        Me.GliAccount2.Name = "GliAccount2"
        Me.GliAccount2.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount2.TabIndex = 27
        Me.GliAccount2.TabStop = True
        Me.GliAccount2.Text = "Account 2"
        '
        'GliAccount2TextBox
        '
        Me.GliAccount2TextBox.AllowDrag = False
        Me.GliAccount2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount2TextBox.Location = New System.Drawing.Point(290, 111)
        Me.GliAccount2TextBox.Name = "GliAccount2TextBox"
        Me.GliAccount2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount2TextBox.TabIndex = 3
        '
        'QueryLinkAcc8
        '
        Me.QueryLinkAcc8.AutoSize = True
        Me.QueryLinkAcc8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLinkAcc8.DescriptionTextBox = Nothing
        Me.QueryLinkAcc8.Filters = Nothing
        Me.QueryLinkAcc8.LinkLabel = Me.GliAccount6
        Me.QueryLinkAcc8.LinkSourceCode = "CA"
        Me.QueryLinkAcc8.LinkTextBox = Me.GliAccount6TextBox
        Me.QueryLinkAcc8.Location = New System.Drawing.Point(392, 225)
        Me.QueryLinkAcc8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc8.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc8.Name = "QueryLinkAcc8"
        Me.QueryLinkAcc8.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc8.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc8.TabIndex = 28
        Me.QueryLinkAcc8.TabStop = False
        '
        'GliAccount6
        '
        Me.GliAccount6.AutoSize = True
        Me.GliAccount6.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount6.Location = New System.Drawing.Point(22, 230)
        Me.GliAccount6.Name = "GliAccount6"
        Me.GliAccount6.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount6.TabIndex = 25
        Me.GliAccount6.TabStop = True
        Me.GliAccount6.Text = "Account 6"
        '
        'GliAccount6TextBox
        '
        Me.GliAccount6TextBox.AllowDrag = False
        Me.GliAccount6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount6TextBox.Location = New System.Drawing.Point(290, 224)
        Me.GliAccount6TextBox.Name = "GliAccount6TextBox"
        Me.GliAccount6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount6TextBox.TabIndex = 7
        '
        'QueryLinkAcc3
        '
        Me.QueryLinkAcc3.AutoSize = True
        Me.QueryLinkAcc3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLinkAcc3.DescriptionTextBox = Nothing
        Me.QueryLinkAcc3.Filters = Nothing
        Me.QueryLinkAcc3.LinkLabel = Me.GliAccount1
        Me.QueryLinkAcc3.LinkSourceCode = "CA"
        Me.QueryLinkAcc3.LinkTextBox = Me.GliAccount1TextBox
        Me.QueryLinkAcc3.Location = New System.Drawing.Point(392, 86)
        Me.QueryLinkAcc3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc3.Name = "QueryLinkAcc3"
        Me.QueryLinkAcc3.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc3.TabIndex = 28
        Me.QueryLinkAcc3.TabStop = False
        '
        'GliAccount1
        '
        Me.GliAccount1.AutoSize = True
        Me.GliAccount1.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount1.Location = New System.Drawing.Point(22, 89)
        Me.GliAccount1.Name = "GliAccount1"
        Me.GliAccount1.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount1.TabIndex = 25
        Me.GliAccount1.TabStop = True
        Me.GliAccount1.Text = "Account 1"
        '
        'GliAccount4TextBox
        '
        Me.GliAccount4TextBox.AllowDrag = False
        Me.GliAccount4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount4TextBox.Location = New System.Drawing.Point(290, 168)
        Me.GliAccount4TextBox.Name = "GliAccount4TextBox"
        Me.GliAccount4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount4TextBox.TabIndex = 5
        '
        'QueryLinkAcc7
        '
        Me.QueryLinkAcc7.AutoSize = True
        Me.QueryLinkAcc7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLinkAcc7.DescriptionTextBox = Nothing
        Me.QueryLinkAcc7.Filters = Nothing
        Me.QueryLinkAcc7.LinkLabel = Me.GliAccount5
        Me.QueryLinkAcc7.LinkSourceCode = "CA"
        Me.QueryLinkAcc7.LinkTextBox = Me.GliAccount5TextBox
        Me.QueryLinkAcc7.Location = New System.Drawing.Point(392, 197)
        Me.QueryLinkAcc7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc7.Name = "QueryLinkAcc7"
        Me.QueryLinkAcc7.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc7.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc7.TabIndex = 28
        Me.QueryLinkAcc7.TabStop = False
        '
        'GliAccount5
        '
        Me.GliAccount5.AutoSize = True
        Me.GliAccount5.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount5.Location = New System.Drawing.Point(22, 202)
        Me.GliAccount5.Name = "GliAccount5"
        Me.GliAccount5.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount5.TabIndex = 23
        Me.GliAccount5.TabStop = True
        Me.GliAccount5.Text = "Account 5"
        '
        'GliAccount5TextBox
        '
        Me.GliAccount5TextBox.AllowDrag = False
        Me.GliAccount5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount5TextBox.Location = New System.Drawing.Point(290, 196)
        Me.GliAccount5TextBox.Name = "GliAccount5TextBox"
        Me.GliAccount5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount5TextBox.TabIndex = 6
        '
        'QueryLinkAcc2
        '
        Me.QueryLinkAcc2.AutoSize = True
        Me.QueryLinkAcc2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLinkAcc2.DescriptionTextBox = Nothing
        Me.QueryLinkAcc2.Filters = Nothing
        Me.QueryLinkAcc2.LinkLabel = Me.PurchAcc
        Me.QueryLinkAcc2.LinkSourceCode = "CA"
        Me.QueryLinkAcc2.LinkTextBox = Me.PurchAccTextBox
        Me.QueryLinkAcc2.Location = New System.Drawing.Point(392, 58)
        Me.QueryLinkAcc2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc2.Name = "QueryLinkAcc2"
        Me.QueryLinkAcc2.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc2.TabIndex = 28
        Me.QueryLinkAcc2.TabStop = False
        '
        'PurchAcc
        '
        Me.PurchAcc.AutoSize = True
        Me.PurchAcc.LinkColor = System.Drawing.Color.Blue
        Me.PurchAcc.Location = New System.Drawing.Point(22, 61)
        Me.PurchAcc.Name = "PurchAcc"
        Me.PurchAcc.Size = New System.Drawing.Size(140, 23)
        Me.PurchAcc.TabIndex = 23
        Me.PurchAcc.TabStop = True
        Me.PurchAcc.Text = "Purchase Account"
        '
        'QueryLinkAcc6
        '
        Me.QueryLinkAcc6.AutoSize = True
        Me.QueryLinkAcc6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLinkAcc6.DescriptionTextBox = Nothing
        Me.QueryLinkAcc6.Filters = Nothing
        Me.QueryLinkAcc6.LinkLabel = Me.GliAccount4
        Me.QueryLinkAcc6.LinkSourceCode = "CA"
        Me.QueryLinkAcc6.LinkTextBox = Me.GliAccount4TextBox
        Me.QueryLinkAcc6.Location = New System.Drawing.Point(392, 167)
        Me.QueryLinkAcc6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc6.Name = "QueryLinkAcc6"
        Me.QueryLinkAcc6.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc6.TabIndex = 28
        Me.QueryLinkAcc6.TabStop = False
        '
        'GliAccount4
        '
        Me.GliAccount4.AutoSize = True
        Me.GliAccount4.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount4.Location = New System.Drawing.Point(22, 171)
        Me.GliAccount4.Name = "GliAccount4"
        Me.GliAccount4.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount4.TabIndex = 24
        Me.GliAccount4.TabStop = True
        Me.GliAccount4.Text = "Account 4"
        '
        'QueryLinkAcc1
        '
        Me.QueryLinkAcc1.AutoSize = True
        Me.QueryLinkAcc1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowOnly
        Me.QueryLinkAcc1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAcc1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLinkAcc1.DescriptionTextBox = Nothing
        Me.QueryLinkAcc1.Filters = Nothing
        Me.QueryLinkAcc1.LinkLabel = Me.SalesAcc
        Me.QueryLinkAcc1.LinkSourceCode = "CA"
        Me.QueryLinkAcc1.LinkTextBox = Me.SalesAccTextBox
        Me.QueryLinkAcc1.Location = New System.Drawing.Point(392, 27)
        Me.QueryLinkAcc1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc1.Name = "QueryLinkAcc1"
        Me.QueryLinkAcc1.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc1.TabIndex = 28
        Me.QueryLinkAcc1.TabStop = False
        '
        'navAST
        '
        Me.navAST.AutoScroll = True
        Me.navAST.Controls.Add(Me.TreeView1)
        Me.navAST.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAST.Location = New System.Drawing.Point(0, 0)
        Me.navAST.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAST.Name = "navAST"
        Me.navAST.Size = New System.Drawing.Size(922, 372)
        Me.navAST.TabIndex = 4
        Me.navAST.Text = "AST"
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.TreeView1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.TreeView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(922, 389)
        Me.TreeView1.TabIndex = 0
        '
        'IRUI
        '
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Size = New System.Drawing.Size(932, 648)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.KPanel1.ResumeLayout(False)
        CType(Me.IRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        CType(Me.IRNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IRNavigator.ResumeLayout(False)
        Me.navGENERAL.ResumeLayout(False)
        Me.navVALUE.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.navGLIACCOUNTS.ResumeLayout(False)
        Me.navAST.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
