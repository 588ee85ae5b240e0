Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class INSUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.InsRegNoLabel = New Gizmox.WebGUI.Forms.Label()
    Me.InsTypeLabel = New Gizmox.WebGUI.Forms.Label()
    Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
    Me.IssuedByLabel = New Gizmox.WebGUI.Forms.Label()
    Me.IssuedDateLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label()
    Me.EmpPercentLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ComPercentLabel = New Gizmox.WebGUI.Forms.Label()
    Me.StartDateLabel = New Gizmox.WebGUI.Forms.Label()
    Me.HospitalLabel = New Gizmox.WebGUI.Forms.Label()
    Me.InsNotesLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ExtendedInfoLabel = New Gizmox.WebGUI.Forms.Label()
    Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
    Me.ExtValue1Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtValue2Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtValue3Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtValue4Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtValue5Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate5Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
    Me.INSBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
    Me.InsRegNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.InsTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.IssuedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.IssuedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.EmpPercentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ComPercentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.StartDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.HospitalKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.key = New Gizmox.WebGUI.Forms.Panel()
    Me.LineNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CalendarLink1 = New velvatix.UI.CalendarLink()
    Me.CalendarLink2 = New velvatix.UI.CalendarLink()
    Me.CalendarLink3 = New velvatix.UI.CalendarLink()
    Me.CalendarLink4 = New velvatix.UI.CalendarLink()
    Me.CalendarLink5 = New velvatix.UI.CalendarLink()
    Me.CalendarLink6 = New velvatix.UI.CalendarLink()
    Me.CalendarLink7 = New velvatix.UI.CalendarLink()
    Me.CalendarLink8 = New velvatix.UI.CalendarLink()
    Me.QueryLink7 = New velvatix.UI.QueryLink()
    Me.WP.SuspendLayout()
    Me.Part.SuspendLayout()
    CType(Me.INSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.key.SuspendLayout()
    Me.SuspendLayout()
    '
    'WP
    '
    Me.WP.Controls.Add(Me.InsRegNoKryptonTextBox)
    Me.WP.Controls.Add(Me.QueryLink7)
    Me.WP.Controls.Add(Me.KryptonLabel12)
    Me.WP.Controls.Add(Me.CalendarLink8)
    Me.WP.Controls.Add(Me.CalendarLink7)
    Me.WP.Controls.Add(Me.CalendarLink6)
    Me.WP.Controls.Add(Me.CalendarLink3)
    Me.WP.Controls.Add(Me.CalendarLink5)
    Me.WP.Controls.Add(Me.CalendarLink2)
    Me.WP.Controls.Add(Me.CalendarLink4)
    Me.WP.Controls.Add(Me.CalendarLink1)
    Me.WP.Controls.Add(Me.key)
    Me.WP.Controls.Add(Me.ExtDesc5Label)
    Me.WP.Controls.Add(Me.ExtDesc5KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDesc4Label)
    Me.WP.Controls.Add(Me.ExtDesc4KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDesc3Label)
    Me.WP.Controls.Add(Me.ExtDesc3KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDesc2Label)
    Me.WP.Controls.Add(Me.ExtDesc2KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDesc1Label)
    Me.WP.Controls.Add(Me.ExtDesc1KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDate5Label)
    Me.WP.Controls.Add(Me.ExtDate5KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDate4Label)
    Me.WP.Controls.Add(Me.ExtDate4KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDate3Label)
    Me.WP.Controls.Add(Me.ExtDate3KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDate2Label)
    Me.WP.Controls.Add(Me.ExtDate2KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtDate1Label)
    Me.WP.Controls.Add(Me.ExtDate1KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtValue5Label)
    Me.WP.Controls.Add(Me.ExtValue5KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtValue4Label)
    Me.WP.Controls.Add(Me.ExtValue4KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtValue3Label)
    Me.WP.Controls.Add(Me.ExtValue3KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtValue2Label)
    Me.WP.Controls.Add(Me.ExtValue2KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtValue1Label)
    Me.WP.Controls.Add(Me.ExtValue1KryptonTextBox)
    Me.WP.Controls.Add(Me.ExtendedInfoLabel)
    Me.WP.Controls.Add(Me.InsNotesLabel)
    Me.WP.Controls.Add(Me.NotesKryptonTextBox)
    Me.WP.Controls.Add(Me.HospitalLabel)
    Me.WP.Controls.Add(Me.HospitalKryptonTextBox)
    Me.WP.Controls.Add(Me.StartDateLabel)
    Me.WP.Controls.Add(Me.StartDateKryptonTextBox)
    Me.WP.Controls.Add(Me.ComPercentLabel)
    Me.WP.Controls.Add(Me.ComPercentKryptonTextBox)
    Me.WP.Controls.Add(Me.EmpPercentLabel)
    Me.WP.Controls.Add(Me.EmpPercentKryptonTextBox)
    Me.WP.Controls.Add(Me.ExpiryDateLabel)
    Me.WP.Controls.Add(Me.ExpiryDateKryptonTextBox)
    Me.WP.Controls.Add(Me.IssuedDateLabel)
    Me.WP.Controls.Add(Me.IssuedDateKryptonTextBox)
    Me.WP.Controls.Add(Me.IssuedByLabel)
    Me.WP.Controls.Add(Me.IssuedByKryptonTextBox)
    Me.WP.Controls.Add(Me.EmplCodeLabel)
    Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
    Me.WP.Controls.Add(Me.InsTypeLabel)
    Me.WP.Controls.Add(Me.InsTypeKryptonTextBox)
    Me.WP.Controls.Add(Me.InsRegNoLabel)
    Me.WP.Size = New System.Drawing.Size(835, 634)
    '
    'Part
    '
    Me.Part.Size = New System.Drawing.Size(837, 712)
    Me.Part.Controls.SetChildIndex(Me.WP, 0)
    '
    'InsRegNoLabel
    '
    Me.InsRegNoLabel.Location = New System.Drawing.Point(23, 20)
    Me.InsRegNoLabel.Name = "InsRegNoLabel"
    Me.InsRegNoLabel.Size = New System.Drawing.Size(140, 20)
    Me.InsRegNoLabel.TabIndex = 0
    Me.InsRegNoLabel.Text = "Ins Reg No:"
    '
    'InsTypeLabel
    '
    Me.InsTypeLabel.Location = New System.Drawing.Point(23, 45)
    Me.InsTypeLabel.Name = "InsTypeLabel"
    Me.InsTypeLabel.Size = New System.Drawing.Size(119, 20)
    Me.InsTypeLabel.TabIndex = 2
    Me.InsTypeLabel.Text = "Ins Type:"
    '
    'EmplCodeLabel
    '
    Me.EmplCodeLabel.Location = New System.Drawing.Point(23, 108)
    Me.EmplCodeLabel.Name = "EmplCodeLabel"
    Me.EmplCodeLabel.Size = New System.Drawing.Size(140, 20)
    Me.EmplCodeLabel.TabIndex = 4
    Me.EmplCodeLabel.Text = "Empl Code:"
    '
    'IssuedByLabel
    '
    Me.IssuedByLabel.Location = New System.Drawing.Point(23, 74)
    Me.IssuedByLabel.Name = "IssuedByLabel"
    Me.IssuedByLabel.Size = New System.Drawing.Size(140, 20)
    Me.IssuedByLabel.TabIndex = 6
    Me.IssuedByLabel.Text = "Issued By:"
    '
    'IssuedDateLabel
    '
    Me.IssuedDateLabel.Location = New System.Drawing.Point(497, 105)
    Me.IssuedDateLabel.Name = "IssuedDateLabel"
    Me.IssuedDateLabel.Size = New System.Drawing.Size(92, 20)
    Me.IssuedDateLabel.TabIndex = 8
    Me.IssuedDateLabel.Text = "Issued Date:"
    '
    'ExpiryDateLabel
    '
    Me.ExpiryDateLabel.Location = New System.Drawing.Point(497, 167)
    Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
    Me.ExpiryDateLabel.Size = New System.Drawing.Size(90, 20)
    Me.ExpiryDateLabel.TabIndex = 10
    Me.ExpiryDateLabel.Text = "Expiry Date:"
    '
    'EmpPercentLabel
    '
    Me.EmpPercentLabel.Location = New System.Drawing.Point(23, 139)
    Me.EmpPercentLabel.Name = "EmpPercentLabel"
    Me.EmpPercentLabel.Size = New System.Drawing.Size(140, 20)
    Me.EmpPercentLabel.TabIndex = 12
    Me.EmpPercentLabel.Text = "Emp Percent:"
    '
    'ComPercentLabel
    '
    Me.ComPercentLabel.Location = New System.Drawing.Point(23, 170)
    Me.ComPercentLabel.Name = "ComPercentLabel"
    Me.ComPercentLabel.Size = New System.Drawing.Size(140, 20)
    Me.ComPercentLabel.TabIndex = 14
    Me.ComPercentLabel.Text = "Com Percent:"
    '
    'StartDateLabel
    '
    Me.StartDateLabel.Location = New System.Drawing.Point(497, 136)
    Me.StartDateLabel.Name = "StartDateLabel"
    Me.StartDateLabel.Size = New System.Drawing.Size(80, 20)
    Me.StartDateLabel.TabIndex = 16
    Me.StartDateLabel.Text = "Start Date:"
    '
    'HospitalLabel
    '
    Me.HospitalLabel.Location = New System.Drawing.Point(23, 215)
    Me.HospitalLabel.Name = "HospitalLabel"
    Me.HospitalLabel.Size = New System.Drawing.Size(140, 20)
    Me.HospitalLabel.TabIndex = 18
    Me.HospitalLabel.Text = "Hospital:"
    '
    'InsNotesLabel
    '
    Me.InsNotesLabel.Location = New System.Drawing.Point(23, 246)
    Me.InsNotesLabel.Name = "InsNotesLabel"
    Me.InsNotesLabel.Size = New System.Drawing.Size(140, 20)
    Me.InsNotesLabel.TabIndex = 20
    Me.InsNotesLabel.Text = "Notes:"
    '
    'ExtendedInfoLabel
    '
    Me.ExtendedInfoLabel.CustomStyle = "stTitle"
    Me.ExtendedInfoLabel.Location = New System.Drawing.Point(23, 278)
    Me.ExtendedInfoLabel.Name = "ExtendedInfoLabel"
    Me.ExtendedInfoLabel.Size = New System.Drawing.Size(521, 30)
    Me.ExtendedInfoLabel.TabIndex = 20
    Me.ExtendedInfoLabel.Text = "Extended Info"
    '
    'KryptonLabel12
    '
    Me.KryptonLabel12.Location = New System.Drawing.Point(308, 105)
    Me.KryptonLabel12.Name = "KryptonLabel12"
    Me.KryptonLabel12.Size = New System.Drawing.Size(183, 20)
    Me.KryptonLabel12.TabIndex = 162
    Me.KryptonLabel12.Text = "..."
    '
    'ExtValue1Label
    '
    Me.ExtValue1Label.Location = New System.Drawing.Point(23, 318)
    Me.ExtValue1Label.Name = "ExtValue1Label"
    Me.ExtValue1Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtValue1Label.TabIndex = 22
    Me.ExtValue1Label.Text = "Ext Value1:"
    '
    'ExtValue2Label
    '
    Me.ExtValue2Label.Location = New System.Drawing.Point(23, 349)
    Me.ExtValue2Label.Name = "ExtValue2Label"
    Me.ExtValue2Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtValue2Label.TabIndex = 24
    Me.ExtValue2Label.Text = "Ext Value2:"
    '
    'ExtValue3Label
    '
    Me.ExtValue3Label.Location = New System.Drawing.Point(23, 380)
    Me.ExtValue3Label.Name = "ExtValue3Label"
    Me.ExtValue3Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtValue3Label.TabIndex = 26
    Me.ExtValue3Label.Text = "Ext Value3:"
    '
    'ExtValue4Label
    '
    Me.ExtValue4Label.Location = New System.Drawing.Point(23, 411)
    Me.ExtValue4Label.Name = "ExtValue4Label"
    Me.ExtValue4Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtValue4Label.TabIndex = 28
    Me.ExtValue4Label.Text = "Ext Value4:"
    '
    'ExtValue5Label
    '
    Me.ExtValue5Label.Location = New System.Drawing.Point(23, 442)
    Me.ExtValue5Label.Name = "ExtValue5Label"
    Me.ExtValue5Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtValue5Label.TabIndex = 30
    Me.ExtValue5Label.Text = "Ext Value5:"
    '
    'ExtDate1Label
    '
    Me.ExtDate1Label.Location = New System.Drawing.Point(497, 315)
    Me.ExtDate1Label.Name = "ExtDate1Label"
    Me.ExtDate1Label.Size = New System.Drawing.Size(78, 20)
    Me.ExtDate1Label.TabIndex = 32
    Me.ExtDate1Label.Text = "Ext Date1:"
    '
    'ExtDate2Label
    '
    Me.ExtDate2Label.Location = New System.Drawing.Point(497, 346)
    Me.ExtDate2Label.Name = "ExtDate2Label"
    Me.ExtDate2Label.Size = New System.Drawing.Size(78, 20)
    Me.ExtDate2Label.TabIndex = 34
    Me.ExtDate2Label.Text = "Ext Date2:"
    '
    'ExtDate3Label
    '
    Me.ExtDate3Label.Location = New System.Drawing.Point(497, 377)
    Me.ExtDate3Label.Name = "ExtDate3Label"
    Me.ExtDate3Label.Size = New System.Drawing.Size(78, 20)
    Me.ExtDate3Label.TabIndex = 36
    Me.ExtDate3Label.Text = "Ext Date3:"
    '
    'ExtDate4Label
    '
    Me.ExtDate4Label.Location = New System.Drawing.Point(497, 408)
    Me.ExtDate4Label.Name = "ExtDate4Label"
    Me.ExtDate4Label.Size = New System.Drawing.Size(78, 20)
    Me.ExtDate4Label.TabIndex = 38
    Me.ExtDate4Label.Text = "Ext Date4:"
    '
    'ExtDate5Label
    '
    Me.ExtDate5Label.Location = New System.Drawing.Point(497, 439)
    Me.ExtDate5Label.Name = "ExtDate5Label"
    Me.ExtDate5Label.Size = New System.Drawing.Size(78, 20)
    Me.ExtDate5Label.TabIndex = 40
    Me.ExtDate5Label.Text = "Ext Date5:"
    '
    'ExtDesc1Label
    '
    Me.ExtDesc1Label.Location = New System.Drawing.Point(23, 473)
    Me.ExtDesc1Label.Name = "ExtDesc1Label"
    Me.ExtDesc1Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtDesc1Label.TabIndex = 42
    Me.ExtDesc1Label.Text = "Ext Desc1:"
    '
    'ExtDesc2Label
    '
    Me.ExtDesc2Label.Location = New System.Drawing.Point(23, 504)
    Me.ExtDesc2Label.Name = "ExtDesc2Label"
    Me.ExtDesc2Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtDesc2Label.TabIndex = 44
    Me.ExtDesc2Label.Text = "Ext Desc2:"
    '
    'ExtDesc3Label
    '
    Me.ExtDesc3Label.Location = New System.Drawing.Point(23, 535)
    Me.ExtDesc3Label.Name = "ExtDesc3Label"
    Me.ExtDesc3Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtDesc3Label.TabIndex = 46
    Me.ExtDesc3Label.Text = "Ext Desc3:"
    '
    'ExtDesc4Label
    '
    Me.ExtDesc4Label.Location = New System.Drawing.Point(23, 566)
    Me.ExtDesc4Label.Name = "ExtDesc4Label"
    Me.ExtDesc4Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtDesc4Label.TabIndex = 48
    Me.ExtDesc4Label.Text = "Ext Desc4:"
    '
    'ExtDesc5Label
    '
    Me.ExtDesc5Label.Location = New System.Drawing.Point(23, 597)
    Me.ExtDesc5Label.Name = "ExtDesc5Label"
    Me.ExtDesc5Label.Size = New System.Drawing.Size(140, 20)
    Me.ExtDesc5Label.TabIndex = 50
    Me.ExtDesc5Label.Text = "Ext Desc5:"
    '
    'INSBindingSource
    '
    Me.INSBindingSource.DataSource = GetType(velvatix.BO.HR.INS)
    '
    'InsRegNoKryptonTextBox
    '
    Me.InsRegNoKryptonTextBox.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)))
    Me.InsRegNoKryptonTextBox.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
    Me.InsRegNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "InsRegNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.InsRegNoKryptonTextBox.Location = New System.Drawing.Point(174, 13)
    Me.InsRegNoKryptonTextBox.MaxLength = 30
    Me.InsRegNoKryptonTextBox.Name = "InsRegNoKryptonTextBox"
    Me.InsRegNoKryptonTextBox.Size = New System.Drawing.Size(283, 23)
    Me.InsRegNoKryptonTextBox.TabIndex = 0
    '
    'InsTypeKryptonTextBox
    '
    Me.InsTypeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
    Me.InsTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "InsType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.InsTypeKryptonTextBox.Location = New System.Drawing.Point(174, 42)
    Me.InsTypeKryptonTextBox.MaxLength = 10
    Me.InsTypeKryptonTextBox.Name = "InsTypeKryptonTextBox"
    Me.InsTypeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.InsTypeKryptonTextBox.TabIndex = 1
    '
    'EmplCodeKryptonTextBox
    '
    Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(174, 105)
    Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
    Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.EmplCodeKryptonTextBox.TabIndex = 3
    '
    'IssuedByKryptonTextBox
    '
    Me.IssuedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "IssuedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.IssuedByKryptonTextBox.Location = New System.Drawing.Point(174, 71)
    Me.IssuedByKryptonTextBox.Name = "IssuedByKryptonTextBox"
    Me.IssuedByKryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.IssuedByKryptonTextBox.TabIndex = 2
    '
    'IssuedDateKryptonTextBox
    '
    Me.IssuedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "IssuedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.IssuedDateKryptonTextBox.Location = New System.Drawing.Point(652, 105)
    Me.IssuedDateKryptonTextBox.Name = "IssuedDateKryptonTextBox"
    Me.IssuedDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.IssuedDateKryptonTextBox.TabIndex = 6
    Me.IssuedDateKryptonTextBox.Tag = ""
    '
    'ExpiryDateKryptonTextBox
    '
    Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(652, 167)
    Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
    Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExpiryDateKryptonTextBox.TabIndex = 8
    Me.ExpiryDateKryptonTextBox.Tag = ""
    '
    'EmpPercentKryptonTextBox
    '
    Me.EmpPercentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "EmpPercent", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.EmpPercentKryptonTextBox.Location = New System.Drawing.Point(174, 136)
    Me.EmpPercentKryptonTextBox.Name = "EmpPercentKryptonTextBox"
    Me.EmpPercentKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.EmpPercentKryptonTextBox.TabIndex = 4
    '
    'ComPercentKryptonTextBox
    '
    Me.ComPercentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ComPercent", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ComPercentKryptonTextBox.Location = New System.Drawing.Point(174, 167)
    Me.ComPercentKryptonTextBox.Name = "ComPercentKryptonTextBox"
    Me.ComPercentKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ComPercentKryptonTextBox.TabIndex = 5
    '
    'StartDateKryptonTextBox
    '
    Me.StartDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "StartDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.StartDateKryptonTextBox.Location = New System.Drawing.Point(652, 136)
    Me.StartDateKryptonTextBox.Name = "StartDateKryptonTextBox"
    Me.StartDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.StartDateKryptonTextBox.TabIndex = 7
    Me.StartDateKryptonTextBox.Tag = ""
    '
    'HospitalKryptonTextBox
    '
    Me.HospitalKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "Hospital", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.HospitalKryptonTextBox.Location = New System.Drawing.Point(174, 212)
    Me.HospitalKryptonTextBox.Name = "HospitalKryptonTextBox"
    Me.HospitalKryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.HospitalKryptonTextBox.TabIndex = 9
    '
    'NotesKryptonTextBox
    '
    Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.NotesKryptonTextBox.Location = New System.Drawing.Point(174, 243)
    Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
    Me.NotesKryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.NotesKryptonTextBox.TabIndex = 10
    '
    'ExtValue1KryptonTextBox
    '
    Me.ExtValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtValue1KryptonTextBox.Location = New System.Drawing.Point(174, 315)
    Me.ExtValue1KryptonTextBox.Name = "ExtValue1KryptonTextBox"
    Me.ExtValue1KryptonTextBox.Size = New System.Drawing.Size(134, 23)
    Me.ExtValue1KryptonTextBox.TabIndex = 11
    '
    'ExtValue2KryptonTextBox
    '
    Me.ExtValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtValue2KryptonTextBox.Location = New System.Drawing.Point(174, 346)
    Me.ExtValue2KryptonTextBox.Name = "ExtValue2KryptonTextBox"
    Me.ExtValue2KryptonTextBox.Size = New System.Drawing.Size(134, 23)
    Me.ExtValue2KryptonTextBox.TabIndex = 12
    '
    'ExtValue3KryptonTextBox
    '
    Me.ExtValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtValue3KryptonTextBox.Location = New System.Drawing.Point(174, 377)
    Me.ExtValue3KryptonTextBox.Name = "ExtValue3KryptonTextBox"
    Me.ExtValue3KryptonTextBox.Size = New System.Drawing.Size(134, 23)
    Me.ExtValue3KryptonTextBox.TabIndex = 13
    '
    'ExtValue4KryptonTextBox
    '
    Me.ExtValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtValue4KryptonTextBox.Location = New System.Drawing.Point(174, 408)
    Me.ExtValue4KryptonTextBox.Name = "ExtValue4KryptonTextBox"
    Me.ExtValue4KryptonTextBox.Size = New System.Drawing.Size(134, 23)
    Me.ExtValue4KryptonTextBox.TabIndex = 14
    '
    'ExtValue5KryptonTextBox
    '
    Me.ExtValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtValue5KryptonTextBox.Location = New System.Drawing.Point(174, 439)
    Me.ExtValue5KryptonTextBox.Name = "ExtValue5KryptonTextBox"
    Me.ExtValue5KryptonTextBox.Size = New System.Drawing.Size(134, 23)
    Me.ExtValue5KryptonTextBox.TabIndex = 15
    '
    'ExtDate1KryptonTextBox
    '
    Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(652, 315)
    Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
    Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExtDate1KryptonTextBox.TabIndex = 21
    Me.ExtDate1KryptonTextBox.Tag = ""
    '
    'ExtDate2KryptonTextBox
    '
    Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(652, 346)
    Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
    Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExtDate2KryptonTextBox.TabIndex = 22
    Me.ExtDate2KryptonTextBox.Tag = ""
    '
    'ExtDate3KryptonTextBox
    '
    Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(652, 377)
    Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
    Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExtDate3KryptonTextBox.TabIndex = 23
    Me.ExtDate3KryptonTextBox.Tag = ""
    '
    'ExtDate4KryptonTextBox
    '
    Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(652, 408)
    Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
    Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExtDate4KryptonTextBox.TabIndex = 24
    Me.ExtDate4KryptonTextBox.Tag = ""
    '
    'ExtDate5KryptonTextBox
    '
    Me.ExtDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDate5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate5KryptonTextBox.Location = New System.Drawing.Point(652, 439)
    Me.ExtDate5KryptonTextBox.Name = "ExtDate5KryptonTextBox"
    Me.ExtDate5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ExtDate5KryptonTextBox.TabIndex = 25
    Me.ExtDate5KryptonTextBox.Tag = ""
    '
    'ExtDesc1KryptonTextBox
    '
    Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(174, 470)
    Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
    Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.ExtDesc1KryptonTextBox.TabIndex = 16
    '
    'ExtDesc2KryptonTextBox
    '
    Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(174, 501)
    Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
    Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.ExtDesc2KryptonTextBox.TabIndex = 17
    '
    'ExtDesc3KryptonTextBox
    '
    Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(174, 532)
    Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
    Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.ExtDesc3KryptonTextBox.TabIndex = 18
    '
    'ExtDesc4KryptonTextBox
    '
    Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(174, 563)
    Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
    Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.ExtDesc4KryptonTextBox.TabIndex = 19
    '
    'ExtDesc5KryptonTextBox
    '
    Me.ExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "ExtDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc5KryptonTextBox.Location = New System.Drawing.Point(174, 594)
    Me.ExtDesc5KryptonTextBox.Name = "ExtDesc5KryptonTextBox"
    Me.ExtDesc5KryptonTextBox.Size = New System.Drawing.Size(578, 23)
    Me.ExtDesc5KryptonTextBox.TabIndex = 20
    '
    'key
    '
    Me.key.Controls.Add(Me.LineNoTextBox)
    Me.key.Location = New System.Drawing.Point(607, 7)
    Me.key.Name = "key"
    Me.key.Size = New System.Drawing.Size(158, 44)
    Me.key.TabIndex = 0
    '
    'LineNoTextBox
    '
    Me.LineNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.INSBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.LineNoTextBox.Location = New System.Drawing.Point(34, 3)
    Me.LineNoTextBox.Name = "LineNoTextBox"
    Me.LineNoTextBox.Size = New System.Drawing.Size(111, 26)
    Me.LineNoTextBox.TabIndex = 0
    '
    'CalendarLink1
    '
    Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink1.DateTextBox = Me.IssuedDateKryptonTextBox
    Me.CalendarLink1.LinkLabel = Nothing
    Me.CalendarLink1.Location = New System.Drawing.Point(752, 105)
    Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink1.Name = "CalendarLink1"
    Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink1.TabIndex = 161
    Me.CalendarLink1.TabStop = False
    '
    'CalendarLink2
    '
    Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink2.DateTextBox = Me.StartDateKryptonTextBox
    Me.CalendarLink2.LinkLabel = Nothing
    Me.CalendarLink2.Location = New System.Drawing.Point(752, 136)
    Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink2.Name = "CalendarLink2"
    Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink2.TabIndex = 161
    Me.CalendarLink2.TabStop = False
    '
    'CalendarLink3
    '
    Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink3.DateTextBox = Me.ExpiryDateKryptonTextBox
    Me.CalendarLink3.LinkLabel = Nothing
    Me.CalendarLink3.Location = New System.Drawing.Point(752, 167)
    Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink3.Name = "CalendarLink3"
    Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink3.TabIndex = 161
    Me.CalendarLink3.TabStop = False
    '
    'CalendarLink4
    '
    Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink4.DateTextBox = Me.ExtDate1KryptonTextBox
    Me.CalendarLink4.LinkLabel = Nothing
    Me.CalendarLink4.Location = New System.Drawing.Point(752, 315)
    Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink4.Name = "CalendarLink4"
    Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink4.TabIndex = 161
    Me.CalendarLink4.TabStop = False
    '
    'CalendarLink5
    '
    Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink5.DateTextBox = Me.ExtDate2KryptonTextBox
    Me.CalendarLink5.LinkLabel = Nothing
    Me.CalendarLink5.Location = New System.Drawing.Point(752, 346)
    Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink5.Name = "CalendarLink5"
    Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink5.TabIndex = 161
    Me.CalendarLink5.TabStop = False
    '
    'CalendarLink6
    '
    Me.CalendarLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink6.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink6.DateTextBox = Me.ExtDate3KryptonTextBox
    Me.CalendarLink6.LinkLabel = Nothing
    Me.CalendarLink6.Location = New System.Drawing.Point(752, 377)
    Me.CalendarLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink6.Name = "CalendarLink6"
    Me.CalendarLink6.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink6.TabIndex = 161
    Me.CalendarLink6.TabStop = False
    '
    'CalendarLink7
    '
    Me.CalendarLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink7.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink7.DateTextBox = Me.ExtDate4KryptonTextBox
    Me.CalendarLink7.LinkLabel = Nothing
    Me.CalendarLink7.Location = New System.Drawing.Point(752, 408)
    Me.CalendarLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink7.Name = "CalendarLink7"
    Me.CalendarLink7.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink7.TabIndex = 161
    Me.CalendarLink7.TabStop = False
    '
    'CalendarLink8
    '
    Me.CalendarLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink8.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink8.DateTextBox = Me.ExtDate5KryptonTextBox
    Me.CalendarLink8.LinkLabel = Nothing
    Me.CalendarLink8.Location = New System.Drawing.Point(752, 439)
    Me.CalendarLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink8.Name = "CalendarLink8"
    Me.CalendarLink8.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink8.TabIndex = 161
    Me.CalendarLink8.TabStop = False
    '
    'QueryLink7
    '
    Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
    Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
    Me.QueryLink7.LinkLabel = Nothing
    Me.QueryLink7.LinkSourceCode = "EMP"
    Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
    Me.QueryLink7.Location = New System.Drawing.Point(281, 102)
    Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.QueryLink7.Name = "QueryLink7"
    Me.QueryLink7.Prompt = ""
    Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
    Me.QueryLink7.TabIndex = 163
    '
    'INSUI
    '
    Me.Size = New System.Drawing.Size(837, 712)
    Me.WP.ResumeLayout(False)
    Me.Part.ResumeLayout(False)
    CType(Me.INSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.key.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
    Friend WithEvents InsRegNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents INSBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HospitalKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StartDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ComPercentKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmpPercentKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpiryDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IssuedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IssuedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InsTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink8 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink7 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink6 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents ExtDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtendedInfoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HospitalLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StartDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComPercentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPercentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsRegNoLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents LineNoTextBox As Gizmox.WebGUI.Forms.TextBox

End Class
End Namespace
