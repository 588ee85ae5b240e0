Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LTNUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CtrNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransAmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Nclt9Label = New Gizmox.WebGUI.Forms.Label()
        Me.labTreference = New Gizmox.WebGUI.Forms.Label()
        Me.InterestPrdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InterestDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PayDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InterestLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EntryByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.LTNBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Nclt9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.labA0 = New Gizmox.WebGUI.Forms.Label()
        Me.T0Link = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.TdateLink = New velvatix.UI.CalendarLink()
        Me.InterestPrdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InterestDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PayDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InterestKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.ValuePanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.valuePanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.DatePanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.CtrLink = New velvatix.UI.QueryLink()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.EntryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EntryByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LTNBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.ValuePanel1.SuspendLayout()
        Me.valuePanel2.SuspendLayout()
        Me.DatePanel1.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.DatePanel1)
        Me.WP.Controls.Add(Me.CtrLink)
        Me.WP.Controls.Add(Me.valuePanel2)
        Me.WP.Controls.Add(Me.ValuePanel1)
        Me.WP.Controls.Add(Me.TdateLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.labA0)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.T0Link)
        Me.WP.Controls.Add(Me.TreferenceKryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt9Label)
        Me.WP.Controls.Add(Me.Nclt9KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt8Label)
        Me.WP.Controls.Add(Me.Nclt8KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt7Label)
        Me.WP.Controls.Add(Me.Nclt7KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt6Label)
        Me.WP.Controls.Add(Me.Nclt6KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt5Label)
        Me.WP.Controls.Add(Me.Nclt5KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt4Label)
        Me.WP.Controls.Add(Me.Nclt4KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt3Label)
        Me.WP.Controls.Add(Me.Nclt3KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt2Label)
        Me.WP.Controls.Add(Me.Nclt2KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt1Label)
        Me.WP.Controls.Add(Me.Nclt1KryptonTextBox)
        Me.WP.Controls.Add(Me.Nclt0Label)
        Me.WP.Controls.Add(Me.Nclt0KryptonTextBox)
        Me.WP.Controls.Add(Me.TransTypeLabel)
        Me.WP.Controls.Add(Me.labTreference)
        Me.WP.Controls.Add(Me.TransDateLabel)
        Me.WP.Controls.Add(Me.TransDateKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CtrNoLabel)
        Me.WP.Controls.Add(Me.CtrNoKryptonTextBox)
        Me.WP.Controls.Add(Me.LineIdLabel)
        Me.WP.Size = New System.Drawing.Size(875, 542)
        Me.Part.Size = New System.Drawing.Size(877, 628)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        Me.LineIdLabel.AutoSize = True
        Me.LineIdLabel.Location = New System.Drawing.Point(574, 17)
        Me.LineIdLabel.Name = "LineIdLabel"
        Me.LineIdLabel.Size = New System.Drawing.Size(46, 19)
        Me.LineIdLabel.TabIndex = 0
        Me.LineIdLabel.Text = "Line Id:"
        Me.CtrNoLabel.AutoSize = True
        Me.CtrNoLabel.Location = New System.Drawing.Point(32, 20)
        Me.CtrNoLabel.Name = "CtrNoLabel"
        Me.CtrNoLabel.Size = New System.Drawing.Size(46, 19)
        Me.CtrNoLabel.TabIndex = 2
        Me.CtrNoLabel.Text = "Ctr No:"
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(32, 358)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        Me.TransDateLabel.AutoSize = True
        Me.TransDateLabel.Location = New System.Drawing.Point(32, 62)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(66, 19)
        Me.TransDateLabel.TabIndex = 6
        Me.TransDateLabel.Text = "Trans Date:"
        Me.TransAmountLabel.AutoSize = True
        Me.TransAmountLabel.Location = New System.Drawing.Point(21, 32)
        Me.TransAmountLabel.Name = "TransAmountLabel"
        Me.TransAmountLabel.Size = New System.Drawing.Size(83, 19)
        Me.TransAmountLabel.TabIndex = 8
        Me.TransAmountLabel.Text = "Trans Amount:"
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(21, 4)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 10
        Me.ConvCodeLabel.Text = "Conv Code:"
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(21, 60)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConvRateLabel.TabIndex = 12
        Me.ConvRateLabel.Text = "Conv Rate:"
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(21, 88)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 14
        Me.AmountLabel.Text = "Amount:"
        Me.TransTypeLabel.AutoSize = True
        Me.TransTypeLabel.Location = New System.Drawing.Point(345, 62)
        Me.TransTypeLabel.Name = "TransTypeLabel"
        Me.TransTypeLabel.Size = New System.Drawing.Size(67, 19)
        Me.TransTypeLabel.TabIndex = 16
        Me.TransTypeLabel.Text = "Trans Type:"
        Me.Nclt0Label.AutoSize = True
        Me.Nclt0Label.Location = New System.Drawing.Point(32, 402)
        Me.Nclt0Label.Name = "Nclt0Label"
        Me.Nclt0Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt0Label.TabIndex = 18
        Me.Nclt0Label.Text = "Nclt0:"
        Me.Nclt1Label.AutoSize = True
        Me.Nclt1Label.Location = New System.Drawing.Point(32, 430)
        Me.Nclt1Label.Name = "Nclt1Label"
        Me.Nclt1Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt1Label.TabIndex = 20
        Me.Nclt1Label.Text = "Nclt1:"
        Me.Nclt2Label.AutoSize = True
        Me.Nclt2Label.Location = New System.Drawing.Point(32, 458)
        Me.Nclt2Label.Name = "Nclt2Label"
        Me.Nclt2Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt2Label.TabIndex = 22
        Me.Nclt2Label.Text = "Nclt2:"
        Me.Nclt3Label.AutoSize = True
        Me.Nclt3Label.Location = New System.Drawing.Point(32, 486)
        Me.Nclt3Label.Name = "Nclt3Label"
        Me.Nclt3Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt3Label.TabIndex = 24
        Me.Nclt3Label.Text = "Nclt3:"
        Me.Nclt4Label.AutoSize = True
        Me.Nclt4Label.Location = New System.Drawing.Point(32, 514)
        Me.Nclt4Label.Name = "Nclt4Label"
        Me.Nclt4Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt4Label.TabIndex = 26
        Me.Nclt4Label.Text = "Nclt4:"
        Me.Nclt5Label.AutoSize = True
        Me.Nclt5Label.Location = New System.Drawing.Point(499, 402)
        Me.Nclt5Label.Name = "Nclt5Label"
        Me.Nclt5Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt5Label.TabIndex = 28
        Me.Nclt5Label.Text = "Nclt5:"
        Me.Nclt6Label.AutoSize = True
        Me.Nclt6Label.Location = New System.Drawing.Point(499, 430)
        Me.Nclt6Label.Name = "Nclt6Label"
        Me.Nclt6Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt6Label.TabIndex = 30
        Me.Nclt6Label.Text = "Nclt6:"
        Me.Nclt7Label.AutoSize = True
        Me.Nclt7Label.Location = New System.Drawing.Point(499, 458)
        Me.Nclt7Label.Name = "Nclt7Label"
        Me.Nclt7Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt7Label.TabIndex = 32
        Me.Nclt7Label.Text = "Nclt7:"
        Me.Nclt8Label.AutoSize = True
        Me.Nclt8Label.Location = New System.Drawing.Point(499, 486)
        Me.Nclt8Label.Name = "Nclt8Label"
        Me.Nclt8Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt8Label.TabIndex = 34
        Me.Nclt8Label.Text = "Nclt8:"
        Me.Nclt9Label.AutoSize = True
        Me.Nclt9Label.Location = New System.Drawing.Point(499, 514)
        Me.Nclt9Label.Name = "Nclt9Label"
        Me.Nclt9Label.Size = New System.Drawing.Size(39, 19)
        Me.Nclt9Label.TabIndex = 36
        Me.Nclt9Label.Text = "Nclt9:"
        Me.labTreference.AutoSize = True
        Me.labTreference.Location = New System.Drawing.Point(32, 333)
        Me.labTreference.Name = "lbTreference"
        Me.labTreference.Size = New System.Drawing.Size(53, 19)
        Me.labTreference.TabIndex = 8
        Me.labTreference.Text = "TransRef"
        Me.InterestPrdLabel.AutoSize = True
        Me.InterestPrdLabel.Location = New System.Drawing.Point(21, 9)
        Me.InterestPrdLabel.Name = "InterestPrdLabel"
        Me.InterestPrdLabel.Size = New System.Drawing.Size(70, 19)
        Me.InterestPrdLabel.TabIndex = 82
        Me.InterestPrdLabel.Text = "Interest Prd:"
        Me.InterestDateLabel.AutoSize = True
        Me.InterestDateLabel.Location = New System.Drawing.Point(21, 37)
        Me.InterestDateLabel.Name = "InterestDateLabel"
        Me.InterestDateLabel.Size = New System.Drawing.Size(77, 19)
        Me.InterestDateLabel.TabIndex = 83
        Me.InterestDateLabel.Text = "Interest Date:"
        Me.PayDateLabel.AutoSize = True
        Me.PayDateLabel.Location = New System.Drawing.Point(488, 37)
        Me.PayDateLabel.Name = "PayDateLabel"
        Me.PayDateLabel.Size = New System.Drawing.Size(57, 19)
        Me.PayDateLabel.TabIndex = 84
        Me.PayDateLabel.Text = "Pay Date:"
        Me.InterestLabel.AutoSize = True
        Me.InterestLabel.Location = New System.Drawing.Point(488, 9)
        Me.InterestLabel.Name = "InterestLabel"
        Me.InterestLabel.Size = New System.Drawing.Size(50, 19)
        Me.InterestLabel.TabIndex = 85
        Me.InterestLabel.Text = "Interest:"
        Me.EntryByLabel.AutoSize = True
        Me.EntryByLabel.Location = New System.Drawing.Point(126, 8)
        Me.EntryByLabel.Name = "EntryByLabel"
        Me.EntryByLabel.Size = New System.Drawing.Size(53, 19)
        Me.EntryByLabel.TabIndex = 3
        Me.EntryByLabel.Text = "Entry By:"
        Me.ExtDate1Label.AutoSize = True
        Me.ExtDate1Label.Location = New System.Drawing.Point(21, 63)
        Me.ExtDate1Label.Name = "ExtDate1Label"
        Me.ExtDate1Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate1Label.TabIndex = 85
        Me.ExtDate1Label.Text = "Ext Date1:"
        Me.ExtDate2Label.AutoSize = True
        Me.ExtDate2Label.Location = New System.Drawing.Point(488, 65)
        Me.ExtDate2Label.Name = "ExtDate2Label"
        Me.ExtDate2Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate2Label.TabIndex = 86
        Me.ExtDate2Label.Text = "Ext Date2:"
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(26, 5)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 86
        Me.Value1Label.Text = "Value1:"
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(26, 33)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 87
        Me.Value2Label.Text = "Value2:"
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(26, 64)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 88
        Me.Value3Label.Text = "Value3:"
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(26, 92)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 89
        Me.Value4Label.Text = "Value4:"
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(26, 120)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 90
        Me.Value5Label.Text = "Value5:"
        Me.LTNBindingSource.DataSource = GetType(velvatix.BO.LA.LTN)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.LTNBindingSource, True)
        Me.LineIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "LineId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.LineIdKryptonTextBox.Location = New System.Drawing.Point(19, 10)
        Me.LineIdKryptonTextBox.Name = "LineIdKryptonTextBox"
        Me.LineIdKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.LineIdKryptonTextBox.TabIndex = 0
        Me.CtrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "CtrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CtrNoKryptonTextBox.Location = New System.Drawing.Point(188, 17)
        Me.CtrNoKryptonTextBox.MaxLength = 15
        Me.CtrNoKryptonTextBox.Name = "CtrNoKryptonTextBox"
        Me.CtrNoKryptonTextBox.Size = New System.Drawing.Size(155, 26)
        Me.CtrNoKryptonTextBox.TabIndex = 0
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(188, 358)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(639, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 8
        Me.TransDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(188, 62)
        Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
        Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.TransDateKryptonTextBox.TabIndex = 1
        Me.TransDateKryptonTextBox.Tag = ""
        Me.TransAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "TransAmount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransAmountKryptonTextBox.Location = New System.Drawing.Point(177, 32)
        Me.TransAmountKryptonTextBox.Name = "TransAmountKryptonTextBox"
        Me.TransAmountKryptonTextBox.Size = New System.Drawing.Size(156, 22)
        Me.TransAmountKryptonTextBox.TabIndex = 1
        Me.TransAmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(177, 4)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 0
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(177, 60)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(156, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 2
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(177, 88)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(156, 22)
        Me.AmountKryptonTextBox.TabIndex = 3
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.TransTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "TransType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransTypeKryptonTextBox.Location = New System.Drawing.Point(14, 8)
        Me.TransTypeKryptonTextBox.Name = "TransTypeKryptonTextBox"
        Me.TransTypeKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.TransTypeKryptonTextBox.TabIndex = 3
        Me.Nclt0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt0KryptonTextBox.Location = New System.Drawing.Point(188, 402)
        Me.Nclt0KryptonTextBox.Name = "Nclt0KryptonTextBox"
        Me.Nclt0KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt0KryptonTextBox.TabIndex = 9
        Me.Nclt1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt1KryptonTextBox.Location = New System.Drawing.Point(188, 430)
        Me.Nclt1KryptonTextBox.Name = "Nclt1KryptonTextBox"
        Me.Nclt1KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt1KryptonTextBox.TabIndex = 10
        Me.Nclt2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt2KryptonTextBox.Location = New System.Drawing.Point(188, 458)
        Me.Nclt2KryptonTextBox.Name = "Nclt2KryptonTextBox"
        Me.Nclt2KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt2KryptonTextBox.TabIndex = 11
        Me.Nclt3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt3KryptonTextBox.Location = New System.Drawing.Point(188, 486)
        Me.Nclt3KryptonTextBox.Name = "Nclt3KryptonTextBox"
        Me.Nclt3KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt3KryptonTextBox.TabIndex = 12
        Me.Nclt4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt4KryptonTextBox.Location = New System.Drawing.Point(188, 514)
        Me.Nclt4KryptonTextBox.Name = "Nclt4KryptonTextBox"
        Me.Nclt4KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt4KryptonTextBox.TabIndex = 13
        Me.Nclt5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt5KryptonTextBox.Location = New System.Drawing.Point(676, 402)
        Me.Nclt5KryptonTextBox.Name = "Nclt5KryptonTextBox"
        Me.Nclt5KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt5KryptonTextBox.TabIndex = 14
        Me.Nclt6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt6KryptonTextBox.Location = New System.Drawing.Point(676, 430)
        Me.Nclt6KryptonTextBox.Name = "Nclt6KryptonTextBox"
        Me.Nclt6KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt6KryptonTextBox.TabIndex = 15
        Me.Nclt7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt7KryptonTextBox.Location = New System.Drawing.Point(676, 458)
        Me.Nclt7KryptonTextBox.Name = "Nclt7KryptonTextBox"
        Me.Nclt7KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt7KryptonTextBox.TabIndex = 16
        Me.Nclt8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt8KryptonTextBox.Location = New System.Drawing.Point(676, 486)
        Me.Nclt8KryptonTextBox.Name = "Nclt8KryptonTextBox"
        Me.Nclt8KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt8KryptonTextBox.TabIndex = 17
        Me.Nclt9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Nclt9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Nclt9KryptonTextBox.Location = New System.Drawing.Point(676, 514)
        Me.Nclt9KryptonTextBox.Name = "Nclt9KryptonTextBox"
        Me.Nclt9KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Nclt9KryptonTextBox.TabIndex = 18
        Me.TreferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceKryptonTextBox.Location = New System.Drawing.Point(188, 330)
        Me.TreferenceKryptonTextBox.Name = "TreferenceKryptonTextBox"
        Me.TreferenceKryptonTextBox.Size = New System.Drawing.Size(156, 22)
        Me.TreferenceKryptonTextBox.TabIndex = 7
        Me.labA0.Location = New System.Drawing.Point(345, 398)
        Me.labA0.Name = "lbA0"
        Me.labA0.Size = New System.Drawing.Size(149, 25)
        Me.labA0.TabIndex = 81
        Me.labA0.Text = "..."
        Me.T0Link.AutoSize = True
        Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.labA0
        Me.T0Link.LinkLabel = Me.Nclt0Label
        Me.T0Link.LinkSourceCode = ""
        Me.T0Link.LinkTextBox = Me.Nclt0KryptonTextBox
        Me.T0Link.Location = New System.Drawing.Point(319, 398)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select - Analysis Code"
        Me.T0Link.Size = New System.Drawing.Size(29, 26)
        Me.T0Link.TabIndex = 80
        Me.T0Link.TabStop = False
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.Nclt1Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.Nclt1KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(319, 430)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select - Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink1.TabIndex = 80
        Me.QueryLink1.TabStop = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(345, 430)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel1.TabIndex = 81
        Me.KryptonLabel1.Text = "..."
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.Nclt2Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.Nclt2KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(319, 458)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select - Analysis Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 80
        Me.QueryLink2.TabStop = False
        Me.KryptonLabel2.Location = New System.Drawing.Point(345, 458)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel2.TabIndex = 81
        Me.KryptonLabel2.Text = "..."
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Me.Nclt3Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.Nclt3KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(319, 479)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select - Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 80
        Me.QueryLink3.TabStop = False
        Me.KryptonLabel3.Location = New System.Drawing.Point(345, 479)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel3.TabIndex = 81
        Me.KryptonLabel3.Text = "..."
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Me.Nclt4Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.Nclt4KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(319, 510)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select - Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 80
        Me.QueryLink4.TabStop = False
        Me.KryptonLabel4.Location = New System.Drawing.Point(345, 510)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(149, 25)
        Me.KryptonLabel4.TabIndex = 81
        Me.KryptonLabel4.Text = "..."
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Me.Nclt5Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.Nclt5KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(811, 398)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select - Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 80
        Me.QueryLink5.TabStop = False
        Me.KryptonLabel5.Location = New System.Drawing.Point(837, 403)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 81
        Me.KryptonLabel5.Text = "..."
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.Nclt6Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.Nclt6KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(811, 426)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select - Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 80
        Me.QueryLink6.TabStop = False
        Me.KryptonLabel6.Location = New System.Drawing.Point(837, 431)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 81
        Me.KryptonLabel6.Text = "..."
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink7.LinkLabel = Me.Nclt7Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.Nclt7KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(811, 457)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select - Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 80
        Me.QueryLink7.TabStop = False
        Me.KryptonLabel7.Location = New System.Drawing.Point(837, 462)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 81
        Me.KryptonLabel7.Text = "..."
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink8.LinkLabel = Me.Nclt8Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.Nclt8KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(811, 482)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select - Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 80
        Me.QueryLink8.TabStop = False
        Me.KryptonLabel8.Location = New System.Drawing.Point(837, 487)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 81
        Me.KryptonLabel8.Text = "..."
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink9.LinkLabel = Me.Nclt9Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.Nclt9KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(811, 510)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select - Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink9.TabIndex = 80
        Me.QueryLink9.TabStop = False
        Me.KryptonLabel9.Location = New System.Drawing.Point(837, 515)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 81
        Me.KryptonLabel9.Text = "..."
        Me.key.Controls.Add(Me.LineIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(657, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(155, 42)
        Me.key.TabIndex = 2
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "CN"
        Me.QueryLink10.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(290, 1)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select - Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink10.TabIndex = 80
        Me.QueryLink10.TabStop = False
        Me.KryptonLabel10.Location = New System.Drawing.Point(314, 4)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 81
        Me.KryptonLabel10.Text = "..."
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.TransDateKryptonTextBox
        Me.TdateLink.LinkLabel = Nothing
        Me.TdateLink.Location = New System.Drawing.Point(294, 62)
        Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(22, 22)
        Me.TdateLink.TabIndex = 82
        Me.TdateLink.TabStop = False
        Me.InterestPrdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "InterestPrd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InterestPrdKryptonTextBox.Location = New System.Drawing.Point(177, 7)
        Me.InterestPrdKryptonTextBox.Name = "InterestPrdKryptonTextBox"
        Me.InterestPrdKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.InterestPrdKryptonTextBox.TabIndex = 0
        Me.InterestDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "InterestDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InterestDateKryptonTextBox.Location = New System.Drawing.Point(177, 35)
        Me.InterestDateKryptonTextBox.Name = "InterestDateKryptonTextBox"
        Me.InterestDateKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.InterestDateKryptonTextBox.TabIndex = 2
        Me.InterestDateKryptonTextBox.Tag = ""
        Me.PayDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "PayDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PayDateKryptonTextBox.Location = New System.Drawing.Point(665, 35)
        Me.PayDateKryptonTextBox.Name = "PayDateKryptonTextBox"
        Me.PayDateKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.PayDateKryptonTextBox.TabIndex = 3
        Me.PayDateKryptonTextBox.Tag = ""
        Me.InterestKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Interest", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InterestKryptonTextBox.Location = New System.Drawing.Point(665, 7)
        Me.InterestKryptonTextBox.Name = "InterestKryptonTextBox"
        Me.InterestKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.InterestKryptonTextBox.TabIndex = 1
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(203, 5)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(151, 22)
        Me.Value1KryptonTextBox.TabIndex = 0
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(203, 33)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(151, 22)
        Me.Value2KryptonTextBox.TabIndex = 1
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(203, 61)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(151, 22)
        Me.Value3KryptonTextBox.TabIndex = 2
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(203, 89)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(151, 22)
        Me.Value4KryptonTextBox.TabIndex = 3
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(203, 117)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(151, 22)
        Me.Value5KryptonTextBox.TabIndex = 4
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.InterestDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(283, 35)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 82
        Me.CalendarLink1.TabStop = False
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.PayDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(771, 35)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 82
        Me.CalendarLink2.TabStop = False
        Me.ValuePanel1.Controls.Add(Me.Value5Label)
        Me.ValuePanel1.Controls.Add(Me.Value5KryptonTextBox)
        Me.ValuePanel1.Controls.Add(Me.Value4Label)
        Me.ValuePanel1.Controls.Add(Me.Value4KryptonTextBox)
        Me.ValuePanel1.Controls.Add(Me.Value3Label)
        Me.ValuePanel1.Controls.Add(Me.Value3KryptonTextBox)
        Me.ValuePanel1.Controls.Add(Me.Value2Label)
        Me.ValuePanel1.Controls.Add(Me.Value2KryptonTextBox)
        Me.ValuePanel1.Controls.Add(Me.Value1Label)
        Me.ValuePanel1.Controls.Add(Me.Value1KryptonTextBox)
        Me.ValuePanel1.Location = New System.Drawing.Point(473, 206)
        Me.ValuePanel1.Name = "ValuePanel1"
        Me.ValuePanel1.Size = New System.Drawing.Size(384, 146)
        Me.ValuePanel1.TabIndex = 6
        Me.valuePanel2.Controls.Add(Me.KryptonLabel10)
        Me.valuePanel2.Controls.Add(Me.QueryLink10)
        Me.valuePanel2.Controls.Add(Me.AmountLabel)
        Me.valuePanel2.Controls.Add(Me.AmountKryptonTextBox)
        Me.valuePanel2.Controls.Add(Me.ConvRateLabel)
        Me.valuePanel2.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.valuePanel2.Controls.Add(Me.ConvCodeLabel)
        Me.valuePanel2.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.valuePanel2.Controls.Add(Me.TransAmountLabel)
        Me.valuePanel2.Controls.Add(Me.TransAmountKryptonTextBox)
        Me.valuePanel2.Location = New System.Drawing.Point(11, 206)
        Me.valuePanel2.Name = "valuePanel2"
        Me.valuePanel2.Size = New System.Drawing.Size(456, 119)
        Me.valuePanel2.TabIndex = 5
        Me.DatePanel1.Controls.Add(Me.ExtDate2Label)
        Me.DatePanel1.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.ExtDate1Label)
        Me.DatePanel1.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.InterestLabel)
        Me.DatePanel1.Controls.Add(Me.InterestKryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.PayDateLabel)
        Me.DatePanel1.Controls.Add(Me.PayDateKryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.InterestDateLabel)
        Me.DatePanel1.Controls.Add(Me.InterestDateKryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.InterestPrdLabel)
        Me.DatePanel1.Controls.Add(Me.InterestPrdKryptonTextBox)
        Me.DatePanel1.Controls.Add(Me.CalendarLink3)
        Me.DatePanel1.Controls.Add(Me.CalendarLink2)
        Me.DatePanel1.Controls.Add(Me.CalendarLink4)
        Me.DatePanel1.Controls.Add(Me.CalendarLink1)
        Me.DatePanel1.Location = New System.Drawing.Point(11, 100)
        Me.DatePanel1.Name = "DatePanel1"
        Me.DatePanel1.Size = New System.Drawing.Size(846, 105)
        Me.DatePanel1.TabIndex = 4
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(665, 63)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.ExtDate2KryptonTextBox.TabIndex = 5
        Me.ExtDate2KryptonTextBox.Tag = ""
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(177, 63)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.ExtDate1KryptonTextBox.TabIndex = 4
        Me.ExtDate1KryptonTextBox.Tag = ""
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExtDate2KryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(771, 63)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 82
        Me.CalendarLink3.TabStop = False
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ExtDate1KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(283, 63)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 82
        Me.CalendarLink4.TabStop = False
        Me.CtrLink.AutoSize = True
        Me.CtrLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CtrLink.BackColor = System.Drawing.Color.Transparent
        Me.CtrLink.DescriptionLabel = Nothing
        Me.CtrLink.LinkLabel = Nothing
        Me.CtrLink.LinkSourceCode = "CTR"
        Me.CtrLink.LinkTextBox = Me.CtrNoKryptonTextBox
        Me.CtrLink.Location = New System.Drawing.Point(345, 17)
        Me.CtrLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CtrLink.Name = "CtrLink"
        Me.CtrLink.Prompt = "Select - Analysis Code"
        Me.CtrLink.Size = New System.Drawing.Size(29, 26)
        Me.CtrLink.TabIndex = 80
        Me.CtrLink.TabStop = False
        Me.readonly1.Controls.Add(Me.EntryByLabel)
        Me.readonly1.Controls.Add(Me.EntryDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.EntryByKryptonTextBox)
        Me.readonly1.Controls.Add(Me.TransTypeKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(448, 54)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(409, 40)
        Me.readonly1.TabIndex = 3
        Me.EntryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "EntryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EntryDateKryptonTextBox.Location = New System.Drawing.Point(283, 8)
        Me.EntryDateKryptonTextBox.Name = "EntryDateKryptonTextBox"
        Me.EntryDateKryptonTextBox.Size = New System.Drawing.Size(96, 22)
        Me.EntryDateKryptonTextBox.TabIndex = 87
        Me.EntryByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LTNBindingSource, "EntryBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EntryByKryptonTextBox.Location = New System.Drawing.Point(228, 8)
        Me.EntryByKryptonTextBox.Name = "EntryByKryptonTextBox"
        Me.EntryByKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.EntryByKryptonTextBox.TabIndex = 4
        Me.Size = New System.Drawing.Size(877, 628)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LTNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ValuePanel1.ResumeLayout(False)
        Me.valuePanel2.ResumeLayout(False)
        Me.DatePanel1.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LTNBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents CtrNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Nclt0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labA0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents InterestKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PayDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InterestDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InterestPrdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents valuePanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ValuePanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DatePanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CtrLink As velvatix.UI.QueryLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EntryDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EntryByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EntryByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InterestLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PayDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InterestDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InterestPrdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransAmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Nclt0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labTreference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CtrNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineIdLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
