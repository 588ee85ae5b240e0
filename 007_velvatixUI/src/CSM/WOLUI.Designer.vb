Imports velvatix.BO
Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOLUI
    Inherits velvatix.UI.UIGenPart


    'Required by the designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the component designer
    ' It can be modified using the designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ServiceCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ChargeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WorkingHoursLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WoIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.WOLBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ServiceCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ChargeKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WorkingHoursKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WoIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ServiceIRLink = New velvatix.UI.QueryLink()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WOLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ServiceIRLink)
        Me.WP.Controls.Add(Me.WoIdLabel)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.WorkingHoursLabel)
        Me.WP.Controls.Add(Me.WorkingHoursKryptonTextBox)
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
        Me.WP.Controls.Add(Me.ChargeLabel)
        Me.WP.Controls.Add(Me.ChargeKryptonCheckBox)
        Me.WP.Controls.Add(Me.TransAmtLabel)
        Me.WP.Controls.Add(Me.TransAmtKryptonTextBox)
        Me.WP.Controls.Add(Me.RateLabel)
        Me.WP.Controls.Add(Me.RateKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.ServiceCodeLabel)
        Me.WP.Controls.Add(Me.ServiceCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(908, 408)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(910, 490)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(624, 15)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'ServiceCodeLabel
        '
        Me.ServiceCodeLabel.AutoSize = True
        Me.ServiceCodeLabel.Location = New System.Drawing.Point(17, 63)
        Me.ServiceCodeLabel.Name = "ServiceCodeLabel"
        Me.ServiceCodeLabel.Size = New System.Drawing.Size(77, 19)
        Me.ServiceCodeLabel.TabIndex = 2
        Me.ServiceCodeLabel.Text = "Service Code:"
        '
        'RateLabel
        '
        Me.RateLabel.AutoSize = True
        Me.RateLabel.Location = New System.Drawing.Point(340, 100)
        Me.RateLabel.Name = "RateLabel"
        Me.RateLabel.Size = New System.Drawing.Size(35, 19)
        Me.RateLabel.TabIndex = 6
        Me.RateLabel.Text = "Rate:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(14, 4)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 8
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(337, 3)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConvRateLabel.TabIndex = 10
        Me.ConvRateLabel.Text = "Conv Rate:"
        '
        'TransAmtLabel
        '
        Me.TransAmtLabel.AutoSize = True
        Me.TransAmtLabel.Location = New System.Drawing.Point(17, 145)
        Me.TransAmtLabel.Name = "TransAmtLabel"
        Me.TransAmtLabel.Size = New System.Drawing.Size(63, 19)
        Me.TransAmtLabel.TabIndex = 12
        Me.TransAmtLabel.Text = "Trans Amt:"
        '
        'ChargeLabel
        '
        Me.ChargeLabel.AutoSize = True
        Me.ChargeLabel.Location = New System.Drawing.Point(17, 259)
        Me.ChargeLabel.Name = "ChargeLabel"
        Me.ChargeLabel.Size = New System.Drawing.Size(48, 19)
        Me.ChargeLabel.TabIndex = 16
        Me.ChargeLabel.Text = "Charge:"
        '
        'WorkingHoursLabel
        '
        Me.WorkingHoursLabel.AutoSize = True
        Me.WorkingHoursLabel.Location = New System.Drawing.Point(17, 100)
        Me.WorkingHoursLabel.Name = "WorkingHoursLabel"
        Me.WorkingHoursLabel.Size = New System.Drawing.Size(88, 19)
        Me.WorkingHoursLabel.TabIndex = 28
        Me.WorkingHoursLabel.Text = "Working Hours:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(17, 298)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 30
        Me.NotesLabel.Text = "Notes:"
        '
        'WoIdLabel
        '
        Me.WoIdLabel.AutoSize = True
        Me.WoIdLabel.Location = New System.Drawing.Point(17, 15)
        Me.WoIdLabel.Name = "WoIdLabel"
        Me.WoIdLabel.Size = New System.Drawing.Size(43, 19)
        Me.WoIdLabel.TabIndex = 32
        Me.WoIdLabel.Text = "Wo Id:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(14, 32)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 14
        Me.AmountLabel.Text = "Amount:"
        '
        'Value1Label
        '
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(588, 145)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 18
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(588, 173)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 20
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(588, 201)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 22
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(588, 229)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 24
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(588, 257)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 26
        Me.Value5Label.Text = "Value5:"
        '
        'WOLBindingSource
        '
        Me.WOLBindingSource.DataSource = GetType(velvatix.BO.CSM.WOL)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WOLBindingSource, True)
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(14, 9)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 1
        '
        'ServiceCodeKryptonTextBox
        '
        Me.ServiceCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "ServiceCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ServiceCodeKryptonTextBox.Location = New System.Drawing.Point(161, 63)
        Me.ServiceCodeKryptonTextBox.Name = "ServiceCodeKryptonTextBox"
        Me.ServiceCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ServiceCodeKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(295, 63)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(577, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 3
        '
        'RateKryptonTextBox
        '
        Me.RateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Rate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RateKryptonTextBox.Location = New System.Drawing.Point(430, 100)
        Me.RateKryptonTextBox.Name = "RateKryptonTextBox"
        Me.RateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RateKryptonTextBox.TabIndex = 5
        Me.RateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(158, 3)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 7
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(427, 3)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 8
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TransAmtKryptonTextBox
        '
        Me.TransAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "TransAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransAmtKryptonTextBox.Location = New System.Drawing.Point(161, 145)
        Me.TransAmtKryptonTextBox.Name = "TransAmtKryptonTextBox"
        Me.TransAmtKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransAmtKryptonTextBox.TabIndex = 6
        Me.TransAmtKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(158, 31)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AmountKryptonTextBox.TabIndex = 9
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ChargeKryptonCheckBox
        '
        Me.ChargeKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ChargeKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WOLBindingSource, "Charge", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ChargeKryptonCheckBox.Location = New System.Drawing.Point(161, 259)
        Me.ChargeKryptonCheckBox.Name = "ChargeKryptonCheckBox"
        Me.ChargeKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ChargeKryptonCheckBox.TabIndex = 8
        Me.ChargeKryptonCheckBox.Text = "_"
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(772, 145)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value1KryptonTextBox.TabIndex = 9
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(772, 173)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value2KryptonTextBox.TabIndex = 10
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(772, 201)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value3KryptonTextBox.TabIndex = 11
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(772, 229)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value4KryptonTextBox.TabIndex = 12
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(772, 257)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value5KryptonTextBox.TabIndex = 13
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'WorkingHoursKryptonTextBox
        '
        Me.WorkingHoursKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "WorkingHours", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkingHoursKryptonTextBox.Location = New System.Drawing.Point(161, 100)
        Me.WorkingHoursKryptonTextBox.Name = "WorkingHoursKryptonTextBox"
        Me.WorkingHoursKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WorkingHoursKryptonTextBox.TabIndex = 4
        Me.WorkingHoursKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(161, 298)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(711, 84)
        Me.NotesKryptonTextBox.TabIndex = 14
        '
        'WoIdKryptonTextBox
        '
        Me.WoIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOLBindingSource, "WoId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoIdKryptonTextBox.Location = New System.Drawing.Point(12, 4)
        Me.WoIdKryptonTextBox.Name = "WoIdKryptonTextBox"
        Me.WoIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoIdKryptonTextBox.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(265, 3)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 89
        Me.QueryLink1.TabStop = False
        '
        'ServiceIRLink
        '
        Me.ServiceIRLink.AutoSize = True
        Me.ServiceIRLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ServiceIRLink.BackColor = System.Drawing.Color.Transparent
        Me.ServiceIRLink.DescriptionLabel = Nothing
        Me.ServiceIRLink.LinkLabel = Nothing
        Me.ServiceIRLink.LinkSourceCode = "00"
        Me.ServiceIRLink.LinkTextBox = Me.ServiceCodeKryptonTextBox
        Me.ServiceIRLink.Location = New System.Drawing.Point(266, 65)
        Me.ServiceIRLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ServiceIRLink.Name = "ServiceIRLink"
        Me.ServiceIRLink.Prompt = "Select Asset Code"
        Me.ServiceIRLink.Size = New System.Drawing.Size(22, 20)
        Me.ServiceIRLink.TabIndex = 90
        Me.ServiceIRLink.TabStop = False
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(758, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(130, 39)
        Me.key.TabIndex = 1
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.WoIdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(149, 11)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(119, 33)
        Me.readonly1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.QueryLink1)
        Me.Panel1.Controls.Add(Me.AmountLabel)
        Me.Panel1.Controls.Add(Me.AmountKryptonTextBox)
        Me.Panel1.Controls.Add(Me.ConvRateLabel)
        Me.Panel1.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.Panel1.Controls.Add(Me.ConvCodeLabel)
        Me.Panel1.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.Panel1.Location = New System.Drawing.Point(3, 173)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 61)
        Me.Panel1.TabIndex = 7
        '
        'WOLUI
        '
        Me.Size = New System.Drawing.Size(910, 490)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WOLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOLBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox


    Friend WithEvents RateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ServiceCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WoIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorkingHoursKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ChargeKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ServiceIRLink As velvatix.UI.QueryLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkingHoursLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ChargeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ServiceCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
