Imports velvatix.BO.SO

Namespace SO
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class SOHUI
        Inherits UIGenPart

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the WebGUI Form Designer
        'It can be modified using the WebGUI Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.OrderNoLabel = New Gizmox.WebGUI.Forms.Label()
            Me.OrderDateLabel = New Gizmox.WebGUI.Forms.Label()
            Me.CustCodeLabel = New Gizmox.WebGUI.Forms.Label()
            Me.DelDateLabel = New Gizmox.WebGUI.Forms.Label()
            Me.StatusLabel = New Gizmox.WebGUI.Forms.Label()
            Me.CommentsLabel = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM0Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM1Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM2Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM3Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM4Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM5Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM6Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM7Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM8Label = New Gizmox.WebGUI.Forms.Label()
            Me.AnalM9Label = New Gizmox.WebGUI.Forms.Label()
            Me.labAnalysis = New Gizmox.WebGUI.Forms.Label()
            Me.labExtended = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
            Me.Ref = New Gizmox.WebGUI.Forms.Label()
            Me.TransCodeLabel = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
            Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
            Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
            Me.CustRefLabel = New Gizmox.WebGUI.Forms.Label()
            Me.DelivAddLabel = New Gizmox.WebGUI.Forms.Label()
            Me.DNoteNoLabel = New Gizmox.WebGUI.Forms.Label()
            Me.PayDateLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExCustCode1Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExCustCode2Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate1Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate2Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate3Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate4Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate5Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal1Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal2Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal3Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal4Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal5Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExText1Label = New Gizmox.WebGUI.Forms.Label()
            Me.ExText2Label = New Gizmox.WebGUI.Forms.Label()
            Me.SOHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
            Me.OrderNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.OrderDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.CustCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.CustRefKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.DelivAddKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.DelivAddressKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.DelDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.DNoteNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.StatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.CommentsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.PayDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExCustCode1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExCustCode2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AnalM9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExText1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExText2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
            Me.QueryLink11 = New velvatix.UI.QueryLink()
            Me.QueryLink10 = New velvatix.UI.QueryLink()
            Me.QueryLink9 = New velvatix.UI.QueryLink()
            Me.QueryLink8 = New velvatix.UI.QueryLink()
            Me.QueryLink7 = New velvatix.UI.QueryLink()
            Me.QueryLink6 = New velvatix.UI.QueryLink()
            Me.QueryLink5 = New velvatix.UI.QueryLink()
            Me.QueryLink4 = New velvatix.UI.QueryLink()
            Me.QueryLink3 = New velvatix.UI.QueryLink()
            Me.QueryLink2 = New velvatix.UI.QueryLink()
            Me.CalendarLink1 = New velvatix.UI.CalendarLink()
            Me.CalendarLink2 = New velvatix.UI.CalendarLink()
            Me.CalendarLink3 = New velvatix.UI.CalendarLink()
            Me.CalendarLink4 = New velvatix.UI.CalendarLink()
            Me.CalendarLink5 = New velvatix.UI.CalendarLink()
            Me.CalendarLink6 = New velvatix.UI.CalendarLink()
            Me.CalendarLink7 = New velvatix.UI.CalendarLink()
            Me.CalendarLink8 = New velvatix.UI.CalendarLink()
            Me.QueryLink12 = New velvatix.UI.QueryLink()
            Me.QueryLink1 = New velvatix.UI.QueryLink()
            Me.QueryLink13 = New velvatix.UI.QueryLink()
            Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
            Me.TransRefKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.key = New Gizmox.WebGUI.Forms.Panel()
            Me.QueryLink14 = New velvatix.UI.QueryLink()
            Me.TransCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink15 = New velvatix.UI.QueryLink()
            Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink16 = New velvatix.UI.QueryLink()
            Me.WP.SuspendLayout()
            Me.Part.SuspendLayout()
            CType(Me.SOHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.readonly1.SuspendLayout()
            Me.key.SuspendLayout()
            Me.SuspendLayout()
            '
            'WP
            '
            Me.WP.Controls.Add(Me.ConvCodeLabel)
            Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
            Me.WP.Controls.Add(Me.TransCodeLabel)
            Me.WP.Controls.Add(Me.TransCodeKryptonTextBox)
            Me.WP.Controls.Add(Me.key)
            Me.WP.Controls.Add(Me.QueryLink16)
            Me.WP.Controls.Add(Me.QueryLink13)
            Me.WP.Controls.Add(Me.QueryLink14)
            Me.WP.Controls.Add(Me.QueryLink15)
            Me.WP.Controls.Add(Me.QueryLink1)
            Me.WP.Controls.Add(Me.QueryLink12)
            Me.WP.Controls.Add(Me.CalendarLink8)
            Me.WP.Controls.Add(Me.CalendarLink7)
            Me.WP.Controls.Add(Me.CalendarLink6)
            Me.WP.Controls.Add(Me.CalendarLink5)
            Me.WP.Controls.Add(Me.CalendarLink4)
            Me.WP.Controls.Add(Me.CalendarLink3)
            Me.WP.Controls.Add(Me.CalendarLink2)
            Me.WP.Controls.Add(Me.CalendarLink1)
            Me.WP.Controls.Add(Me.QueryLink11)
            Me.WP.Controls.Add(Me.QueryLink10)
            Me.WP.Controls.Add(Me.QueryLink9)
            Me.WP.Controls.Add(Me.QueryLink8)
            Me.WP.Controls.Add(Me.QueryLink7)
            Me.WP.Controls.Add(Me.QueryLink6)
            Me.WP.Controls.Add(Me.QueryLink5)
            Me.WP.Controls.Add(Me.QueryLink4)
            Me.WP.Controls.Add(Me.QueryLink3)
            Me.WP.Controls.Add(Me.QueryLink2)
            Me.WP.Controls.Add(Me.KryptonLabel10)
            Me.WP.Controls.Add(Me.KryptonLabel9)
            Me.WP.Controls.Add(Me.KryptonLabel8)
            Me.WP.Controls.Add(Me.KryptonLabel7)
            Me.WP.Controls.Add(Me.KryptonLabel6)
            Me.WP.Controls.Add(Me.KryptonLabel5)
            Me.WP.Controls.Add(Me.KryptonLabel4)
            Me.WP.Controls.Add(Me.KryptonLabel3)
            Me.WP.Controls.Add(Me.KryptonLabel2)
            Me.WP.Controls.Add(Me.KryptonLabel13)
            Me.WP.Controls.Add(Me.KryptonLabel15)
            Me.WP.Controls.Add(Me.KryptonLabel14)
            Me.WP.Controls.Add(Me.KryptonLabel12)
            Me.WP.Controls.Add(Me.KryptonLabel11)
            Me.WP.Controls.Add(Me.KryptonLabel1)
            Me.WP.Controls.Add(Me.readonly1)
            Me.WP.Controls.Add(Me.ExText2Label)
            Me.WP.Controls.Add(Me.ExText2KryptonTextBox)
            Me.WP.Controls.Add(Me.ExText1Label)
            Me.WP.Controls.Add(Me.ExText1KryptonTextBox)
            Me.WP.Controls.Add(Me.ExVal5Label)
            Me.WP.Controls.Add(Me.ExVal5KryptonTextBox)
            Me.WP.Controls.Add(Me.ExVal4Label)
            Me.WP.Controls.Add(Me.ExVal4KryptonTextBox)
            Me.WP.Controls.Add(Me.ExVal3Label)
            Me.WP.Controls.Add(Me.ExVal3KryptonTextBox)
            Me.WP.Controls.Add(Me.ExVal2Label)
            Me.WP.Controls.Add(Me.ExVal2KryptonTextBox)
            Me.WP.Controls.Add(Me.ExVal1Label)
            Me.WP.Controls.Add(Me.ExVal1KryptonTextBox)
            Me.WP.Controls.Add(Me.ExDate5Label)
            Me.WP.Controls.Add(Me.ExDate5KryptonTextBox)
            Me.WP.Controls.Add(Me.ExDate4Label)
            Me.WP.Controls.Add(Me.ExDate4KryptonTextBox)
            Me.WP.Controls.Add(Me.ExDate3Label)
            Me.WP.Controls.Add(Me.ExDate3KryptonTextBox)
            Me.WP.Controls.Add(Me.ExDate2Label)
            Me.WP.Controls.Add(Me.ExDate2KryptonTextBox)
            Me.WP.Controls.Add(Me.ExDate1Label)
            Me.WP.Controls.Add(Me.ExDate1KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM9Label)
            Me.WP.Controls.Add(Me.AnalM9KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM8Label)
            Me.WP.Controls.Add(Me.AnalM8KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM7Label)
            Me.WP.Controls.Add(Me.AnalM7KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM6Label)
            Me.WP.Controls.Add(Me.AnalM6KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM5Label)
            Me.WP.Controls.Add(Me.AnalM5KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM4Label)
            Me.WP.Controls.Add(Me.AnalM4KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM3Label)
            Me.WP.Controls.Add(Me.AnalM3KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM2Label)
            Me.WP.Controls.Add(Me.AnalM2KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM1Label)
            Me.WP.Controls.Add(Me.AnalM1KryptonTextBox)
            Me.WP.Controls.Add(Me.AnalM0Label)
            Me.WP.Controls.Add(Me.AnalM0KryptonTextBox)
            Me.WP.Controls.Add(Me.ExCustCode2Label)
            Me.WP.Controls.Add(Me.ExCustCode2KryptonTextBox)
            Me.WP.Controls.Add(Me.ExCustCode1Label)
            Me.WP.Controls.Add(Me.ExCustCode1KryptonTextBox)
            Me.WP.Controls.Add(Me.PayDateLabel)
            Me.WP.Controls.Add(Me.PayDateKryptonTextBox)
            Me.WP.Controls.Add(Me.labExtended)
            Me.WP.Controls.Add(Me.labAnalysis)
            Me.WP.Controls.Add(Me.CommentsLabel)
            Me.WP.Controls.Add(Me.CommentsKryptonTextBox)
            Me.WP.Controls.Add(Me.StatusLabel)
            Me.WP.Controls.Add(Me.DNoteNoLabel)
            Me.WP.Controls.Add(Me.DNoteNoKryptonTextBox)
            Me.WP.Controls.Add(Me.DelDateLabel)
            Me.WP.Controls.Add(Me.DelDateKryptonTextBox)
            Me.WP.Controls.Add(Me.DelivAddressKryptonTextBox)
            Me.WP.Controls.Add(Me.DelivAddLabel)
            Me.WP.Controls.Add(Me.DelivAddKryptonTextBox)
            Me.WP.Controls.Add(Me.CustRefLabel)
            Me.WP.Controls.Add(Me.CustRefKryptonTextBox)
            Me.WP.Controls.Add(Me.CustCodeLabel)
            Me.WP.Controls.Add(Me.CustCodeKryptonTextBox)
            Me.WP.Controls.Add(Me.Ref)
            Me.WP.Controls.Add(Me.OrderDateLabel)
            Me.WP.Controls.Add(Me.OrderDateKryptonTextBox)
            Me.WP.Controls.Add(Me.OrderNoLabel)
            Me.WP.Controls.Add(Me.OrderNoKryptonTextBox)
            Me.WP.Size = New System.Drawing.Size(971, 642)
            '
            'Part
            '
            Me.Part.Size = New System.Drawing.Size(973, 719)
            Me.Part.Controls.SetChildIndex(Me.WP, 0)
            '
            'OrderNoLabel
            '
            Me.OrderNoLabel.Location = New System.Drawing.Point(8, 43)
            Me.OrderNoLabel.Name = "OrderNoLabel"
            Me.OrderNoLabel.Size = New System.Drawing.Size(60, 19)
            Me.OrderNoLabel.TabIndex = 0
            Me.OrderNoLabel.Text = "Order No:"
            '
            'OrderDateLabel
            '
            Me.OrderDateLabel.Location = New System.Drawing.Point(293, 43)
            Me.OrderDateLabel.Name = "OrderDateLabel"
            Me.OrderDateLabel.Size = New System.Drawing.Size(68, 19)
            Me.OrderDateLabel.TabIndex = 2
            Me.OrderDateLabel.Text = "Order Date:"
            '
            'CustCodeLabel
            '
            Me.CustCodeLabel.Location = New System.Drawing.Point(11, 106)
            Me.CustCodeLabel.Name = "CustCodeLabel"
            Me.CustCodeLabel.Size = New System.Drawing.Size(64, 19)
            Me.CustCodeLabel.TabIndex = 4
            Me.CustCodeLabel.Text = "Cust Code:"
            '
            'DelDateLabel
            '
            Me.DelDateLabel.Location = New System.Drawing.Point(11, 134)
            Me.DelDateLabel.Name = "DelDateLabel"
            Me.DelDateLabel.Size = New System.Drawing.Size(56, 19)
            Me.DelDateLabel.TabIndex = 11
            Me.DelDateLabel.Text = "Del Date:"
            '
            'StatusLabel
            '
            Me.StatusLabel.Location = New System.Drawing.Point(763, 10)
            Me.StatusLabel.Name = "StatusLabel"
            Me.StatusLabel.Size = New System.Drawing.Size(43, 19)
            Me.StatusLabel.TabIndex = 15
            Me.StatusLabel.Text = "Status:"
            '
            'CommentsLabel
            '
            Me.CommentsLabel.Location = New System.Drawing.Point(11, 218)
            Me.CommentsLabel.Name = "CommentsLabel"
            Me.CommentsLabel.Size = New System.Drawing.Size(67, 19)
            Me.CommentsLabel.TabIndex = 17
            Me.CommentsLabel.Text = "Comments:"
            '
            'AnalM0Label
            '
            Me.AnalM0Label.Location = New System.Drawing.Point(17, 279)
            Me.AnalM0Label.Name = "AnalM0Label"
            Me.AnalM0Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM0Label.TabIndex = 25
            Me.AnalM0Label.Text = "Anal M0:"
            '
            'AnalM1Label
            '
            Me.AnalM1Label.Location = New System.Drawing.Point(17, 307)
            Me.AnalM1Label.Name = "AnalM1Label"
            Me.AnalM1Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM1Label.TabIndex = 27
            Me.AnalM1Label.Text = "Anal M1:"
            '
            'AnalM2Label
            '
            Me.AnalM2Label.Location = New System.Drawing.Point(17, 335)
            Me.AnalM2Label.Name = "AnalM2Label"
            Me.AnalM2Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM2Label.TabIndex = 29
            Me.AnalM2Label.Text = "Anal M2:"
            '
            'AnalM3Label
            '
            Me.AnalM3Label.Location = New System.Drawing.Point(17, 363)
            Me.AnalM3Label.Name = "AnalM3Label"
            Me.AnalM3Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM3Label.TabIndex = 31
            Me.AnalM3Label.Text = "Anal M3:"
            '
            'AnalM4Label
            '
            Me.AnalM4Label.Location = New System.Drawing.Point(17, 391)
            Me.AnalM4Label.Name = "AnalM4Label"
            Me.AnalM4Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM4Label.TabIndex = 33
            Me.AnalM4Label.Text = "Anal M4:"
            '
            'AnalM5Label
            '
            Me.AnalM5Label.Location = New System.Drawing.Point(17, 419)
            Me.AnalM5Label.Name = "AnalM5Label"
            Me.AnalM5Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM5Label.TabIndex = 35
            Me.AnalM5Label.Text = "Anal M5:"
            '
            'AnalM6Label
            '
            Me.AnalM6Label.Location = New System.Drawing.Point(17, 447)
            Me.AnalM6Label.Name = "AnalM6Label"
            Me.AnalM6Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM6Label.TabIndex = 37
            Me.AnalM6Label.Text = "Anal M6:"
            '
            'AnalM7Label
            '
            Me.AnalM7Label.Location = New System.Drawing.Point(17, 475)
            Me.AnalM7Label.Name = "AnalM7Label"
            Me.AnalM7Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM7Label.TabIndex = 39
            Me.AnalM7Label.Text = "Anal M7:"
            '
            'AnalM8Label
            '
            Me.AnalM8Label.Location = New System.Drawing.Point(17, 503)
            Me.AnalM8Label.Name = "AnalM8Label"
            Me.AnalM8Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM8Label.TabIndex = 41
            Me.AnalM8Label.Text = "Anal M8:"
            '
            'AnalM9Label
            '
            Me.AnalM9Label.Location = New System.Drawing.Point(17, 531)
            Me.AnalM9Label.Name = "AnalM9Label"
            Me.AnalM9Label.Size = New System.Drawing.Size(54, 19)
            Me.AnalM9Label.TabIndex = 43
            Me.AnalM9Label.Text = "Anal M9:"
            '
            'labAnalysis
            '
            Me.labAnalysis.CustomStyle = "stTitle"
            Me.labAnalysis.Location = New System.Drawing.Point(14, 245)
            Me.labAnalysis.Name = "lbAnalysis"
            Me.labAnalysis.Size = New System.Drawing.Size(79, 27)
            Me.labAnalysis.TabIndex = 17
            Me.labAnalysis.Text = "Analysis"
            '
            'labExtended
            '
            Me.labExtended.CustomStyle = "stTitle"
            Me.labExtended.Location = New System.Drawing.Point(504, 245)
            Me.labExtended.Name = "lbExtended"
            Me.labExtended.Size = New System.Drawing.Size(137, 27)
            Me.labExtended.TabIndex = 17
            Me.labExtended.Text = "Additional Info"
            '
            'KryptonLabel10
            '
            Me.KryptonLabel10.Location = New System.Drawing.Point(291, 533)
            Me.KryptonLabel10.Name = "KryptonLabel10"
            Me.KryptonLabel10.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel10.TabIndex = 74
            Me.KryptonLabel10.Text = "..."
            '
            'KryptonLabel9
            '
            Me.KryptonLabel9.Location = New System.Drawing.Point(291, 502)
            Me.KryptonLabel9.Name = "KryptonLabel9"
            Me.KryptonLabel9.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel9.TabIndex = 75
            Me.KryptonLabel9.Text = "..."
            '
            'KryptonLabel8
            '
            Me.KryptonLabel8.Location = New System.Drawing.Point(291, 475)
            Me.KryptonLabel8.Name = "KryptonLabel8"
            Me.KryptonLabel8.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel8.TabIndex = 73
            Me.KryptonLabel8.Text = "..."
            '
            'KryptonLabel7
            '
            Me.KryptonLabel7.Location = New System.Drawing.Point(291, 447)
            Me.KryptonLabel7.Name = "KryptonLabel7"
            Me.KryptonLabel7.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel7.TabIndex = 71
            Me.KryptonLabel7.Text = "..."
            '
            'KryptonLabel6
            '
            Me.KryptonLabel6.Location = New System.Drawing.Point(291, 419)
            Me.KryptonLabel6.Name = "KryptonLabel6"
            Me.KryptonLabel6.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel6.TabIndex = 72
            Me.KryptonLabel6.Text = "..."
            '
            'KryptonLabel5
            '
            Me.KryptonLabel5.Location = New System.Drawing.Point(291, 391)
            Me.KryptonLabel5.Name = "KryptonLabel5"
            Me.KryptonLabel5.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel5.TabIndex = 76
            Me.KryptonLabel5.Text = "..."
            '
            'KryptonLabel4
            '
            Me.KryptonLabel4.Location = New System.Drawing.Point(291, 363)
            Me.KryptonLabel4.Name = "KryptonLabel4"
            Me.KryptonLabel4.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel4.TabIndex = 79
            Me.KryptonLabel4.Text = "..."
            '
            'KryptonLabel3
            '
            Me.KryptonLabel3.Location = New System.Drawing.Point(291, 335)
            Me.KryptonLabel3.Name = "KryptonLabel3"
            Me.KryptonLabel3.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel3.TabIndex = 80
            Me.KryptonLabel3.Text = "..."
            '
            'KryptonLabel2
            '
            Me.KryptonLabel2.Location = New System.Drawing.Point(291, 307)
            Me.KryptonLabel2.Name = "KryptonLabel2"
            Me.KryptonLabel2.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel2.TabIndex = 77
            Me.KryptonLabel2.Text = "..."
            '
            'KryptonLabel1
            '
            Me.KryptonLabel1.Location = New System.Drawing.Point(291, 281)
            Me.KryptonLabel1.Name = "KryptonLabel1"
            Me.KryptonLabel1.Size = New System.Drawing.Size(190, 19)
            Me.KryptonLabel1.TabIndex = 78
            Me.KryptonLabel1.Text = "..."
            '
            'KryptonLabel11
            '
            Me.KryptonLabel11.Location = New System.Drawing.Point(252, 190)
            Me.KryptonLabel11.Name = "KryptonLabel11"
            Me.KryptonLabel11.Size = New System.Drawing.Size(243, 19)
            Me.KryptonLabel11.TabIndex = 78
            Me.KryptonLabel11.Text = "..."
            '
            'KryptonLabel12
            '
            Me.KryptonLabel12.Location = New System.Drawing.Point(767, 193)
            Me.KryptonLabel12.Name = "KryptonLabel12"
            Me.KryptonLabel12.Size = New System.Drawing.Size(161, 19)
            Me.KryptonLabel12.TabIndex = 78
            Me.KryptonLabel12.Text = "..."
            '
            'KryptonLabel13
            '
            Me.KryptonLabel13.Location = New System.Drawing.Point(252, 110)
            Me.KryptonLabel13.Name = "KryptonLabel13"
            Me.KryptonLabel13.Size = New System.Drawing.Size(363, 19)
            Me.KryptonLabel13.TabIndex = 78
            Me.KryptonLabel13.Text = "..."
            '
            'Ref
            '
            Me.Ref.Location = New System.Drawing.Point(578, 10)
            Me.Ref.Name = "Ref"
            Me.Ref.Size = New System.Drawing.Size(33, 19)
            Me.Ref.TabIndex = 2
            Me.Ref.Text = "Ref#"
            '
            'TransCodeLabel
            '
            Me.TransCodeLabel.Location = New System.Drawing.Point(8, 7)
            Me.TransCodeLabel.Name = "TransCodeLabel"
            Me.TransCodeLabel.Size = New System.Drawing.Size(69, 19)
            Me.TransCodeLabel.TabIndex = 111
            Me.TransCodeLabel.Text = "Trans Code:"
            '
            'KryptonLabel14
            '
            Me.KryptonLabel14.Location = New System.Drawing.Point(257, 7)
            Me.KryptonLabel14.Name = "KryptonLabel14"
            Me.KryptonLabel14.Size = New System.Drawing.Size(260, 19)
            Me.KryptonLabel14.TabIndex = 78
            Me.KryptonLabel14.Text = "..."
            '
            'ConvCodeLabel
            '
            Me.ConvCodeLabel.Location = New System.Drawing.Point(8, 72)
            Me.ConvCodeLabel.Name = "ConvCodeLabel"
            Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
            Me.ConvCodeLabel.TabIndex = 115
            Me.ConvCodeLabel.Text = "Conv Code:"
            '
            'KryptonLabel15
            '
            Me.KryptonLabel15.Location = New System.Drawing.Point(246, 75)
            Me.KryptonLabel15.Name = "KryptonLabel15"
            Me.KryptonLabel15.Size = New System.Drawing.Size(161, 19)
            Me.KryptonLabel15.TabIndex = 78
            Me.KryptonLabel15.Text = "..."
            '
            'CustRefLabel
            '
            Me.CustRefLabel.Location = New System.Drawing.Point(636, 106)
            Me.CustRefLabel.Name = "CustRefLabel"
            Me.CustRefLabel.Size = New System.Drawing.Size(54, 19)
            Me.CustRefLabel.TabIndex = 6
            Me.CustRefLabel.Text = "Cust Ref:"
            '
            'DelivAddLabel
            '
            Me.DelivAddLabel.Location = New System.Drawing.Point(11, 162)
            Me.DelivAddLabel.Name = "DelivAddLabel"
            Me.DelivAddLabel.Size = New System.Drawing.Size(61, 19)
            Me.DelivAddLabel.TabIndex = 8
            Me.DelivAddLabel.Text = "Deliv Add:"
            '
            'DNoteNoLabel
            '
            Me.DNoteNoLabel.Location = New System.Drawing.Point(293, 134)
            Me.DNoteNoLabel.Name = "DNoteNoLabel"
            Me.DNoteNoLabel.Size = New System.Drawing.Size(64, 19)
            Me.DNoteNoLabel.TabIndex = 13
            Me.DNoteNoLabel.Text = "DNote No:"
            '
            'PayDateLabel
            '
            Me.PayDateLabel.Location = New System.Drawing.Point(636, 137)
            Me.PayDateLabel.Name = "PayDateLabel"
            Me.PayDateLabel.Size = New System.Drawing.Size(57, 19)
            Me.PayDateLabel.TabIndex = 19
            Me.PayDateLabel.Text = "Pay Date:"
            '
            'ExCustCode1Label
            '
            Me.ExCustCode1Label.Location = New System.Drawing.Point(11, 190)
            Me.ExCustCode1Label.Name = "ExCustCode1Label"
            Me.ExCustCode1Label.Size = New System.Drawing.Size(84, 19)
            Me.ExCustCode1Label.TabIndex = 21
            Me.ExCustCode1Label.Text = "Ex Cust Code1:"
            '
            'ExCustCode2Label
            '
            Me.ExCustCode2Label.Location = New System.Drawing.Point(501, 190)
            Me.ExCustCode2Label.Name = "ExCustCode2Label"
            Me.ExCustCode2Label.Size = New System.Drawing.Size(84, 19)
            Me.ExCustCode2Label.TabIndex = 23
            Me.ExCustCode2Label.Text = "Ex Cust Code2:"
            '
            'ExDate1Label
            '
            Me.ExDate1Label.Location = New System.Drawing.Point(504, 279)
            Me.ExDate1Label.Name = "ExDate1Label"
            Me.ExDate1Label.Size = New System.Drawing.Size(56, 19)
            Me.ExDate1Label.TabIndex = 45
            Me.ExDate1Label.Text = "Ex Date1:"
            '
            'ExDate2Label
            '
            Me.ExDate2Label.Location = New System.Drawing.Point(504, 307)
            Me.ExDate2Label.Name = "ExDate2Label"
            Me.ExDate2Label.Size = New System.Drawing.Size(56, 19)
            Me.ExDate2Label.TabIndex = 47
            Me.ExDate2Label.Text = "Ex Date2:"
            '
            'ExDate3Label
            '
            Me.ExDate3Label.Location = New System.Drawing.Point(504, 335)
            Me.ExDate3Label.Name = "ExDate3Label"
            Me.ExDate3Label.Size = New System.Drawing.Size(56, 19)
            Me.ExDate3Label.TabIndex = 49
            Me.ExDate3Label.Text = "Ex Date3:"
            '
            'ExDate4Label
            '
            Me.ExDate4Label.Location = New System.Drawing.Point(504, 363)
            Me.ExDate4Label.Name = "ExDate4Label"
            Me.ExDate4Label.Size = New System.Drawing.Size(56, 19)
            Me.ExDate4Label.TabIndex = 51
            Me.ExDate4Label.Text = "Ex Date4:"
            '
            'ExDate5Label
            '
            Me.ExDate5Label.Location = New System.Drawing.Point(504, 391)
            Me.ExDate5Label.Name = "ExDate5Label"
            Me.ExDate5Label.Size = New System.Drawing.Size(56, 19)
            Me.ExDate5Label.TabIndex = 53
            Me.ExDate5Label.Text = "Ex Date5:"
            '
            'ExVal1Label
            '
            Me.ExVal1Label.Location = New System.Drawing.Point(504, 419)
            Me.ExVal1Label.Name = "ExVal1Label"
            Me.ExVal1Label.Size = New System.Drawing.Size(48, 19)
            Me.ExVal1Label.TabIndex = 55
            Me.ExVal1Label.Text = "Ex Val1:"
            '
            'ExVal2Label
            '
            Me.ExVal2Label.Location = New System.Drawing.Point(504, 447)
            Me.ExVal2Label.Name = "ExVal2Label"
            Me.ExVal2Label.Size = New System.Drawing.Size(48, 19)
            Me.ExVal2Label.TabIndex = 57
            Me.ExVal2Label.Text = "Ex Val2:"
            '
            'ExVal3Label
            '
            Me.ExVal3Label.Location = New System.Drawing.Point(504, 475)
            Me.ExVal3Label.Name = "ExVal3Label"
            Me.ExVal3Label.Size = New System.Drawing.Size(48, 19)
            Me.ExVal3Label.TabIndex = 59
            Me.ExVal3Label.Text = "Ex Val3:"
            '
            'ExVal4Label
            '
            Me.ExVal4Label.Location = New System.Drawing.Point(504, 503)
            Me.ExVal4Label.Name = "ExVal4Label"
            Me.ExVal4Label.Size = New System.Drawing.Size(48, 19)
            Me.ExVal4Label.TabIndex = 61
            Me.ExVal4Label.Text = "Ex Val4:"
            '
            'ExVal5Label
            '
            Me.ExVal5Label.Location = New System.Drawing.Point(504, 531)
            Me.ExVal5Label.Name = "ExVal5Label"
            Me.ExVal5Label.Size = New System.Drawing.Size(48, 19)
            Me.ExVal5Label.TabIndex = 63
            Me.ExVal5Label.Text = "Ex Val5:"
            '
            'ExText1Label
            '
            Me.ExText1Label.Location = New System.Drawing.Point(14, 560)
            Me.ExText1Label.Name = "ExText1Label"
            Me.ExText1Label.Size = New System.Drawing.Size(54, 19)
            Me.ExText1Label.TabIndex = 65
            Me.ExText1Label.Text = "Ex Text1:"
            '
            'ExText2Label
            '
            Me.ExText2Label.Location = New System.Drawing.Point(14, 588)
            Me.ExText2Label.Name = "ExText2Label"
            Me.ExText2Label.Size = New System.Drawing.Size(54, 19)
            Me.ExText2Label.TabIndex = 67
            Me.ExText2Label.Text = "Ex Text2:"
            '
            'SOHBindingSource
            '
            Me.SOHBindingSource.DataSource = GetType(SOH)
            Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.SOHBindingSource, True)
            '
            'OrderNoKryptonTextBox
            '
            Me.OrderNoKryptonTextBox.AllowDrag = False
            Me.OrderNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "OrderNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.OrderNoKryptonTextBox.Location = New System.Drawing.Point(123, 39)
            Me.OrderNoKryptonTextBox.Name = "OrderNoKryptonTextBox"
            Me.OrderNoKryptonTextBox.Size = New System.Drawing.Size(141, 26)
            Me.OrderNoKryptonTextBox.TabIndex = 1
            '
            'OrderDateKryptonTextBox
            '
            Me.OrderDateKryptonTextBox.AllowDrag = False
            Me.OrderDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "OrderDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.OrderDateKryptonTextBox.Location = New System.Drawing.Point(417, 43)
            Me.OrderDateKryptonTextBox.Name = "OrderDateKryptonTextBox"
            Me.OrderDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.OrderDateKryptonTextBox.TabIndex = 2
            Me.OrderDateKryptonTextBox.Tag = ""
            '
            'CustCodeKryptonTextBox
            '
            Me.CustCodeKryptonTextBox.AllowDrag = False
            Me.CustCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "CustCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.CustCodeKryptonTextBox.Location = New System.Drawing.Point(123, 106)
            Me.CustCodeKryptonTextBox.Name = "CustCodeKryptonTextBox"
            Me.CustCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.CustCodeKryptonTextBox.TabIndex = 5
            '
            'CustRefKryptonTextBox
            '
            Me.CustRefKryptonTextBox.AllowDrag = False
            Me.CustRefKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "CustRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.CustRefKryptonTextBox.Location = New System.Drawing.Point(785, 106)
            Me.CustRefKryptonTextBox.Name = "CustRefKryptonTextBox"
            Me.CustRefKryptonTextBox.Size = New System.Drawing.Size(143, 22)
            Me.CustRefKryptonTextBox.TabIndex = 6
            '
            'DelivAddKryptonTextBox
            '
            Me.DelivAddKryptonTextBox.AllowDrag = False
            Me.DelivAddKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "DelivAdd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DelivAddKryptonTextBox.Location = New System.Drawing.Point(123, 162)
            Me.DelivAddKryptonTextBox.Name = "DelivAddKryptonTextBox"
            Me.DelivAddKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.DelivAddKryptonTextBox.TabIndex = 10
            '
            'DelivAddressKryptonTextBox
            '
            Me.DelivAddressKryptonTextBox.AllowDrag = False
            Me.DelivAddressKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "DelivAddress", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DelivAddressKryptonTextBox.Location = New System.Drawing.Point(252, 162)
            Me.DelivAddressKryptonTextBox.Name = "DelivAddressKryptonTextBox"
            Me.DelivAddressKryptonTextBox.Size = New System.Drawing.Size(676, 22)
            Me.DelivAddressKryptonTextBox.TabIndex = 11
            '
            'DelDateKryptonTextBox
            '
            Me.DelDateKryptonTextBox.AllowDrag = False
            Me.DelDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "DelDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DelDateKryptonTextBox.Location = New System.Drawing.Point(123, 134)
            Me.DelDateKryptonTextBox.Name = "DelDateKryptonTextBox"
            Me.DelDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.DelDateKryptonTextBox.TabIndex = 7
            Me.DelDateKryptonTextBox.Tag = ""
            '
            'DNoteNoKryptonTextBox
            '
            Me.DNoteNoKryptonTextBox.AllowDrag = False
            Me.DNoteNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "DNoteNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DNoteNoKryptonTextBox.Location = New System.Drawing.Point(417, 135)
            Me.DNoteNoKryptonTextBox.Name = "DNoteNoKryptonTextBox"
            Me.DNoteNoKryptonTextBox.Size = New System.Drawing.Size(152, 22)
            Me.DNoteNoKryptonTextBox.TabIndex = 8
            '
            'StatusKryptonTextBox
            '
            Me.StatusKryptonTextBox.AllowDrag = False
            Me.StatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "Status", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.StatusKryptonTextBox.Location = New System.Drawing.Point(17, 7)
            Me.StatusKryptonTextBox.Name = "StatusKryptonTextBox"
            Me.StatusKryptonTextBox.Size = New System.Drawing.Size(67, 22)
            Me.StatusKryptonTextBox.TabIndex = 0
            '
            'CommentsKryptonTextBox
            '
            Me.CommentsKryptonTextBox.AllowDrag = False
            Me.CommentsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "Comments", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.CommentsKryptonTextBox.Location = New System.Drawing.Point(123, 218)
            Me.CommentsKryptonTextBox.Name = "CommentsKryptonTextBox"
            Me.CommentsKryptonTextBox.Size = New System.Drawing.Size(805, 22)
            Me.CommentsKryptonTextBox.TabIndex = 14
            '
            'PayDateKryptonTextBox
            '
            Me.PayDateKryptonTextBox.AllowDrag = False
            Me.PayDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "PayDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.PayDateKryptonTextBox.Location = New System.Drawing.Point(828, 134)
            Me.PayDateKryptonTextBox.Name = "PayDateKryptonTextBox"
            Me.PayDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.PayDateKryptonTextBox.TabIndex = 9
            Me.PayDateKryptonTextBox.Tag = ""
            '
            'ExCustCode1KryptonTextBox
            '
            Me.ExCustCode1KryptonTextBox.AllowDrag = False
            Me.ExCustCode1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExCustCode1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExCustCode1KryptonTextBox.Location = New System.Drawing.Point(123, 190)
            Me.ExCustCode1KryptonTextBox.Name = "ExCustCode1KryptonTextBox"
            Me.ExCustCode1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExCustCode1KryptonTextBox.TabIndex = 12
            '
            'ExCustCode2KryptonTextBox
            '
            Me.ExCustCode2KryptonTextBox.AllowDrag = False
            Me.ExCustCode2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExCustCode2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExCustCode2KryptonTextBox.Location = New System.Drawing.Point(639, 190)
            Me.ExCustCode2KryptonTextBox.Name = "ExCustCode2KryptonTextBox"
            Me.ExCustCode2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExCustCode2KryptonTextBox.TabIndex = 13
            '
            'AnalM0KryptonTextBox
            '
            Me.AnalM0KryptonTextBox.AllowDrag = False
            Me.AnalM0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM0KryptonTextBox.Location = New System.Drawing.Point(148, 279)
            Me.AnalM0KryptonTextBox.Name = "AnalM0KryptonTextBox"
            Me.AnalM0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM0KryptonTextBox.TabIndex = 15
            '
            'AnalM1KryptonTextBox
            '
            Me.AnalM1KryptonTextBox.AllowDrag = False
            Me.AnalM1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM1KryptonTextBox.Location = New System.Drawing.Point(148, 307)
            Me.AnalM1KryptonTextBox.Name = "AnalM1KryptonTextBox"
            Me.AnalM1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM1KryptonTextBox.TabIndex = 16
            '
            'AnalM2KryptonTextBox
            '
            Me.AnalM2KryptonTextBox.AllowDrag = False
            Me.AnalM2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM2KryptonTextBox.Location = New System.Drawing.Point(148, 335)
            Me.AnalM2KryptonTextBox.Name = "AnalM2KryptonTextBox"
            Me.AnalM2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM2KryptonTextBox.TabIndex = 17
            '
            'AnalM3KryptonTextBox
            '
            Me.AnalM3KryptonTextBox.AllowDrag = False
            Me.AnalM3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM3KryptonTextBox.Location = New System.Drawing.Point(148, 363)
            Me.AnalM3KryptonTextBox.Name = "AnalM3KryptonTextBox"
            Me.AnalM3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM3KryptonTextBox.TabIndex = 18
            '
            'AnalM4KryptonTextBox
            '
            Me.AnalM4KryptonTextBox.AllowDrag = False
            Me.AnalM4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM4KryptonTextBox.Location = New System.Drawing.Point(148, 391)
            Me.AnalM4KryptonTextBox.Name = "AnalM4KryptonTextBox"
            Me.AnalM4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM4KryptonTextBox.TabIndex = 19
            '
            'AnalM5KryptonTextBox
            '
            Me.AnalM5KryptonTextBox.AllowDrag = False
            Me.AnalM5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM5KryptonTextBox.Location = New System.Drawing.Point(148, 419)
            Me.AnalM5KryptonTextBox.Name = "AnalM5KryptonTextBox"
            Me.AnalM5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM5KryptonTextBox.TabIndex = 20
            '
            'AnalM6KryptonTextBox
            '
            Me.AnalM6KryptonTextBox.AllowDrag = False
            Me.AnalM6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM6KryptonTextBox.Location = New System.Drawing.Point(148, 447)
            Me.AnalM6KryptonTextBox.Name = "AnalM6KryptonTextBox"
            Me.AnalM6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM6KryptonTextBox.TabIndex = 21
            '
            'AnalM7KryptonTextBox
            '
            Me.AnalM7KryptonTextBox.AllowDrag = False
            Me.AnalM7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM7KryptonTextBox.Location = New System.Drawing.Point(148, 475)
            Me.AnalM7KryptonTextBox.Name = "AnalM7KryptonTextBox"
            Me.AnalM7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM7KryptonTextBox.TabIndex = 22
            '
            'AnalM8KryptonTextBox
            '
            Me.AnalM8KryptonTextBox.AllowDrag = False
            Me.AnalM8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM8KryptonTextBox.Location = New System.Drawing.Point(148, 503)
            Me.AnalM8KryptonTextBox.Name = "AnalM8KryptonTextBox"
            Me.AnalM8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM8KryptonTextBox.TabIndex = 23
            '
            'AnalM9KryptonTextBox
            '
            Me.AnalM9KryptonTextBox.AllowDrag = False
            Me.AnalM9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "AnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AnalM9KryptonTextBox.Location = New System.Drawing.Point(148, 531)
            Me.AnalM9KryptonTextBox.Name = "AnalM9KryptonTextBox"
            Me.AnalM9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.AnalM9KryptonTextBox.TabIndex = 24
            '
            'ExDate1KryptonTextBox
            '
            Me.ExDate1KryptonTextBox.AllowDrag = False
            Me.ExDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExDate1KryptonTextBox.Location = New System.Drawing.Point(642, 279)
            Me.ExDate1KryptonTextBox.Name = "ExDate1KryptonTextBox"
            Me.ExDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExDate1KryptonTextBox.TabIndex = 27
            Me.ExDate1KryptonTextBox.Tag = ""
            '
            'ExDate2KryptonTextBox
            '
            Me.ExDate2KryptonTextBox.AllowDrag = False
            Me.ExDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExDate2KryptonTextBox.Location = New System.Drawing.Point(642, 307)
            Me.ExDate2KryptonTextBox.Name = "ExDate2KryptonTextBox"
            Me.ExDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExDate2KryptonTextBox.TabIndex = 28
            Me.ExDate2KryptonTextBox.Tag = ""
            '
            'ExDate3KryptonTextBox
            '
            Me.ExDate3KryptonTextBox.AllowDrag = False
            Me.ExDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExDate3KryptonTextBox.Location = New System.Drawing.Point(642, 335)
            Me.ExDate3KryptonTextBox.Name = "ExDate3KryptonTextBox"
            Me.ExDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExDate3KryptonTextBox.TabIndex = 29
            Me.ExDate3KryptonTextBox.Tag = ""
            '
            'ExDate4KryptonTextBox
            '
            Me.ExDate4KryptonTextBox.AllowDrag = False
            Me.ExDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExDate4KryptonTextBox.Location = New System.Drawing.Point(642, 363)
            Me.ExDate4KryptonTextBox.Name = "ExDate4KryptonTextBox"
            Me.ExDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExDate4KryptonTextBox.TabIndex = 30
            Me.ExDate4KryptonTextBox.Tag = ""
            '
            'ExDate5KryptonTextBox
            '
            Me.ExDate5KryptonTextBox.AllowDrag = False
            Me.ExDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExDate5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExDate5KryptonTextBox.Location = New System.Drawing.Point(642, 391)
            Me.ExDate5KryptonTextBox.Name = "ExDate5KryptonTextBox"
            Me.ExDate5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExDate5KryptonTextBox.TabIndex = 31
            Me.ExDate5KryptonTextBox.Tag = ""
            '
            'ExVal1KryptonTextBox
            '
            Me.ExVal1KryptonTextBox.AllowDrag = False
            Me.ExVal1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExVal1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExVal1KryptonTextBox.Location = New System.Drawing.Point(642, 419)
            Me.ExVal1KryptonTextBox.Name = "ExVal1KryptonTextBox"
            Me.ExVal1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExVal1KryptonTextBox.TabIndex = 32
            '
            'ExVal2KryptonTextBox
            '
            Me.ExVal2KryptonTextBox.AllowDrag = False
            Me.ExVal2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExVal2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExVal2KryptonTextBox.Location = New System.Drawing.Point(642, 447)
            Me.ExVal2KryptonTextBox.Name = "ExVal2KryptonTextBox"
            Me.ExVal2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExVal2KryptonTextBox.TabIndex = 33
            '
            'ExVal3KryptonTextBox
            '
            Me.ExVal3KryptonTextBox.AllowDrag = False
            Me.ExVal3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExVal3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExVal3KryptonTextBox.Location = New System.Drawing.Point(642, 475)
            Me.ExVal3KryptonTextBox.Name = "ExVal3KryptonTextBox"
            Me.ExVal3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExVal3KryptonTextBox.TabIndex = 34
            '
            'ExVal4KryptonTextBox
            '
            Me.ExVal4KryptonTextBox.AllowDrag = False
            Me.ExVal4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExVal4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExVal4KryptonTextBox.Location = New System.Drawing.Point(642, 503)
            Me.ExVal4KryptonTextBox.Name = "ExVal4KryptonTextBox"
            Me.ExVal4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExVal4KryptonTextBox.TabIndex = 35
            '
            'ExVal5KryptonTextBox
            '
            Me.ExVal5KryptonTextBox.AllowDrag = False
            Me.ExVal5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExVal5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExVal5KryptonTextBox.Location = New System.Drawing.Point(642, 531)
            Me.ExVal5KryptonTextBox.Name = "ExVal5KryptonTextBox"
            Me.ExVal5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ExVal5KryptonTextBox.TabIndex = 36
            '
            'ExText1KryptonTextBox
            '
            Me.ExText1KryptonTextBox.AllowDrag = False
            Me.ExText1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExText1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExText1KryptonTextBox.Location = New System.Drawing.Point(148, 560)
            Me.ExText1KryptonTextBox.Name = "ExText1KryptonTextBox"
            Me.ExText1KryptonTextBox.Size = New System.Drawing.Size(783, 22)
            Me.ExText1KryptonTextBox.TabIndex = 25
            '
            'ExText2KryptonTextBox
            '
            Me.ExText2KryptonTextBox.AllowDrag = False
            Me.ExText2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ExText2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ExText2KryptonTextBox.Location = New System.Drawing.Point(148, 588)
            Me.ExText2KryptonTextBox.Name = "ExText2KryptonTextBox"
            Me.ExText2KryptonTextBox.Size = New System.Drawing.Size(783, 22)
            Me.ExText2KryptonTextBox.TabIndex = 26
            '
            'readonly1
            '
            Me.readonly1.Controls.Add(Me.StatusKryptonTextBox)
            Me.readonly1.Location = New System.Drawing.Point(844, 3)
            Me.readonly1.Name = "readonly1"
            Me.readonly1.Size = New System.Drawing.Size(99, 36)
            Me.readonly1.TabIndex = 4
            '
            'QueryLink11
            '
            Me.QueryLink11.AutoSize = True
            Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
            Me.QueryLink11.DescriptionTextBox = Nothing
            Me.QueryLink11.LinkLabel = Me.AnalM9Label
            Me.QueryLink11.LinkSourceCode = "M9"
            Me.QueryLink11.LinkTextBox = Me.AnalM9KryptonTextBox
            Me.QueryLink11.Location = New System.Drawing.Point(255, 533)
            Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink11.Name = "QueryLink11"
            Me.QueryLink11.Prompt = "Select Analysis Code"
            Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink11.TabIndex = 81
            Me.QueryLink11.TabStop = False
            '
            'QueryLink10
            '
            Me.QueryLink10.AutoSize = True
            Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
            Me.QueryLink10.DescriptionTextBox = Nothing
            Me.QueryLink10.LinkLabel = Me.AnalM8Label
            Me.QueryLink10.LinkSourceCode = "M8"
            Me.QueryLink10.LinkTextBox = Me.AnalM8KryptonTextBox
            Me.QueryLink10.Location = New System.Drawing.Point(255, 502)
            Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink10.Name = "QueryLink10"
            Me.QueryLink10.Prompt = "Select Analysis Code"
            Me.QueryLink10.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink10.TabIndex = 84
            Me.QueryLink10.TabStop = False
            '
            'QueryLink9
            '
            Me.QueryLink9.AutoSize = True
            Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
            Me.QueryLink9.DescriptionTextBox = Nothing
            Me.QueryLink9.LinkLabel = Me.AnalM7Label
            Me.QueryLink9.LinkSourceCode = "M7"
            Me.QueryLink9.LinkTextBox = Me.AnalM7KryptonTextBox
            Me.QueryLink9.Location = New System.Drawing.Point(255, 475)
            Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink9.Name = "QueryLink9"
            Me.QueryLink9.Prompt = "Select Analysis Code"
            Me.QueryLink9.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink9.TabIndex = 85
            Me.QueryLink9.TabStop = False
            '
            'QueryLink8
            '
            Me.QueryLink8.AutoSize = True
            Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
            Me.QueryLink8.DescriptionTextBox = Nothing
            Me.QueryLink8.LinkLabel = Me.AnalM6Label
            Me.QueryLink8.LinkSourceCode = "M6"
            Me.QueryLink8.LinkTextBox = Me.AnalM6KryptonTextBox
            Me.QueryLink8.Location = New System.Drawing.Point(255, 447)
            Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink8.Name = "QueryLink8"
            Me.QueryLink8.Prompt = "Select Analysis Code"
            Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink8.TabIndex = 82
            Me.QueryLink8.TabStop = False
            '
            'QueryLink7
            '
            Me.QueryLink7.AutoSize = True
            Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink7.DescriptionLabel = Me.KryptonLabel6
            Me.QueryLink7.DescriptionTextBox = Nothing
            Me.QueryLink7.LinkLabel = Me.AnalM5Label
            Me.QueryLink7.LinkSourceCode = "M5"
            Me.QueryLink7.LinkTextBox = Me.AnalM5KryptonTextBox
            Me.QueryLink7.Location = New System.Drawing.Point(255, 419)
            Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink7.Name = "QueryLink7"
            Me.QueryLink7.Prompt = "Select Analysis Code"
            Me.QueryLink7.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink7.TabIndex = 83
            Me.QueryLink7.TabStop = False
            '
            'QueryLink6
            '
            Me.QueryLink6.AutoSize = True
            Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink6.DescriptionLabel = Me.KryptonLabel5
            Me.QueryLink6.DescriptionTextBox = Nothing
            Me.QueryLink6.LinkLabel = Me.AnalM4Label
            Me.QueryLink6.LinkSourceCode = "M4"
            Me.QueryLink6.LinkTextBox = Me.AnalM4KryptonTextBox
            Me.QueryLink6.Location = New System.Drawing.Point(255, 391)
            Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink6.Name = "QueryLink6"
            Me.QueryLink6.Prompt = "Select Analysis Code"
            Me.QueryLink6.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink6.TabIndex = 86
            Me.QueryLink6.TabStop = False
            '
            'QueryLink5
            '
            Me.QueryLink5.AutoSize = True
            Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink5.DescriptionLabel = Me.KryptonLabel4
            Me.QueryLink5.DescriptionTextBox = Nothing
            Me.QueryLink5.LinkLabel = Me.AnalM3Label
            Me.QueryLink5.LinkSourceCode = "M3"
            Me.QueryLink5.LinkTextBox = Me.AnalM3KryptonTextBox
            Me.QueryLink5.Location = New System.Drawing.Point(255, 363)
            Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink5.Name = "QueryLink5"
            Me.QueryLink5.Prompt = "Select Analysis Code"
            Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink5.TabIndex = 89
            Me.QueryLink5.TabStop = False
            '
            'QueryLink4
            '
            Me.QueryLink4.AutoSize = True
            Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
            Me.QueryLink4.DescriptionTextBox = Nothing
            Me.QueryLink4.LinkLabel = Me.AnalM2Label
            Me.QueryLink4.LinkSourceCode = "M2"
            Me.QueryLink4.LinkTextBox = Me.AnalM2KryptonTextBox
            Me.QueryLink4.Location = New System.Drawing.Point(255, 335)
            Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink4.Name = "QueryLink4"
            Me.QueryLink4.Prompt = "Select Analysis Code"
            Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink4.TabIndex = 90
            Me.QueryLink4.TabStop = False
            '
            'QueryLink3
            '
            Me.QueryLink3.AutoSize = True
            Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
            Me.QueryLink3.DescriptionTextBox = Nothing
            Me.QueryLink3.LinkLabel = Me.AnalM1Label
            Me.QueryLink3.LinkSourceCode = "M1"
            Me.QueryLink3.LinkTextBox = Me.AnalM1KryptonTextBox
            Me.QueryLink3.Location = New System.Drawing.Point(255, 307)
            Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink3.Name = "QueryLink3"
            Me.QueryLink3.Prompt = "Select Analysis Code"
            Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink3.TabIndex = 87
            Me.QueryLink3.TabStop = False
            '
            'QueryLink2
            '
            Me.QueryLink2.AutoSize = True
            Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
            Me.QueryLink2.DescriptionTextBox = Nothing
            Me.QueryLink2.LinkLabel = Me.AnalM0Label
            Me.QueryLink2.LinkSourceCode = "M0"
            Me.QueryLink2.LinkTextBox = Me.AnalM0KryptonTextBox
            Me.QueryLink2.Location = New System.Drawing.Point(255, 281)
            Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink2.Name = "QueryLink2"
            Me.QueryLink2.Prompt = "Select Analysis Code"
            Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
            Me.QueryLink2.TabIndex = 88
            Me.QueryLink2.TabStop = False
            '
            'CalendarLink1
            '
            Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink1.DateTextBox = Me.OrderDateKryptonTextBox
            Me.CalendarLink1.LinkLabel = Nothing
            Me.CalendarLink1.Location = New System.Drawing.Point(517, 43)
            Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink1.Name = "CalendarLink1"
            Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink1.TabIndex = 91
            Me.CalendarLink1.TabStop = False
            '
            'CalendarLink2
            '
            Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink2.DateTextBox = Me.PayDateKryptonTextBox
            Me.CalendarLink2.LinkLabel = Nothing
            Me.CalendarLink2.Location = New System.Drawing.Point(928, 134)
            Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink2.Name = "CalendarLink2"
            Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink2.TabIndex = 91
            Me.CalendarLink2.TabStop = False
            '
            'CalendarLink3
            '
            Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink3.DateTextBox = Me.DelDateKryptonTextBox
            Me.CalendarLink3.LinkLabel = Nothing
            Me.CalendarLink3.Location = New System.Drawing.Point(223, 134)
            Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink3.Name = "CalendarLink3"
            Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink3.TabIndex = 91
            Me.CalendarLink3.TabStop = False
            '
            'CalendarLink4
            '
            Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink4.DateTextBox = Me.ExDate1KryptonTextBox
            Me.CalendarLink4.LinkLabel = Nothing
            Me.CalendarLink4.Location = New System.Drawing.Point(742, 279)
            Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink4.Name = "CalendarLink4"
            Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink4.TabIndex = 91
            Me.CalendarLink4.TabStop = False
            '
            'CalendarLink5
            '
            Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink5.DateTextBox = Me.ExDate2KryptonTextBox
            Me.CalendarLink5.LinkLabel = Nothing
            Me.CalendarLink5.Location = New System.Drawing.Point(742, 307)
            Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink5.Name = "CalendarLink5"
            Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink5.TabIndex = 91
            Me.CalendarLink5.TabStop = False
            '
            'CalendarLink6
            '
            Me.CalendarLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink6.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink6.DateTextBox = Me.ExDate3KryptonTextBox
            Me.CalendarLink6.LinkLabel = Nothing
            Me.CalendarLink6.Location = New System.Drawing.Point(742, 335)
            Me.CalendarLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink6.Name = "CalendarLink6"
            Me.CalendarLink6.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink6.TabIndex = 91
            Me.CalendarLink6.TabStop = False
            '
            'CalendarLink7
            '
            Me.CalendarLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink7.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink7.DateTextBox = Me.ExDate4KryptonTextBox
            Me.CalendarLink7.LinkLabel = Nothing
            Me.CalendarLink7.Location = New System.Drawing.Point(742, 363)
            Me.CalendarLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink7.Name = "CalendarLink7"
            Me.CalendarLink7.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink7.TabIndex = 91
            Me.CalendarLink7.TabStop = False
            '
            'CalendarLink8
            '
            Me.CalendarLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.CalendarLink8.BackColor = System.Drawing.Color.Transparent
            Me.CalendarLink8.DateTextBox = Me.ExDate5KryptonTextBox
            Me.CalendarLink8.LinkLabel = Nothing
            Me.CalendarLink8.Location = New System.Drawing.Point(742, 391)
            Me.CalendarLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.CalendarLink8.Name = "CalendarLink8"
            Me.CalendarLink8.Size = New System.Drawing.Size(22, 22)
            Me.CalendarLink8.TabIndex = 91
            Me.CalendarLink8.TabStop = False
            '
            'QueryLink12
            '
            Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink12.DescriptionLabel = Nothing
            Me.QueryLink12.DescriptionTextBox = Me.DelivAddressKryptonTextBox
            Me.QueryLink12.LinkLabel = Nothing
            Me.QueryLink12.LinkSourceCode = "NA"
            Me.QueryLink12.LinkTextBox = Me.DelivAddKryptonTextBox
            Me.QueryLink12.Location = New System.Drawing.Point(225, 160)
            Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink12.Name = "QueryLink12"
            Me.QueryLink12.Prompt = ""
            Me.QueryLink12.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink12.TabIndex = 92
            '
            'QueryLink1
            '
            Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink1.DescriptionLabel = Me.KryptonLabel11
            Me.QueryLink1.DescriptionTextBox = Nothing
            Me.QueryLink1.LinkLabel = Nothing
            Me.QueryLink1.LinkSourceCode = "NA"
            Me.QueryLink1.LinkTextBox = Me.ExCustCode1KryptonTextBox
            Me.QueryLink1.Location = New System.Drawing.Point(225, 187)
            Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink1.Name = "QueryLink1"
            Me.QueryLink1.Prompt = ""
            Me.QueryLink1.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink1.TabIndex = 92
            '
            'QueryLink13
            '
            Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink13.DescriptionLabel = Me.KryptonLabel12
            Me.QueryLink13.DescriptionTextBox = Nothing
            Me.QueryLink13.LinkLabel = Nothing
            Me.QueryLink13.LinkSourceCode = "NA"
            Me.QueryLink13.LinkTextBox = Me.ExCustCode2KryptonTextBox
            Me.QueryLink13.Location = New System.Drawing.Point(746, 190)
            Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink13.Name = "QueryLink13"
            Me.QueryLink13.Prompt = ""
            Me.QueryLink13.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink13.TabIndex = 92
            '
            'TransRefKryptonTextBox
            '
            Me.TransRefKryptonTextBox.AllowDrag = False
            Me.TransRefKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "TransRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.TransRefKryptonTextBox.Location = New System.Drawing.Point(18, 6)
            Me.TransRefKryptonTextBox.Name = "TransRefKryptonTextBox"
            Me.TransRefKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.TransRefKryptonTextBox.TabIndex = 0
            '
            'key
            '
            Me.key.Controls.Add(Me.TransRefKryptonTextBox)
            Me.key.Location = New System.Drawing.Point(617, 4)
            Me.key.Name = "key"
            Me.key.Size = New System.Drawing.Size(125, 31)
            Me.key.TabIndex = 3
            '
            'QueryLink14
            '
            Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink14.DescriptionLabel = Me.KryptonLabel13
            Me.QueryLink14.DescriptionTextBox = Nothing
            Me.QueryLink14.LinkLabel = Nothing
            Me.QueryLink14.LinkSourceCode = "CL"
            Me.QueryLink14.LinkTextBox = Me.CustCodeKryptonTextBox
            Me.QueryLink14.Location = New System.Drawing.Point(225, 107)
            Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink14.Name = "QueryLink14"
            Me.QueryLink14.Prompt = ""
            Me.QueryLink14.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink14.TabIndex = 92
            '
            'TransCodeKryptonTextBox
            '
            Me.TransCodeKryptonTextBox.AllowDrag = False
            Me.TransCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
            Me.TransCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "TransCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.TransCodeKryptonTextBox.Location = New System.Drawing.Point(123, 10)
            Me.TransCodeKryptonTextBox.MaxLength = 5
            Me.TransCodeKryptonTextBox.Name = "TransCodeKryptonTextBox"
            Me.TransCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.TransCodeKryptonTextBox.TabIndex = 0
            '
            'QueryLink15
            '
            Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink15.DescriptionLabel = Me.KryptonLabel14
            Me.QueryLink15.DescriptionTextBox = Nothing
            Me.QueryLink15.LinkLabel = Nothing
            Me.QueryLink15.LinkSourceCode = "SD"
            Me.QueryLink15.LinkTextBox = Me.TransCodeKryptonTextBox
            Me.QueryLink15.Location = New System.Drawing.Point(230, 4)
            Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink15.Name = "QueryLink15"
            Me.QueryLink15.Prompt = ""
            Me.QueryLink15.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink15.TabIndex = 92
            '
            'ConvCodeKryptonTextBox
            '
            Me.ConvCodeKryptonTextBox.AllowDrag = False
            Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(123, 73)
            Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
            Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.ConvCodeKryptonTextBox.TabIndex = 3
            '
            'QueryLink16
            '
            Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink16.DescriptionLabel = Me.KryptonLabel15
            Me.QueryLink16.DescriptionTextBox = Nothing
            Me.QueryLink16.LinkLabel = Nothing
            Me.QueryLink16.LinkSourceCode = "CN"
            Me.QueryLink16.LinkTextBox = Me.ConvCodeKryptonTextBox
            Me.QueryLink16.Location = New System.Drawing.Point(225, 72)
            Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink16.Name = "QueryLink16"
            Me.QueryLink16.Prompt = ""
            Me.QueryLink16.Size = New System.Drawing.Size(23, 25)
            Me.QueryLink16.TabIndex = 92
            '
            'SOHUI
            '
            Me.Size = New System.Drawing.Size(973, 719)
            Me.WP.ResumeLayout(False)
            Me.Part.ResumeLayout(False)
            CType(Me.SOHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
            Me.readonly1.ResumeLayout(False)
            Me.key.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
    End Class
End Namespace
