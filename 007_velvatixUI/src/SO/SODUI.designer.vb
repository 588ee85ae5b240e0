Namespace SO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SODUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LocationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransRefLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransLineLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitSaleLabel = New Gizmox.WebGUI.Forms.Label()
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
        Me.SaleQtyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StkQtyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CustCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OrderNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OrderDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DelDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value9Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value10Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value11Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value12Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value13Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value14Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value15Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value16Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value17Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value18Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value19Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value20Label = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.OrderDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SOHInfoBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.OrderNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CustCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransLineKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SODBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.TransRefKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.labCustName = New Gizmox.WebGUI.Forms.Label()
        Me.ItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LocationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitSaleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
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
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.SaleQtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StkQtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.readonly3 = New Gizmox.WebGUI.Forms.Panel()
        Me.OnOrderTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OnOrderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ItemBalanceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemBalanceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DelDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.readonly1.SuspendLayout()
        CType(Me.SOHInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SODBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly3.SuspendLayout()
        Me.SuspendLayout()
        'WP
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.DelDateLabel)
        Me.WP.Controls.Add(Me.DelDateKryptonTextBox)
        Me.WP.Controls.Add(Me.readonly3)
        Me.WP.Controls.Add(Me.ItemBalanceLabel)
        Me.WP.Controls.Add(Me.ConvCodeLabel)
        Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.Value20Label)
        Me.WP.Controls.Add(Me.Value20KryptonTextBox)
        Me.WP.Controls.Add(Me.Value19Label)
        Me.WP.Controls.Add(Me.Value19KryptonTextBox)
        Me.WP.Controls.Add(Me.Value18Label)
        Me.WP.Controls.Add(Me.Value18KryptonTextBox)
        Me.WP.Controls.Add(Me.Value17Label)
        Me.WP.Controls.Add(Me.Value17KryptonTextBox)
        Me.WP.Controls.Add(Me.Value16Label)
        Me.WP.Controls.Add(Me.Value8KryptonTextBox)
        Me.WP.Controls.Add(Me.Value8Label)
        Me.WP.Controls.Add(Me.Value16KryptonTextBox)
        Me.WP.Controls.Add(Me.Value15Label)
        Me.WP.Controls.Add(Me.Value15KryptonTextBox)
        Me.WP.Controls.Add(Me.Value14Label)
        Me.WP.Controls.Add(Me.Value14KryptonTextBox)
        Me.WP.Controls.Add(Me.Value13Label)
        Me.WP.Controls.Add(Me.Value13KryptonTextBox)
        Me.WP.Controls.Add(Me.Value12Label)
        Me.WP.Controls.Add(Me.Value12KryptonTextBox)
        Me.WP.Controls.Add(Me.Value11Label)
        Me.WP.Controls.Add(Me.Value11KryptonTextBox)
        Me.WP.Controls.Add(Me.Value10Label)
        Me.WP.Controls.Add(Me.Value10KryptonTextBox)
        Me.WP.Controls.Add(Me.Value9Label)
        Me.WP.Controls.Add(Me.Value9KryptonTextBox)
        Me.WP.Controls.Add(Me.Value7Label)
        Me.WP.Controls.Add(Me.Value7KryptonTextBox)
        Me.WP.Controls.Add(Me.Value6Label)
        Me.WP.Controls.Add(Me.Value6KryptonTextBox)
        Me.WP.Controls.Add(Me.Value5Label)
        Me.WP.Controls.Add(Me.Value5KryptonTextBox)
        Me.WP.Controls.Add(Me.Value4Label)
        Me.WP.Controls.Add(Me.Value4KryptonTextBox)
        Me.WP.Controls.Add(Me.Value3Label)
        Me.WP.Controls.Add(Me.Value3KryptonTextBox)
        Me.WP.Controls.Add(Me.Value2Label)
        Me.WP.Controls.Add(Me.Value2KryptonTextBox)
        Me.WP.Controls.Add(Me.Value1Label)
        Me.WP.Controls.Add(Me.Value1KryptonTextBox)
        Me.WP.Controls.Add(Me.StkQtyLabel)
        Me.WP.Controls.Add(Me.StkQtyKryptonTextBox)
        Me.WP.Controls.Add(Me.SaleQtyLabel)
        Me.WP.Controls.Add(Me.SaleQtyKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.QueryLink1)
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
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.KryptonLabel1)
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
        Me.WP.Controls.Add(Me.UnitSaleLabel)
        Me.WP.Controls.Add(Me.UnitSaleKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.LocationLabel)
        Me.WP.Controls.Add(Me.LocationKryptonTextBox)
        Me.WP.Controls.Add(Me.ItemCodeLabel)
        Me.WP.Controls.Add(Me.ItemCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Size = New System.Drawing.Size(882, 643)
        'Part
        Me.Part.Size = New System.Drawing.Size(884, 720)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        'ItemCodeLabel
        Me.ItemCodeLabel.AutoSize = True
        Me.ItemCodeLabel.Location = New System.Drawing.Point(19, 86)
        Me.ItemCodeLabel.Name = "ItemCodeLabel"
        Me.ItemCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.ItemCodeLabel.TabIndex = 1
        Me.ItemCodeLabel.Text = "Item Code:"
        'LocationLabel
        Me.LocationLabel.AutoSize = True
        Me.LocationLabel.Location = New System.Drawing.Point(19, 114)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(55, 19)
        Me.LocationLabel.TabIndex = 3
        Me.LocationLabel.Text = "Location:"
        'TransRefLabel
        Me.TransRefLabel.Location = New System.Drawing.Point(679, 13)
        Me.TransRefLabel.Name = "TransRefLabel"
        Me.TransRefLabel.Size = New System.Drawing.Size(59, 19)
        Me.TransRefLabel.TabIndex = 0
        Me.TransRefLabel.Text = "Trans Ref:"
        'TransLineLabel
        Me.TransLineLabel.Location = New System.Drawing.Point(679, 41)
        Me.TransLineLabel.Name = "TransLineLabel"
        Me.TransLineLabel.Size = New System.Drawing.Size(63, 19)
        Me.TransLineLabel.TabIndex = 2
        Me.TransLineLabel.Text = "Trans Line:"
        'UnitSaleLabel
        Me.UnitSaleLabel.Location = New System.Drawing.Point(318, 194)
        Me.UnitSaleLabel.Name = "UnitSaleLabel"
        Me.UnitSaleLabel.Size = New System.Drawing.Size(57, 19)
        Me.UnitSaleLabel.TabIndex = 6
        Me.UnitSaleLabel.Text = "Unit Sale:"
        'AnalM0Label
        Me.AnalM0Label.Location = New System.Drawing.Point(19, 453)
        Me.AnalM0Label.Name = "AnalM0Label"
        Me.AnalM0Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM0Label.TabIndex = 8
        Me.AnalM0Label.Text = "Anal M0:"
        'AnalM1Label
        Me.AnalM1Label.Location = New System.Drawing.Point(19, 481)
        Me.AnalM1Label.Name = "AnalM1Label"
        Me.AnalM1Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM1Label.TabIndex = 10
        Me.AnalM1Label.Text = "Anal M1:"
        'AnalM2Label
        Me.AnalM2Label.Location = New System.Drawing.Point(19, 512)
        Me.AnalM2Label.Name = "AnalM2Label"
        Me.AnalM2Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM2Label.TabIndex = 12
        Me.AnalM2Label.Text = "Anal M2:"
        'AnalM3Label
        Me.AnalM3Label.Location = New System.Drawing.Point(19, 538)
        Me.AnalM3Label.Name = "AnalM3Label"
        Me.AnalM3Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM3Label.TabIndex = 14
        Me.AnalM3Label.Text = "Anal M3:"
        'AnalM4Label
        Me.AnalM4Label.Location = New System.Drawing.Point(19, 568)
        Me.AnalM4Label.Name = "AnalM4Label"
        Me.AnalM4Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM4Label.TabIndex = 16
        Me.AnalM4Label.Text = "Anal M4:"
        'AnalM5Label
        Me.AnalM5Label.Location = New System.Drawing.Point(512, 453)
        Me.AnalM5Label.Name = "AnalM5Label"
        Me.AnalM5Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM5Label.TabIndex = 18
        Me.AnalM5Label.Text = "Anal M5:"
        'AnalM6Label
        Me.AnalM6Label.Location = New System.Drawing.Point(511, 481)
        Me.AnalM6Label.Name = "AnalM6Label"
        Me.AnalM6Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM6Label.TabIndex = 20
        Me.AnalM6Label.Text = "Anal M6:"
        'AnalM7Label
        Me.AnalM7Label.Location = New System.Drawing.Point(511, 509)
        Me.AnalM7Label.Name = "AnalM7Label"
        Me.AnalM7Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM7Label.TabIndex = 22
        Me.AnalM7Label.Text = "Anal M7:"
        'AnalM8Label
        Me.AnalM8Label.Location = New System.Drawing.Point(511, 537)
        Me.AnalM8Label.Name = "AnalM8Label"
        Me.AnalM8Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM8Label.TabIndex = 24
        Me.AnalM8Label.Text = "Anal M8:"
        'AnalM9Label
        Me.AnalM9Label.Location = New System.Drawing.Point(511, 565)
        Me.AnalM9Label.Name = "AnalM9Label"
        Me.AnalM9Label.Size = New System.Drawing.Size(54, 19)
        Me.AnalM9Label.TabIndex = 26
        Me.AnalM9Label.Text = "Anal M9:"
        'KryptonLabel10
        Me.KryptonLabel10.Location = New System.Drawing.Point(791, 567)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 94
        Me.KryptonLabel10.Text = "..."
        'KryptonLabel9
        Me.KryptonLabel9.Location = New System.Drawing.Point(791, 536)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 95
        Me.KryptonLabel9.Text = "..."
        'KryptonLabel8
        Me.KryptonLabel8.Location = New System.Drawing.Point(791, 509)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 93
        Me.KryptonLabel8.Text = "..."
        'KryptonLabel7
        Me.KryptonLabel7.Location = New System.Drawing.Point(791, 481)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 91
        Me.KryptonLabel7.Text = "..."
        'KryptonLabel6
        Me.KryptonLabel6.Location = New System.Drawing.Point(791, 453)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 92
        Me.KryptonLabel6.Text = "..."
        'KryptonLabel5
        Me.KryptonLabel5.Location = New System.Drawing.Point(290, 565)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(194, 19)
        Me.KryptonLabel5.TabIndex = 96
        Me.KryptonLabel5.Text = "..."
        'KryptonLabel4
        Me.KryptonLabel4.Location = New System.Drawing.Point(290, 537)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(194, 19)
        Me.KryptonLabel4.TabIndex = 99
        Me.KryptonLabel4.Text = "..."
        'KryptonLabel3
        Me.KryptonLabel3.Location = New System.Drawing.Point(290, 509)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(194, 19)
        Me.KryptonLabel3.TabIndex = 100
        Me.KryptonLabel3.Text = "..."
        'KryptonLabel2
        Me.KryptonLabel2.Location = New System.Drawing.Point(290, 481)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(194, 19)
        Me.KryptonLabel2.TabIndex = 97
        Me.KryptonLabel2.Text = "..."
        'KryptonLabel1
        Me.KryptonLabel1.Location = New System.Drawing.Point(290, 455)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(194, 19)
        Me.KryptonLabel1.TabIndex = 98
        Me.KryptonLabel1.Text = "..."
        'KryptonLabel11
        Me.KryptonLabel11.Location = New System.Drawing.Point(324, 111)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 98
        Me.KryptonLabel11.Text = "..."
        'SaleQtyLabel
        Me.SaleQtyLabel.AutoSize = True
        Me.SaleQtyLabel.Location = New System.Drawing.Point(19, 194)
        Me.SaleQtyLabel.Name = "SaleQtyLabel"
        Me.SaleQtyLabel.Size = New System.Drawing.Size(54, 19)
        Me.SaleQtyLabel.TabIndex = 111
        Me.SaleQtyLabel.Text = "Sale Qty:"
        'StkQtyLabel
        Me.StkQtyLabel.Location = New System.Drawing.Point(597, 194)
        Me.StkQtyLabel.Name = "StkQtyLabel"
        Me.StkQtyLabel.Size = New System.Drawing.Size(49, 19)
        Me.StkQtyLabel.TabIndex = 112
        Me.StkQtyLabel.Text = "Stk Qty:"
        'CustCodeLabel
        Me.CustCodeLabel.Location = New System.Drawing.Point(19, 44)
        Me.CustCodeLabel.Name = "CustCodeLabel"
        Me.CustCodeLabel.Size = New System.Drawing.Size(64, 19)
        Me.CustCodeLabel.TabIndex = 4
        Me.CustCodeLabel.Text = "Cust Code:"
        'OrderNoLabel
        Me.OrderNoLabel.Location = New System.Drawing.Point(19, 13)
        Me.OrderNoLabel.Name = "OrderNoLabel"
        Me.OrderNoLabel.Size = New System.Drawing.Size(60, 19)
        Me.OrderNoLabel.TabIndex = 6
        Me.OrderNoLabel.Text = "Order No:"
        'OrderDateLabel
        Me.OrderDateLabel.Location = New System.Drawing.Point(318, 13)
        Me.OrderDateLabel.Name = "OrderDateLabel"
        Me.OrderDateLabel.Size = New System.Drawing.Size(68, 19)
        Me.OrderDateLabel.TabIndex = 8
        Me.OrderDateLabel.Text = "Order Date:"
        'ConvCodeLabel
        Me.ConvCodeLabel.Location = New System.Drawing.Point(597, 114)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 134
        Me.ConvCodeLabel.Text = "Conv Code:"
        'DelDateLabel
        Me.DelDateLabel.Location = New System.Drawing.Point(598, 144)
        Me.DelDateLabel.Name = "DelDateLabel"
        Me.DelDateLabel.Size = New System.Drawing.Size(56, 19)
        Me.DelDateLabel.TabIndex = 136
        Me.DelDateLabel.Text = "Del Date:"
        'Value1Label
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(32, 232)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 113
        Me.Value1Label.Text = "Value1:"
        'Value2Label
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(32, 260)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 114
        Me.Value2Label.Text = "Value2:"
        'Value3Label
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(32, 288)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 115
        Me.Value3Label.Text = "Value3:"
        'Value4Label
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(32, 316)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 116
        Me.Value4Label.Text = "Value4:"
        'Value5Label
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(32, 344)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 117
        Me.Value5Label.Text = "Value5:"
        'Value6Label
        Me.Value6Label.AutoSize = True
        Me.Value6Label.Location = New System.Drawing.Point(32, 372)
        Me.Value6Label.Name = "Value6Label"
        Me.Value6Label.Size = New System.Drawing.Size(47, 19)
        Me.Value6Label.TabIndex = 118
        Me.Value6Label.Text = "Value6:"
        'Value7Label
        Me.Value7Label.AutoSize = True
        Me.Value7Label.Location = New System.Drawing.Point(32, 400)
        Me.Value7Label.Name = "Value7Label"
        Me.Value7Label.Size = New System.Drawing.Size(47, 19)
        Me.Value7Label.TabIndex = 119
        Me.Value7Label.Text = "Value7:"
        'Value8Label
        Me.Value8Label.Location = New System.Drawing.Point(318, 232)
        Me.Value8Label.Name = "Value8Label"
        Me.Value8Label.Size = New System.Drawing.Size(47, 19)
        Me.Value8Label.TabIndex = 120
        Me.Value8Label.Text = "Value8:"
        'Value9Label
        Me.Value9Label.Location = New System.Drawing.Point(318, 260)
        Me.Value9Label.Name = "Value9Label"
        Me.Value9Label.Size = New System.Drawing.Size(47, 19)
        Me.Value9Label.TabIndex = 121
        Me.Value9Label.Text = "Value9:"
        'Value10Label
        Me.Value10Label.Location = New System.Drawing.Point(318, 288)
        Me.Value10Label.Name = "Value10Label"
        Me.Value10Label.Size = New System.Drawing.Size(53, 19)
        Me.Value10Label.TabIndex = 122
        Me.Value10Label.Text = "Value10:"
        'Value11Label
        Me.Value11Label.Location = New System.Drawing.Point(318, 316)
        Me.Value11Label.Name = "Value11Label"
        Me.Value11Label.Size = New System.Drawing.Size(53, 19)
        Me.Value11Label.TabIndex = 123
        Me.Value11Label.Text = "Value11:"
        'Value12Label
        Me.Value12Label.Location = New System.Drawing.Point(318, 344)
        Me.Value12Label.Name = "Value12Label"
        Me.Value12Label.Size = New System.Drawing.Size(53, 19)
        Me.Value12Label.TabIndex = 124
        Me.Value12Label.Text = "Value12:"
        'Value13Label
        Me.Value13Label.Location = New System.Drawing.Point(318, 372)
        Me.Value13Label.Name = "Value13Label"
        Me.Value13Label.Size = New System.Drawing.Size(53, 19)
        Me.Value13Label.TabIndex = 125
        Me.Value13Label.Text = "Value13:"
        'Value14Label
        Me.Value14Label.Location = New System.Drawing.Point(318, 400)
        Me.Value14Label.Name = "Value14Label"
        Me.Value14Label.Size = New System.Drawing.Size(53, 19)
        Me.Value14Label.TabIndex = 126
        Me.Value14Label.Text = "Value14:"
        'Value15Label
        Me.Value15Label.Location = New System.Drawing.Point(597, 232)
        Me.Value15Label.Name = "Value15Label"
        Me.Value15Label.Size = New System.Drawing.Size(53, 19)
        Me.Value15Label.TabIndex = 127
        Me.Value15Label.Text = "Value15:"
        'Value16Label
        Me.Value16Label.Location = New System.Drawing.Point(597, 260)
        Me.Value16Label.Name = "Value16Label"
        Me.Value16Label.Size = New System.Drawing.Size(53, 19)
        Me.Value16Label.TabIndex = 128
        Me.Value16Label.Text = "Value16:"
        'Value17Label
        Me.Value17Label.Location = New System.Drawing.Point(597, 288)
        Me.Value17Label.Name = "Value17Label"
        Me.Value17Label.Size = New System.Drawing.Size(53, 19)
        Me.Value17Label.TabIndex = 129
        Me.Value17Label.Text = "Value17:"
        'Value18Label
        Me.Value18Label.Location = New System.Drawing.Point(597, 316)
        Me.Value18Label.Name = "Value18Label"
        Me.Value18Label.Size = New System.Drawing.Size(53, 19)
        Me.Value18Label.TabIndex = 130
        Me.Value18Label.Text = "Value18:"
        'Value19Label
        Me.Value19Label.Location = New System.Drawing.Point(597, 347)
        Me.Value19Label.Name = "Value19Label"
        Me.Value19Label.Size = New System.Drawing.Size(53, 19)
        Me.Value19Label.TabIndex = 131
        Me.Value19Label.Text = "Value19:"
        'Value20Label
        Me.Value20Label.Location = New System.Drawing.Point(597, 375)
        Me.Value20Label.Name = "Value20Label"
        Me.Value20Label.Size = New System.Drawing.Size(53, 19)
        Me.Value20Label.TabIndex = 132
        Me.Value20Label.Text = "Value20:"
        'readonly1
        Me.readonly1.Controls.Add(Me.OrderDateLabel)
        Me.readonly1.Controls.Add(Me.OrderDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.OrderNoLabel)
        Me.readonly1.Controls.Add(Me.OrderNoKryptonTextBox)
        Me.readonly1.Controls.Add(Me.CustCodeLabel)
        Me.readonly1.Controls.Add(Me.CustCodeKryptonTextBox)
        Me.readonly1.Controls.Add(Me.TransLineLabel)
        Me.readonly1.Controls.Add(Me.TransLineKryptonTextBox)
        Me.readonly1.Controls.Add(Me.TransRefLabel)
        Me.readonly1.Controls.Add(Me.TransRefKryptonTextBox)
        Me.readonly1.Controls.Add(Me.labCustName)
        Me.readonly1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.readonly1.Location = New System.Drawing.Point(0, 0)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(916, 75)
        Me.readonly1.TabIndex = 0
        'OrderDateKryptonTextBox
        Me.OrderDateKryptonTextBox.AllowDrag = False
        Me.OrderDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHInfoBindingSource, "OrderDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OrderDateKryptonTextBox.Location = New System.Drawing.Point(434, 13)
        Me.OrderDateKryptonTextBox.Name = "OrderDateKryptonTextBox"
        Me.OrderDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.OrderDateKryptonTextBox.TabIndex = 1
        'SOHInfoBindingSource
        Me.SOHInfoBindingSource.DataSource = GetType(velvatix.BO.SO.SOHInfo)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.SOHInfoBindingSource, False)
        'OrderNoKryptonTextBox
        Me.OrderNoKryptonTextBox.AllowDrag = False
        Me.OrderNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHInfoBindingSource, "OrderNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OrderNoKryptonTextBox.Location = New System.Drawing.Point(147, 9)
        Me.OrderNoKryptonTextBox.Name = "OrderNoKryptonTextBox"
        Me.OrderNoKryptonTextBox.Size = New System.Drawing.Size(140, 26)
        Me.OrderNoKryptonTextBox.TabIndex = 0
        'CustCodeKryptonTextBox
        Me.CustCodeKryptonTextBox.AllowDrag = False
        Me.CustCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SOHInfoBindingSource, "CustCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CustCodeKryptonTextBox.Location = New System.Drawing.Point(147, 41)
        Me.CustCodeKryptonTextBox.Name = "CustCodeKryptonTextBox"
        Me.CustCodeKryptonTextBox.Size = New System.Drawing.Size(140, 22)
        Me.CustCodeKryptonTextBox.TabIndex = 2
        'TransLineKryptonTextBox
        Me.TransLineKryptonTextBox.AllowDrag = False
        Me.TransLineKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "TransLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransLineKryptonTextBox.Location = New System.Drawing.Point(816, 41)
        Me.TransLineKryptonTextBox.Name = "TransLineKryptonTextBox"
        Me.TransLineKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransLineKryptonTextBox.TabIndex = 4
        'SODBindingSource
        Me.SODBindingSource.DataSource = GetType(velvatix.BO.SO.SOD)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.SODBindingSource, True)
        'TransRefKryptonTextBox
        Me.TransRefKryptonTextBox.AllowDrag = False
        Me.TransRefKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "TransRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransRefKryptonTextBox.Location = New System.Drawing.Point(816, 13)
        Me.TransRefKryptonTextBox.Name = "TransRefKryptonTextBox"
        Me.TransRefKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransRefKryptonTextBox.TabIndex = 3
        'labCustName
        Me.labCustName.Location = New System.Drawing.Point(294, 41)
        Me.labCustName.Name = "lbCustName"
        Me.labCustName.Size = New System.Drawing.Size(18, 19)
        Me.labCustName.TabIndex = 98
        Me.labCustName.Text = "..."
        'ItemCodeKryptonTextBox
        Me.ItemCodeKryptonTextBox.AllowDrag = False
        Me.ItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeKryptonTextBox.Location = New System.Drawing.Point(147, 83)
        Me.ItemCodeKryptonTextBox.Name = "ItemCodeKryptonTextBox"
        Me.ItemCodeKryptonTextBox.Size = New System.Drawing.Size(140, 22)
        Me.ItemCodeKryptonTextBox.TabIndex = 1
        'LocationKryptonTextBox
        Me.LocationKryptonTextBox.AllowDrag = False
        Me.LocationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Location", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationKryptonTextBox.Location = New System.Drawing.Point(192, 111)
        Me.LocationKryptonTextBox.Name = "LocationKryptonTextBox"
        Me.LocationKryptonTextBox.Size = New System.Drawing.Size(95, 22)
        Me.LocationKryptonTextBox.TabIndex = 3
        'DescriptnKryptonTextBox
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(318, 83)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(598, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 2
        'UnitSaleKryptonTextBox
        Me.UnitSaleKryptonTextBox.AllowDrag = False
        Me.UnitSaleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "UnitSale", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitSaleKryptonTextBox.Location = New System.Drawing.Point(434, 194)
        Me.UnitSaleKryptonTextBox.Name = "UnitSaleKryptonTextBox"
        Me.UnitSaleKryptonTextBox.Size = New System.Drawing.Size(78, 22)
        Me.UnitSaleKryptonTextBox.TabIndex = 8
        'AnalM0KryptonTextBox
        Me.AnalM0KryptonTextBox.AllowDrag = False
        Me.AnalM0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM0KryptonTextBox.Location = New System.Drawing.Point(147, 453)
        Me.AnalM0KryptonTextBox.Name = "AnalM0KryptonTextBox"
        Me.AnalM0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM0KryptonTextBox.TabIndex = 31
        'AnalM1KryptonTextBox
        Me.AnalM1KryptonTextBox.AllowDrag = False
        Me.AnalM1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM1KryptonTextBox.Location = New System.Drawing.Point(147, 481)
        Me.AnalM1KryptonTextBox.Name = "AnalM1KryptonTextBox"
        Me.AnalM1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM1KryptonTextBox.TabIndex = 32
        'AnalM2KryptonTextBox
        Me.AnalM2KryptonTextBox.AllowDrag = False
        Me.AnalM2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM2KryptonTextBox.Location = New System.Drawing.Point(147, 509)
        Me.AnalM2KryptonTextBox.Name = "AnalM2KryptonTextBox"
        Me.AnalM2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM2KryptonTextBox.TabIndex = 33
        'AnalM3KryptonTextBox
        Me.AnalM3KryptonTextBox.AllowDrag = False
        Me.AnalM3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM3KryptonTextBox.Location = New System.Drawing.Point(147, 537)
        Me.AnalM3KryptonTextBox.Name = "AnalM3KryptonTextBox"
        Me.AnalM3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM3KryptonTextBox.TabIndex = 34
        'AnalM4KryptonTextBox
        Me.AnalM4KryptonTextBox.AllowDrag = False
        Me.AnalM4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM4KryptonTextBox.Location = New System.Drawing.Point(147, 565)
        Me.AnalM4KryptonTextBox.Name = "AnalM4KryptonTextBox"
        Me.AnalM4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM4KryptonTextBox.TabIndex = 35
        'AnalM5KryptonTextBox
        Me.AnalM5KryptonTextBox.AllowDrag = False
        Me.AnalM5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM5KryptonTextBox.Location = New System.Drawing.Point(648, 453)
        Me.AnalM5KryptonTextBox.Name = "AnalM5KryptonTextBox"
        Me.AnalM5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM5KryptonTextBox.TabIndex = 36
        'AnalM6KryptonTextBox
        Me.AnalM6KryptonTextBox.AllowDrag = False
        Me.AnalM6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM6KryptonTextBox.Location = New System.Drawing.Point(648, 481)
        Me.AnalM6KryptonTextBox.Name = "AnalM6KryptonTextBox"
        Me.AnalM6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM6KryptonTextBox.TabIndex = 37
        'AnalM7KryptonTextBox
        Me.AnalM7KryptonTextBox.AllowDrag = False
        Me.AnalM7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM7KryptonTextBox.Location = New System.Drawing.Point(648, 509)
        Me.AnalM7KryptonTextBox.Name = "AnalM7KryptonTextBox"
        Me.AnalM7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM7KryptonTextBox.TabIndex = 38
        'AnalM8KryptonTextBox
        Me.AnalM8KryptonTextBox.AllowDrag = False
        Me.AnalM8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM8KryptonTextBox.Location = New System.Drawing.Point(648, 537)
        Me.AnalM8KryptonTextBox.Name = "AnalM8KryptonTextBox"
        Me.AnalM8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM8KryptonTextBox.TabIndex = 39
        'AnalM9KryptonTextBox
        Me.AnalM9KryptonTextBox.AllowDrag = False
        Me.AnalM9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "AnalM9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM9KryptonTextBox.Location = New System.Drawing.Point(648, 565)
        Me.AnalM9KryptonTextBox.Name = "AnalM9KryptonTextBox"
        Me.AnalM9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalM9KryptonTextBox.TabIndex = 40
        'QueryLink11
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Me.AnalM9Label
        Me.QueryLink11.LinkSourceCode = "M9"
        Me.QueryLink11.LinkTextBox = Me.AnalM9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(755, 567)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Analysis Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink11.TabIndex = 101
        Me.QueryLink11.TabStop = False
        'QueryLink10
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Me.AnalM8Label
        Me.QueryLink10.LinkSourceCode = "M8"
        Me.QueryLink10.LinkTextBox = Me.AnalM8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(755, 536)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink10.TabIndex = 104
        Me.QueryLink10.TabStop = False
        'QueryLink9
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Me.AnalM7Label
        Me.QueryLink9.LinkSourceCode = "M7"
        Me.QueryLink9.LinkTextBox = Me.AnalM7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(755, 509)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink9.TabIndex = 105
        Me.QueryLink9.TabStop = False
        'QueryLink8
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Me.AnalM6Label
        Me.QueryLink8.LinkSourceCode = "M6"
        Me.QueryLink8.LinkTextBox = Me.AnalM6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(755, 481)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink8.TabIndex = 102
        Me.QueryLink8.TabStop = False
        'QueryLink7
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Me.AnalM5Label
        Me.QueryLink7.LinkSourceCode = "M5"
        Me.QueryLink7.LinkTextBox = Me.AnalM5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(755, 453)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink7.TabIndex = 103
        Me.QueryLink7.TabStop = False
        'QueryLink6
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Me.AnalM4Label
        Me.QueryLink6.LinkSourceCode = "M4"
        Me.QueryLink6.LinkTextBox = Me.AnalM4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(254, 565)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink6.TabIndex = 106
        Me.QueryLink6.TabStop = False
        'QueryLink5
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Me.AnalM3Label
        Me.QueryLink5.LinkSourceCode = "M3"
        Me.QueryLink5.LinkTextBox = Me.AnalM3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(254, 537)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink5.TabIndex = 109
        Me.QueryLink5.TabStop = False
        'QueryLink4
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Me.AnalM2Label
        Me.QueryLink4.LinkSourceCode = "M2"
        Me.QueryLink4.LinkTextBox = Me.AnalM2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(254, 509)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 110
        Me.QueryLink4.TabStop = False
        'QueryLink3
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Me.AnalM1Label
        Me.QueryLink3.LinkSourceCode = "M1"
        Me.QueryLink3.LinkTextBox = Me.AnalM1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(254, 481)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 107
        Me.QueryLink3.TabStop = False
        'QueryLink2
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Me.AnalM0Label
        Me.QueryLink2.LinkSourceCode = "M0"
        Me.QueryLink2.LinkTextBox = Me.AnalM0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(254, 455)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Analysis Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 108
        Me.QueryLink2.TabStop = False
        'QueryLink12
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Me.DescriptnKryptonTextBox
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "IR"
        Me.QueryLink12.LinkTextBox = Me.ItemCodeKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(294, 83)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(23, 25)
        Me.QueryLink12.TabIndex = 111
        'QueryLink1
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "UC"
        Me.QueryLink1.LinkTextBox = Me.UnitSaleKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(519, 188)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(23, 25)
        Me.QueryLink1.TabIndex = 111
        'QueryLink13
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "LO"
        Me.QueryLink13.LinkTextBox = Me.LocationKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(294, 107)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(23, 25)
        Me.QueryLink13.TabIndex = 111
        'SaleQtyKryptonTextBox
        Me.SaleQtyKryptonTextBox.AllowDrag = False
        Me.SaleQtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "SaleQty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SaleQtyKryptonTextBox.Location = New System.Drawing.Point(147, 194)
        Me.SaleQtyKryptonTextBox.Name = "SaleQtyKryptonTextBox"
        Me.SaleQtyKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.SaleQtyKryptonTextBox.TabIndex = 7
        'StkQtyKryptonTextBox
        Me.StkQtyKryptonTextBox.AllowDrag = False
        Me.StkQtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "StkQty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StkQtyKryptonTextBox.Location = New System.Drawing.Point(722, 194)
        Me.StkQtyKryptonTextBox.Name = "StkQtyKryptonTextBox"
        Me.StkQtyKryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.StkQtyKryptonTextBox.TabIndex = 9
        'Value1KryptonTextBox
        Me.Value1KryptonTextBox.AllowDrag = False
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(147, 232)
        Me.Value1KryptonTextBox.MaxLength = 50
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value1KryptonTextBox.TabIndex = 10
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value2KryptonTextBox
        Me.Value2KryptonTextBox.AllowDrag = False
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(147, 260)
        Me.Value2KryptonTextBox.MaxLength = 50
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value2KryptonTextBox.TabIndex = 11
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value3KryptonTextBox
        Me.Value3KryptonTextBox.AllowDrag = False
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(147, 288)
        Me.Value3KryptonTextBox.MaxLength = 50
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value3KryptonTextBox.TabIndex = 12
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value4KryptonTextBox
        Me.Value4KryptonTextBox.AllowDrag = False
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(147, 316)
        Me.Value4KryptonTextBox.MaxLength = 50
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value4KryptonTextBox.TabIndex = 13
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value5KryptonTextBox
        Me.Value5KryptonTextBox.AllowDrag = False
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(147, 344)
        Me.Value5KryptonTextBox.MaxLength = 50
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value5KryptonTextBox.TabIndex = 14
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value6KryptonTextBox
        Me.Value6KryptonTextBox.AllowDrag = False
        Me.Value6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value6KryptonTextBox.Location = New System.Drawing.Point(147, 372)
        Me.Value6KryptonTextBox.MaxLength = 50
        Me.Value6KryptonTextBox.Name = "Value6KryptonTextBox"
        Me.Value6KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value6KryptonTextBox.TabIndex = 15
        Me.Value6KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value7KryptonTextBox
        Me.Value7KryptonTextBox.AllowDrag = False
        Me.Value7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value7KryptonTextBox.Location = New System.Drawing.Point(147, 400)
        Me.Value7KryptonTextBox.MaxLength = 50
        Me.Value7KryptonTextBox.Name = "Value7KryptonTextBox"
        Me.Value7KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value7KryptonTextBox.TabIndex = 16
        Me.Value7KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value8KryptonTextBox
        Me.Value8KryptonTextBox.AllowDrag = False
        Me.Value8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value8KryptonTextBox.Location = New System.Drawing.Point(434, 232)
        Me.Value8KryptonTextBox.MaxLength = 50
        Me.Value8KryptonTextBox.Name = "Value8KryptonTextBox"
        Me.Value8KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value8KryptonTextBox.TabIndex = 17
        Me.Value8KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value9KryptonTextBox
        Me.Value9KryptonTextBox.AllowDrag = False
        Me.Value9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value9KryptonTextBox.Location = New System.Drawing.Point(434, 260)
        Me.Value9KryptonTextBox.MaxLength = 50
        Me.Value9KryptonTextBox.Name = "Value9KryptonTextBox"
        Me.Value9KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value9KryptonTextBox.TabIndex = 18
        Me.Value9KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value10KryptonTextBox
        Me.Value10KryptonTextBox.AllowDrag = False
        Me.Value10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value10KryptonTextBox.Location = New System.Drawing.Point(434, 288)
        Me.Value10KryptonTextBox.MaxLength = 50
        Me.Value10KryptonTextBox.Name = "Value10KryptonTextBox"
        Me.Value10KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value10KryptonTextBox.TabIndex = 20
        Me.Value10KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value11KryptonTextBox
        Me.Value11KryptonTextBox.AllowDrag = False
        Me.Value11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value11KryptonTextBox.Location = New System.Drawing.Point(434, 316)
        Me.Value11KryptonTextBox.MaxLength = 50
        Me.Value11KryptonTextBox.Name = "Value11KryptonTextBox"
        Me.Value11KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value11KryptonTextBox.TabIndex = 21
        Me.Value11KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value12KryptonTextBox
        Me.Value12KryptonTextBox.AllowDrag = False
        Me.Value12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value12KryptonTextBox.Location = New System.Drawing.Point(434, 344)
        Me.Value12KryptonTextBox.MaxLength = 50
        Me.Value12KryptonTextBox.Name = "Value12KryptonTextBox"
        Me.Value12KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value12KryptonTextBox.TabIndex = 22
        Me.Value12KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value13KryptonTextBox
        Me.Value13KryptonTextBox.AllowDrag = False
        Me.Value13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value13KryptonTextBox.Location = New System.Drawing.Point(434, 372)
        Me.Value13KryptonTextBox.MaxLength = 50
        Me.Value13KryptonTextBox.Name = "Value13KryptonTextBox"
        Me.Value13KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value13KryptonTextBox.TabIndex = 23
        Me.Value13KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value14KryptonTextBox
        Me.Value14KryptonTextBox.AllowDrag = False
        Me.Value14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value14KryptonTextBox.Location = New System.Drawing.Point(434, 400)
        Me.Value14KryptonTextBox.MaxLength = 50
        Me.Value14KryptonTextBox.Name = "Value14KryptonTextBox"
        Me.Value14KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value14KryptonTextBox.TabIndex = 24
        Me.Value14KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value15KryptonTextBox
        Me.Value15KryptonTextBox.AllowDrag = False
        Me.Value15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value15KryptonTextBox.Location = New System.Drawing.Point(722, 232)
        Me.Value15KryptonTextBox.MaxLength = 50
        Me.Value15KryptonTextBox.Name = "Value15KryptonTextBox"
        Me.Value15KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value15KryptonTextBox.TabIndex = 25
        Me.Value15KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value16KryptonTextBox
        Me.Value16KryptonTextBox.AllowDrag = False
        Me.Value16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value16KryptonTextBox.Location = New System.Drawing.Point(722, 260)
        Me.Value16KryptonTextBox.MaxLength = 50
        Me.Value16KryptonTextBox.Name = "Value16KryptonTextBox"
        Me.Value16KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value16KryptonTextBox.TabIndex = 26
        Me.Value16KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value17KryptonTextBox
        Me.Value17KryptonTextBox.AllowDrag = False
        Me.Value17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value17KryptonTextBox.Location = New System.Drawing.Point(722, 288)
        Me.Value17KryptonTextBox.MaxLength = 50
        Me.Value17KryptonTextBox.Name = "Value17KryptonTextBox"
        Me.Value17KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value17KryptonTextBox.TabIndex = 27
        Me.Value17KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value18KryptonTextBox
        Me.Value18KryptonTextBox.AllowDrag = False
        Me.Value18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value18KryptonTextBox.Location = New System.Drawing.Point(722, 319)
        Me.Value18KryptonTextBox.MaxLength = 50
        Me.Value18KryptonTextBox.Name = "Value18KryptonTextBox"
        Me.Value18KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value18KryptonTextBox.TabIndex = 28
        Me.Value18KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value19KryptonTextBox
        Me.Value19KryptonTextBox.AllowDrag = False
        Me.Value19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value19KryptonTextBox.Location = New System.Drawing.Point(722, 347)
        Me.Value19KryptonTextBox.MaxLength = 50
        Me.Value19KryptonTextBox.Name = "Value19KryptonTextBox"
        Me.Value19KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value19KryptonTextBox.TabIndex = 29
        Me.Value19KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'Value20KryptonTextBox
        Me.Value20KryptonTextBox.AllowDrag = False
        Me.Value20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "Value20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value20KryptonTextBox.Location = New System.Drawing.Point(722, 375)
        Me.Value20KryptonTextBox.MaxLength = 50
        Me.Value20KryptonTextBox.Name = "Value20KryptonTextBox"
        Me.Value20KryptonTextBox.Size = New System.Drawing.Size(119, 22)
        Me.Value20KryptonTextBox.TabIndex = 30
        Me.Value20KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        'ConvCodeKryptonTextBox
        Me.ConvCodeKryptonTextBox.AllowDrag = False
        Me.ConvCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(722, 111)
        Me.ConvCodeKryptonTextBox.MaxLength = 5
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(76, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 4
        'QueryLink14
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "CN"
        Me.QueryLink14.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(805, 111)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(23, 25)
        Me.QueryLink14.TabIndex = 111
        'readonly3
        Me.readonly3.Controls.Add(Me.OnOrderTextBox)
        Me.readonly3.Controls.Add(Me.OnOrderLabel)
        Me.readonly3.Controls.Add(Me.ItemBalanceTextBox)
        Me.readonly3.Location = New System.Drawing.Point(160, 139)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(414, 28)
        Me.readonly3.TabIndex = 5
        'OnOrderTextBox
        Me.OnOrderTextBox.AllowDrag = False
        Me.OnOrderTextBox.Location = New System.Drawing.Point(274, 2)
        Me.OnOrderTextBox.Name = "OnOrderTextBox"
        Me.OnOrderTextBox.Size = New System.Drawing.Size(114, 22)
        Me.OnOrderTextBox.TabIndex = 0
        Me.OnOrderTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.OnOrderTextBox.WordWrap = False
        'OnOrderLabel
        Me.OnOrderLabel.Location = New System.Drawing.Point(158, 5)
        Me.OnOrderLabel.Name = "OnOrderLabel"
        Me.OnOrderLabel.Size = New System.Drawing.Size(74, 19)
        Me.OnOrderLabel.TabIndex = 136
        Me.OnOrderLabel.Text = "Item Balance"
        'ItemBalanceTextBox
        Me.ItemBalanceTextBox.AllowDrag = False
        Me.ItemBalanceTextBox.Location = New System.Drawing.Point(13, 2)
        Me.ItemBalanceTextBox.Name = "ItemBalanceTextBox"
        Me.ItemBalanceTextBox.Size = New System.Drawing.Size(114, 22)
        Me.ItemBalanceTextBox.TabIndex = 0
        Me.ItemBalanceTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.ItemBalanceTextBox.WordWrap = False
        'ItemBalanceLabel
        Me.ItemBalanceLabel.AutoSize = True
        Me.ItemBalanceLabel.Location = New System.Drawing.Point(19, 144)
        Me.ItemBalanceLabel.Name = "ItemBalanceLabel"
        Me.ItemBalanceLabel.Size = New System.Drawing.Size(74, 19)
        Me.ItemBalanceLabel.TabIndex = 136
        Me.ItemBalanceLabel.Text = "Item Balance"
        'DelDateKryptonTextBox
        Me.DelDateKryptonTextBox.AllowDrag = False
        Me.DelDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SODBindingSource, "DelDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DelDateKryptonTextBox.Location = New System.Drawing.Point(722, 141)
        Me.DelDateKryptonTextBox.Name = "DelDateKryptonTextBox"
        Me.DelDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DelDateKryptonTextBox.TabIndex = 6
        'CalendarLink1
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DelDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(829, 141)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 137
        Me.CalendarLink1.TabStop = False
        'SODUI
        Me.Size = New System.Drawing.Size(884, 720)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        CType(Me.SOHInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SODBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
