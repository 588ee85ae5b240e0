Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOUI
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
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ParentLocationCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GlAccLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PurchAccLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReceiptAccLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LOBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LocationCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuppressStockTakingTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.LocationCode = New Gizmox.WebGUI.Forms.Label()
        Me.Description = New Gizmox.WebGUI.Forms.Label()
        Me.SuppressStockTaking = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ParentLocationCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlAccKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchAccKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceiptAccKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.SalesUnitKryptonLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LOBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.SalesUnitKryptonLabel)
        Me.WP.Controls.Add(Me.ReceiptAccLabel)
        Me.WP.Controls.Add(Me.ReceiptAccKryptonTextBox)
        Me.WP.Controls.Add(Me.PurchAccLabel)
        Me.WP.Controls.Add(Me.PurchAccKryptonTextBox)
        Me.WP.Controls.Add(Me.GlAccLabel)
        Me.WP.Controls.Add(Me.GlAccKryptonTextBox)
        Me.WP.Controls.Add(Me.ParentLocationCodeLabel)
        Me.WP.Controls.Add(Me.ParentLocationCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.UpdatedLabel)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.SuppressStockTaking)
        Me.WP.Controls.Add(Me.Description)
        Me.WP.Controls.Add(Me.LocationCode)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.SuppressStockTakingTextBox)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        Me.WP.Size = New System.Drawing.Size(915, 458)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(917, 535)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(26, 83)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 8
        Me.SuspendLabel.Text = "Suspend:"
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.AutoSize = True
        Me.UpdatedLabel.Location = New System.Drawing.Point(618, 15)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(56, 19)
        Me.UpdatedLabel.TabIndex = 9
        Me.UpdatedLabel.Text = "Updated:"
        '
        'ParentLocationCodeLabel
        '
        Me.ParentLocationCodeLabel.AutoSize = True
        Me.ParentLocationCodeLabel.Location = New System.Drawing.Point(26, 172)
        Me.ParentLocationCodeLabel.Name = "ParentLocationCodeLabel"
        Me.ParentLocationCodeLabel.Size = New System.Drawing.Size(120, 19)
        Me.ParentLocationCodeLabel.TabIndex = 10
        Me.ParentLocationCodeLabel.Text = "Parent Location Code:"
        '
        'GlAccLabel
        '
        Me.GlAccLabel.AutoSize = True
        Me.GlAccLabel.Location = New System.Drawing.Point(26, 228)
        Me.GlAccLabel.Name = "GlAccLabel"
        Me.GlAccLabel.Size = New System.Drawing.Size(44, 19)
        Me.GlAccLabel.TabIndex = 12
        Me.GlAccLabel.Text = "Gl Acc:"
        '
        'PurchAccLabel
        '
        Me.PurchAccLabel.AutoSize = True
        Me.PurchAccLabel.Location = New System.Drawing.Point(26, 256)
        Me.PurchAccLabel.Name = "PurchAccLabel"
        Me.PurchAccLabel.Size = New System.Drawing.Size(62, 19)
        Me.PurchAccLabel.TabIndex = 14
        Me.PurchAccLabel.Text = "Purch Acc:"
        '
        'ReceiptAccLabel
        '
        Me.ReceiptAccLabel.AutoSize = True
        Me.ReceiptAccLabel.Location = New System.Drawing.Point(26, 284)
        Me.ReceiptAccLabel.Name = "ReceiptAccLabel"
        Me.ReceiptAccLabel.Size = New System.Drawing.Size(71, 19)
        Me.ReceiptAccLabel.TabIndex = 16
        Me.ReceiptAccLabel.Text = "Receipt Acc:"
        '
        'LOBindingSource
        '
        Me.LOBindingSource.DataSource = GetType(velvatix.BO.PB.LO)
        '
        'LocationCodeTextBox
        '
        Me.LocationCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "LocationCode", True))
        Me.LocationCodeTextBox.Location = New System.Drawing.Point(32, 8)
        Me.LocationCodeTextBox.MaxLength = 5
        Me.LocationCodeTextBox.Name = "LocationCodeTextBox"
        Me.LocationCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LocationCodeTextBox.TabIndex = 0
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "Descriptn", True))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(324, 52)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(538, 22)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'SuppressStockTakingTextBox
        '
        Me.SuppressStockTakingTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuppressStockTakingTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "Suppressstocktaking", True))
        Me.SuppressStockTakingTextBox.Location = New System.Drawing.Point(324, 115)
        Me.SuppressStockTakingTextBox.MaxLength = 1
        Me.SuppressStockTakingTextBox.Name = "SuppressStockTakingTextBox"
        Me.SuppressStockTakingTextBox.Size = New System.Drawing.Size(43, 22)
        Me.SuppressStockTakingTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.LocationCodeTextBox)
        Me.key.Location = New System.Drawing.Point(292, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(179, 39)
        Me.key.TabIndex = 0
        '
        'LocationCode
        '
        Me.LocationCode.AutoSize = True
        Me.LocationCode.Location = New System.Drawing.Point(26, 18)
        Me.LocationCode.Name = "LocationCode"
        Me.LocationCode.Size = New System.Drawing.Size(82, 19)
        Me.LocationCode.TabIndex = 7
        Me.LocationCode.Text = "Location Code"
        '
        'Description
        '
        Me.Description.AutoSize = True
        Me.Description.Location = New System.Drawing.Point(26, 48)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(67, 19)
        Me.Description.TabIndex = 8
        Me.Description.Text = "Description"
        '
        'SuppressStockTaking
        '
        Me.SuppressStockTaking.AutoSize = True
        Me.SuppressStockTaking.Location = New System.Drawing.Point(26, 118)
        Me.SuppressStockTaking.Name = "SuppressStockTaking"
        Me.SuppressStockTaking.Size = New System.Drawing.Size(172, 19)
        Me.SuppressStockTaking.TabIndex = 8
        Me.SuppressStockTaking.Text = "Suppress Stock Taking"
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "Suspend", True))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(324, 80)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(43, 22)
        Me.SuspendKryptonTextBox.TabIndex = 2
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "Updated", True))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(14, 6)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedKryptonTextBox.TabIndex = 10
        '
        'ParentLocationCodeKryptonTextBox
        '
        Me.ParentLocationCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "ParentLocationCode", True))
        Me.ParentLocationCodeKryptonTextBox.Location = New System.Drawing.Point(324, 169)
        Me.ParentLocationCodeKryptonTextBox.MaxLength = 5
        Me.ParentLocationCodeKryptonTextBox.Name = "ParentLocationCodeKryptonTextBox"
        Me.ParentLocationCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ParentLocationCodeKryptonTextBox.TabIndex = 4
        '
        'GlAccKryptonTextBox
        '
        Me.GlAccKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "GlAcc", True))
        Me.GlAccKryptonTextBox.Location = New System.Drawing.Point(324, 228)
        Me.GlAccKryptonTextBox.MaxLength = 15
        Me.GlAccKryptonTextBox.Name = "GlAccKryptonTextBox"
        Me.GlAccKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.GlAccKryptonTextBox.TabIndex = 5
        '
        'PurchAccKryptonTextBox
        '
        Me.PurchAccKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "PurchAcc", True))
        Me.PurchAccKryptonTextBox.Location = New System.Drawing.Point(324, 256)
        Me.PurchAccKryptonTextBox.MaxLength = 15
        Me.PurchAccKryptonTextBox.Name = "PurchAccKryptonTextBox"
        Me.PurchAccKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.PurchAccKryptonTextBox.TabIndex = 6
        '
        'ReceiptAccKryptonTextBox
        '
        Me.ReceiptAccKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOBindingSource, "ReceiptAcc", True))
        Me.ReceiptAccKryptonTextBox.Location = New System.Drawing.Point(324, 284)
        Me.ReceiptAccKryptonTextBox.MaxLength = 15
        Me.ReceiptAccKryptonTextBox.Name = "ReceiptAccKryptonTextBox"
        Me.ReceiptAccKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.ReceiptAccKryptonTextBox.TabIndex = 7
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.SalesUnitKryptonLabel
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CA"
        Me.QueryLink2.LinkTextBox = Me.GlAccKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(465, 228)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 24)
        Me.QueryLink2.TabIndex = 19
        Me.QueryLink2.TabStop = False
        '
        'SalesUnitKryptonLabel
        '
        Me.SalesUnitKryptonLabel.Location = New System.Drawing.Point(493, 231)
        Me.SalesUnitKryptonLabel.Name = "SalesUnitKryptonLabel"
        Me.SalesUnitKryptonLabel.Size = New System.Drawing.Size(18, 19)
        Me.SalesUnitKryptonLabel.TabIndex = 18
        Me.SalesUnitKryptonLabel.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(493, 257)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 18
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.PurchAccKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(465, 254)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 24)
        Me.QueryLink1.TabIndex = 19
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(493, 285)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 18
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "CA"
        Me.QueryLink3.LinkTextBox = Me.ReceiptAccKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(465, 282)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 24)
        Me.QueryLink3.TabIndex = 19
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(459, 170)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 18
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "LO"
        Me.QueryLink4.LinkTextBox = Me.ParentLocationCodeKryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(431, 167)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 24)
        Me.QueryLink4.TabIndex = 19
        Me.QueryLink4.TabStop = False
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(748, 9)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(145, 36)
        Me.readonly1.TabIndex = 20
        '
        'LOUI
        '
        Me.Size = New System.Drawing.Size(917, 535)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LOBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LocationCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LOBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SuppressStockTaking As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Description As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LocationCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents SuppressStockTakingTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReceiptAccKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchAccKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GlAccKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ParentLocationCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents SalesUnitKryptonLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ReceiptAccLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PurchAccLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlAccLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ParentLocationCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
