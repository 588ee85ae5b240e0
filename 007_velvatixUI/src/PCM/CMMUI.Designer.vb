Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CMMUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PoNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransAmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalN9Label = New Gizmox.WebGUI.Forms.Label()
        Me.ApprByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprNotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.BudgetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.VersionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.PoNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CMMBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PoLineKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VersionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalN9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbValues = New Gizmox.WebGUI.Forms.Label()
        Me.ApprStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbApproval = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.BudgetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WBSLink = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.WbsNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly4 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.CMMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.readonly4.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly4)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.WBSLink)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.PoNoLabel)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.BudgetCodeLabel)
        Me.WP.Controls.Add(Me.BudgetCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.lbApproval)
        Me.WP.Controls.Add(Me.ApprStatusLabel)
        Me.WP.Controls.Add(Me.lbValues)
        Me.WP.Controls.Add(Me.ApprByLabel)
        Me.WP.Controls.Add(Me.AnalN9Label)
        Me.WP.Controls.Add(Me.AnalN9KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN8Label)
        Me.WP.Controls.Add(Me.AnalN8KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN7Label)
        Me.WP.Controls.Add(Me.AnalN7KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN6Label)
        Me.WP.Controls.Add(Me.AnalN6KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN5Label)
        Me.WP.Controls.Add(Me.AnalN5KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN4Label)
        Me.WP.Controls.Add(Me.AnalN4KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN3Label)
        Me.WP.Controls.Add(Me.AnalN3KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN2Label)
        Me.WP.Controls.Add(Me.AnalN2KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN1Label)
        Me.WP.Controls.Add(Me.AnalN1KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalN0Label)
        Me.WP.Controls.Add(Me.AnalN0KryptonTextBox)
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
        Me.WP.Controls.Add(Me.AmountLabel)
        Me.WP.Controls.Add(Me.AmountKryptonTextBox)
        Me.WP.Controls.Add(Me.ConvRateLabel)
        Me.WP.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.WP.Controls.Add(Me.TransAmountLabel)
        Me.WP.Controls.Add(Me.TransAmountKryptonTextBox)
        Me.WP.Controls.Add(Me.ConvCodeLabel)
        Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.PeriodLabel)
        Me.WP.Controls.Add(Me.PeriodKryptonTextBox)
        Me.WP.Controls.Add(Me.TransDateLabel)
        Me.WP.Controls.Add(Me.TransDateKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(952, 573)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(954, 650)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PoNoLabel
        '
        Me.PoNoLabel.AutoSize = True
        Me.PoNoLabel.Location = New System.Drawing.Point(30, 14)
        Me.PoNoLabel.Name = "PoNoLabel"
        Me.PoNoLabel.Size = New System.Drawing.Size(44, 19)
        Me.PoNoLabel.TabIndex = 0
        Me.PoNoLabel.Text = "Po No:"
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(15, 9)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(33, 19)
        Me.LineNoLabel.TabIndex = 2
        Me.LineNoLabel.Text = "Line:"
        '
        'TransDateLabel
        '
        Me.TransDateLabel.AutoSize = True
        Me.TransDateLabel.Location = New System.Drawing.Point(30, 86)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(66, 19)
        Me.TransDateLabel.TabIndex = 1
        Me.TransDateLabel.Text = "Trans Date:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(520, 89)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(45, 19)
        Me.PeriodLabel.TabIndex = 3
        Me.PeriodLabel.Text = "Period:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(30, 117)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 5
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(30, 181)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 7
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'TransAmountLabel
        '
        Me.TransAmountLabel.AutoSize = True
        Me.TransAmountLabel.Location = New System.Drawing.Point(30, 212)
        Me.TransAmountLabel.Name = "TransAmountLabel"
        Me.TransAmountLabel.Size = New System.Drawing.Size(83, 19)
        Me.TransAmountLabel.TabIndex = 11
        Me.TransAmountLabel.Text = "Trans Amount:"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(30, 243)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConvRateLabel.TabIndex = 12
        Me.ConvRateLabel.Text = "Conv Rate:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(30, 274)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 13
        Me.AmountLabel.Text = "Amount:"
        '
        'AnalN0Label
        '
        Me.AnalN0Label.AutoSize = True
        Me.AnalN0Label.Location = New System.Drawing.Point(30, 414)
        Me.AnalN0Label.Name = "AnalN0Label"
        Me.AnalN0Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN0Label.TabIndex = 25
        Me.AnalN0Label.Text = "Anal N0:"
        '
        'AnalN1Label
        '
        Me.AnalN1Label.AutoSize = True
        Me.AnalN1Label.Location = New System.Drawing.Point(30, 445)
        Me.AnalN1Label.Name = "AnalN1Label"
        Me.AnalN1Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN1Label.TabIndex = 27
        Me.AnalN1Label.Text = "Anal N1:"
        '
        'AnalN2Label
        '
        Me.AnalN2Label.AutoSize = True
        Me.AnalN2Label.Location = New System.Drawing.Point(30, 476)
        Me.AnalN2Label.Name = "AnalN2Label"
        Me.AnalN2Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN2Label.TabIndex = 29
        Me.AnalN2Label.Text = "Anal N2:"
        '
        'AnalN3Label
        '
        Me.AnalN3Label.AutoSize = True
        Me.AnalN3Label.Location = New System.Drawing.Point(30, 507)
        Me.AnalN3Label.Name = "AnalN3Label"
        Me.AnalN3Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN3Label.TabIndex = 31
        Me.AnalN3Label.Text = "Anal N3:"
        '
        'AnalN4Label
        '
        Me.AnalN4Label.AutoSize = True
        Me.AnalN4Label.Location = New System.Drawing.Point(30, 538)
        Me.AnalN4Label.Name = "AnalN4Label"
        Me.AnalN4Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN4Label.TabIndex = 33
        Me.AnalN4Label.Text = "Anal N4:"
        '
        'AnalN5Label
        '
        Me.AnalN5Label.AutoSize = True
        Me.AnalN5Label.Location = New System.Drawing.Point(520, 414)
        Me.AnalN5Label.Name = "AnalN5Label"
        Me.AnalN5Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN5Label.TabIndex = 35
        Me.AnalN5Label.Text = "Anal N5:"
        '
        'AnalN6Label
        '
        Me.AnalN6Label.AutoSize = True
        Me.AnalN6Label.Location = New System.Drawing.Point(520, 445)
        Me.AnalN6Label.Name = "AnalN6Label"
        Me.AnalN6Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN6Label.TabIndex = 37
        Me.AnalN6Label.Text = "Anal N6:"
        '
        'AnalN7Label
        '
        Me.AnalN7Label.AutoSize = True
        Me.AnalN7Label.Location = New System.Drawing.Point(520, 476)
        Me.AnalN7Label.Name = "AnalN7Label"
        Me.AnalN7Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN7Label.TabIndex = 39
        Me.AnalN7Label.Text = "Anal N7:"
        '
        'AnalN8Label
        '
        Me.AnalN8Label.AutoSize = True
        Me.AnalN8Label.Location = New System.Drawing.Point(520, 507)
        Me.AnalN8Label.Name = "AnalN8Label"
        Me.AnalN8Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN8Label.TabIndex = 41
        Me.AnalN8Label.Text = "Anal N8:"
        '
        'AnalN9Label
        '
        Me.AnalN9Label.AutoSize = True
        Me.AnalN9Label.Location = New System.Drawing.Point(520, 538)
        Me.AnalN9Label.Name = "AnalN9Label"
        Me.AnalN9Label.Size = New System.Drawing.Size(53, 19)
        Me.AnalN9Label.TabIndex = 43
        Me.AnalN9Label.Text = "Anal N9:"
        '
        'ApprByLabel
        '
        Me.ApprByLabel.AutoSize = True
        Me.ApprByLabel.Location = New System.Drawing.Point(30, 344)
        Me.ApprByLabel.Name = "ApprByLabel"
        Me.ApprByLabel.Size = New System.Drawing.Size(52, 19)
        Me.ApprByLabel.TabIndex = 45
        Me.ApprByLabel.Text = "Appr By:"
        '
        'ApprDateLabel
        '
        Me.ApprDateLabel.AutoSize = True
        Me.ApprDateLabel.Location = New System.Drawing.Point(273, 7)
        Me.ApprDateLabel.Name = "ApprDateLabel"
        Me.ApprDateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ApprDateLabel.TabIndex = 47
        Me.ApprDateLabel.Text = "Appr Date:"
        '
        'ApprNotesLabel
        '
        Me.ApprNotesLabel.AutoSize = True
        Me.ApprNotesLabel.Location = New System.Drawing.Point(273, 38)
        Me.ApprNotesLabel.Name = "ApprNotesLabel"
        Me.ApprNotesLabel.Size = New System.Drawing.Size(70, 19)
        Me.ApprNotesLabel.TabIndex = 49
        Me.ApprNotesLabel.Text = "Appr Notes:"
        '
        'ApprStatusLabel
        '
        Me.ApprStatusLabel.AutoSize = True
        Me.ApprStatusLabel.Location = New System.Drawing.Point(30, 375)
        Me.ApprStatusLabel.Name = "ApprStatusLabel"
        Me.ApprStatusLabel.Size = New System.Drawing.Size(71, 19)
        Me.ApprStatusLabel.TabIndex = 96
        Me.ApprStatusLabel.Text = "Appr Status:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(332, 414)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel5.TabIndex = 101
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(332, 445)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel1.TabIndex = 101
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(332, 476)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel2.TabIndex = 101
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(332, 507)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel3.TabIndex = 101
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(332, 538)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel4.TabIndex = 101
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(806, 414)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 101
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(806, 445)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 101
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(806, 476)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 101
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(806, 507)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 101
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(806, 538)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 101
        Me.KryptonLabel10.Text = "..."
        '
        'BudgetCodeLabel
        '
        Me.BudgetCodeLabel.AutoSize = True
        Me.BudgetCodeLabel.Location = New System.Drawing.Point(30, 54)
        Me.BudgetCodeLabel.Name = "BudgetCodeLabel"
        Me.BudgetCodeLabel.Size = New System.Drawing.Size(78, 19)
        Me.BudgetCodeLabel.TabIndex = 97
        Me.BudgetCodeLabel.Text = "Budget Code:"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(329, 181)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(148, 20)
        Me.KryptonLabel11.TabIndex = 103
        Me.KryptonLabel11.Text = "..."
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(340, 9)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(50, 19)
        Me.VersionLabel.TabIndex = 110
        Me.VersionLabel.Text = "Version:"
        '
        'Value1Label
        '
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(520, 181)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 15
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(520, 212)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 17
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(520, 243)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 19
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(520, 274)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 21
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(520, 305)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 23
        Me.Value5Label.Text = "Value5:"
        '
        'key
        '
        Me.key.Controls.Add(Me.PoNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(183, 8)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(173, 33)
        Me.key.TabIndex = 0
        '
        'PoNoKryptonTextBox
        '
        Me.PoNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "PoNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.PoNoKryptonTextBox.Location = New System.Drawing.Point(19, 3)
        Me.PoNoKryptonTextBox.Name = "PoNoKryptonTextBox"
        Me.PoNoKryptonTextBox.Size = New System.Drawing.Size(138, 22)
        Me.PoNoKryptonTextBox.TabIndex = 1
        '
        'CMMBindingSource
        '
        Me.CMMBindingSource.DataSource = GetType(velvatix.BO.PCM.CMM)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.CMMBindingSource, True)
        '
        'PoLineKryptonTextBox
        '
        Me.PoLineKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "PoLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.PoLineKryptonTextBox.Location = New System.Drawing.Point(113, 6)
        Me.PoLineKryptonTextBox.Name = "PoLineKryptonTextBox"
        Me.PoLineKryptonTextBox.Size = New System.Drawing.Size(74, 22)
        Me.PoLineKryptonTextBox.TabIndex = 3
        '
        'VersionKryptonTextBox
        '
        Me.VersionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Version", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VersionKryptonTextBox.Location = New System.Drawing.Point(469, 6)
        Me.VersionKryptonTextBox.Name = "VersionKryptonTextBox"
        Me.VersionKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.VersionKryptonTextBox.TabIndex = 111
        '
        'TransDateKryptonTextBox
        '
        Me.TransDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(202, 86)
        Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
        Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransDateKryptonTextBox.TabIndex = 2
        Me.TransDateKryptonTextBox.Tag = ""
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(678, 86)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PeriodKryptonTextBox.TabIndex = 4
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(202, 117)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(729, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 6
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(202, 178)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 8
        '
        'TransAmountKryptonTextBox
        '
        Me.TransAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "TransAmount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransAmountKryptonTextBox.Location = New System.Drawing.Point(202, 209)
        Me.TransAmountKryptonTextBox.Name = "TransAmountKryptonTextBox"
        Me.TransAmountKryptonTextBox.Size = New System.Drawing.Size(169, 22)
        Me.TransAmountKryptonTextBox.TabIndex = 12
        Me.TransAmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(202, 240)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(169, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 13
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(202, 271)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(169, 22)
        Me.AmountKryptonTextBox.TabIndex = 14
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(678, 178)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(205, 22)
        Me.Value1KryptonTextBox.TabIndex = 16
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(678, 209)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(205, 22)
        Me.Value2KryptonTextBox.TabIndex = 18
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(678, 240)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(205, 22)
        Me.Value3KryptonTextBox.TabIndex = 20
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(678, 271)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(205, 22)
        Me.Value4KryptonTextBox.TabIndex = 22
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(678, 302)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(205, 22)
        Me.Value5KryptonTextBox.TabIndex = 24
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AnalN0KryptonTextBox
        '
        Me.AnalN0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN0KryptonTextBox.Location = New System.Drawing.Point(202, 411)
        Me.AnalN0KryptonTextBox.Name = "AnalN0KryptonTextBox"
        Me.AnalN0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN0KryptonTextBox.TabIndex = 26
        '
        'AnalN1KryptonTextBox
        '
        Me.AnalN1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN1KryptonTextBox.Location = New System.Drawing.Point(202, 442)
        Me.AnalN1KryptonTextBox.Name = "AnalN1KryptonTextBox"
        Me.AnalN1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN1KryptonTextBox.TabIndex = 28
        '
        'AnalN2KryptonTextBox
        '
        Me.AnalN2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN2KryptonTextBox.Location = New System.Drawing.Point(202, 473)
        Me.AnalN2KryptonTextBox.Name = "AnalN2KryptonTextBox"
        Me.AnalN2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN2KryptonTextBox.TabIndex = 30
        '
        'AnalN3KryptonTextBox
        '
        Me.AnalN3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN3KryptonTextBox.Location = New System.Drawing.Point(202, 504)
        Me.AnalN3KryptonTextBox.Name = "AnalN3KryptonTextBox"
        Me.AnalN3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN3KryptonTextBox.TabIndex = 32
        '
        'AnalN4KryptonTextBox
        '
        Me.AnalN4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN4KryptonTextBox.Location = New System.Drawing.Point(202, 535)
        Me.AnalN4KryptonTextBox.Name = "AnalN4KryptonTextBox"
        Me.AnalN4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN4KryptonTextBox.TabIndex = 34
        '
        'AnalN5KryptonTextBox
        '
        Me.AnalN5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN5KryptonTextBox.Location = New System.Drawing.Point(678, 411)
        Me.AnalN5KryptonTextBox.Name = "AnalN5KryptonTextBox"
        Me.AnalN5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN5KryptonTextBox.TabIndex = 36
        '
        'AnalN6KryptonTextBox
        '
        Me.AnalN6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN6KryptonTextBox.Location = New System.Drawing.Point(678, 442)
        Me.AnalN6KryptonTextBox.Name = "AnalN6KryptonTextBox"
        Me.AnalN6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN6KryptonTextBox.TabIndex = 38
        '
        'AnalN7KryptonTextBox
        '
        Me.AnalN7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN7KryptonTextBox.Location = New System.Drawing.Point(678, 473)
        Me.AnalN7KryptonTextBox.Name = "AnalN7KryptonTextBox"
        Me.AnalN7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN7KryptonTextBox.TabIndex = 40
        '
        'AnalN8KryptonTextBox
        '
        Me.AnalN8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN8KryptonTextBox.Location = New System.Drawing.Point(678, 504)
        Me.AnalN8KryptonTextBox.Name = "AnalN8KryptonTextBox"
        Me.AnalN8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN8KryptonTextBox.TabIndex = 42
        '
        'AnalN9KryptonTextBox
        '
        Me.AnalN9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "AnalN9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalN9KryptonTextBox.Location = New System.Drawing.Point(678, 535)
        Me.AnalN9KryptonTextBox.Name = "AnalN9KryptonTextBox"
        Me.AnalN9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalN9KryptonTextBox.TabIndex = 44
        '
        'ApprByKryptonTextBox
        '
        Me.ApprByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ApprBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprByKryptonTextBox.Location = New System.Drawing.Point(11, 4)
        Me.ApprByKryptonTextBox.Name = "ApprByKryptonTextBox"
        Me.ApprByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprByKryptonTextBox.TabIndex = 46
        '
        'ApprDateKryptonTextBox
        '
        Me.ApprDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ApprDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprDateKryptonTextBox.Location = New System.Drawing.Point(425, 4)
        Me.ApprDateKryptonTextBox.Name = "ApprDateKryptonTextBox"
        Me.ApprDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprDateKryptonTextBox.TabIndex = 48
        Me.ApprDateKryptonTextBox.Tag = ""
        '
        'ApprNotesKryptonTextBox
        '
        Me.ApprNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ApprNotes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprNotesKryptonTextBox.Location = New System.Drawing.Point(425, 35)
        Me.ApprNotesKryptonTextBox.Name = "ApprNotesKryptonTextBox"
        Me.ApprNotesKryptonTextBox.Size = New System.Drawing.Size(315, 22)
        Me.ApprNotesKryptonTextBox.TabIndex = 50
        '
        'lbValues
        '
        Me.lbValues.AutoSize = True
        Me.lbValues.CustomStyle = "stTitle"
        Me.lbValues.Location = New System.Drawing.Point(20, 139)
        Me.lbValues.Name = "lbValues"
        Me.lbValues.Size = New System.Drawing.Size(66, 27)
        Me.lbValues.TabIndex = 96
        Me.lbValues.Text = "Values"
        '
        'ApprStatusKryptonTextBox
        '
        Me.ApprStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "ApprStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprStatusKryptonTextBox.Location = New System.Drawing.Point(11, 35)
        Me.ApprStatusKryptonTextBox.Name = "ApprStatusKryptonTextBox"
        Me.ApprStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprStatusKryptonTextBox.TabIndex = 97
        '
        'lbApproval
        '
        Me.lbApproval.AutoSize = True
        Me.lbApproval.CustomStyle = "stTitle"
        Me.lbApproval.Location = New System.Drawing.Point(20, 300)
        Me.lbApproval.Name = "lbApproval"
        Me.lbApproval.Size = New System.Drawing.Size(88, 27)
        Me.lbApproval.TabIndex = 99
        Me.lbApproval.Text = "Approval"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.AnalN0Label
        Me.QueryLink2.LinkSourceCode = "N0"
        Me.QueryLink2.LinkTextBox = Me.AnalN0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(305, 411)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 102
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.AnalN1Label
        Me.QueryLink1.LinkSourceCode = "N1"
        Me.QueryLink1.LinkTextBox = Me.AnalN1KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(305, 442)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 102
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.LinkLabel = Me.AnalN2Label
        Me.QueryLink3.LinkSourceCode = "N2"
        Me.QueryLink3.LinkTextBox = Me.AnalN2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(305, 473)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 102
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.LinkLabel = Me.AnalN3Label
        Me.QueryLink4.LinkSourceCode = "N3"
        Me.QueryLink4.LinkTextBox = Me.AnalN3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(305, 504)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 102
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink5.LinkLabel = Me.AnalN4Label
        Me.QueryLink5.LinkSourceCode = "N4"
        Me.QueryLink5.LinkTextBox = Me.AnalN4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(305, 535)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 102
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.AnalN5Label
        Me.QueryLink6.LinkSourceCode = "N5"
        Me.QueryLink6.LinkTextBox = Me.AnalN5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(779, 411)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 102
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink7.LinkLabel = Me.AnalN6Label
        Me.QueryLink7.LinkSourceCode = "N6"
        Me.QueryLink7.LinkTextBox = Me.AnalN6KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(779, 442)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 102
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink8.LinkLabel = Me.AnalN7Label
        Me.QueryLink8.LinkSourceCode = "N7"
        Me.QueryLink8.LinkTextBox = Me.AnalN7KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(779, 473)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 102
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink9.LinkLabel = Me.AnalN8Label
        Me.QueryLink9.LinkSourceCode = "N8"
        Me.QueryLink9.LinkTextBox = Me.AnalN8KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(779, 504)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 102
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink10.LinkLabel = Me.AnalN9Label
        Me.QueryLink10.LinkSourceCode = "N9"
        Me.QueryLink10.LinkTextBox = Me.AnalN9KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(779, 535)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 102
        '
        'BudgetCodeKryptonTextBox
        '
        Me.BudgetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "BudgetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetCodeKryptonTextBox.Location = New System.Drawing.Point(202, 54)
        Me.BudgetCodeKryptonTextBox.Name = "BudgetCodeKryptonTextBox"
        Me.BudgetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BudgetCodeKryptonTextBox.TabIndex = 1
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "CN"
        Me.QueryLink13.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(305, 178)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 104
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.TransDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(302, 86)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 105
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ApprDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(525, 4)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 106
        Me.CalendarLink1.TabStop = False
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.CalendarLink1)
        Me.readonly1.Controls.Add(Me.ApprStatusKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprNotesLabel)
        Me.readonly1.Controls.Add(Me.ApprNotesKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprDateLabel)
        Me.readonly1.Controls.Add(Me.ApprDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprByKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(191, 337)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(747, 62)
        Me.readonly1.TabIndex = 107
        '
        'WBSLink
        '
        Me.WBSLink.ClientMode = False
        Me.WBSLink.LinkColor = System.Drawing.Color.Blue
        Me.WBSLink.Location = New System.Drawing.Point(305, 57)
        Me.WBSLink.Name = "WBSLink"
        Me.WBSLink.Size = New System.Drawing.Size(18, 19)
        Me.WBSLink.TabIndex = 108
        Me.WBSLink.TabStop = True
        Me.WBSLink.Text = "..."
        '
        'WbsNameKryptonTextBox
        '
        Me.WbsNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMMBindingSource, "WbsName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsNameKryptonTextBox.Location = New System.Drawing.Point(5, 7)
        Me.WbsNameKryptonTextBox.Name = "WbsNameKryptonTextBox"
        Me.WbsNameKryptonTextBox.Size = New System.Drawing.Size(597, 22)
        Me.WbsNameKryptonTextBox.TabIndex = 109
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.WbsNameKryptonTextBox)
        Me.readonly2.Location = New System.Drawing.Point(329, 47)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(613, 36)
        Me.readonly2.TabIndex = 110
        '
        'readonly4
        '
        Me.readonly4.Controls.Add(Me.VersionKryptonTextBox)
        Me.readonly4.Controls.Add(Me.LineNoLabel)
        Me.readonly4.Controls.Add(Me.VersionLabel)
        Me.readonly4.Controls.Add(Me.PoLineKryptonTextBox)
        Me.readonly4.Location = New System.Drawing.Point(362, 5)
        Me.readonly4.Name = "readonly4"
        Me.readonly4.Size = New System.Drawing.Size(580, 35)
        Me.readonly4.TabIndex = 112
        '
        'CMMUI
        '
        Me.Location = New System.Drawing.Point(-34, -137)
        Me.Size = New System.Drawing.Size(954, 650)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.CMMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.readonly4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PoNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CMMBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PoLineKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalN4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbValues As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbApproval As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents BudgetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents WBSLink As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents WbsNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents VersionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VersionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PoNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BudgetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalN0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransAmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
