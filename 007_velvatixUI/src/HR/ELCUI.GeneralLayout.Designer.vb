Namespace HR
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.ElcDate1Label.Size = New System.Drawing.Size(59, 19)
        Me.ElcDate1Label.TabIndex = 292
        Me.ElcDate1Label.Text = "Elc Date1:"
        '
        'ElcDate0Label
        '
        Me.ElcDate0Label.Location = New System.Drawing.Point(490, 6)
        Me.ElcDate0Label.Name = "ElcDate0Label"
        Me.ElcDate0Label.Size = New System.Drawing.Size(59, 19)
        Me.ElcDate0Label.TabIndex = 288
        Me.ElcDate0Label.Text = "Elc Date0:"
        '
        'ElcValue20Label
        '
        Me.ElcValue20Label.Location = New System.Drawing.Point(12, 542)
        Me.ElcValue20Label.Name = "ElcValue20Label"
        Me.ElcValue20Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue20Label.TabIndex = 286
        Me.ElcValue20Label.Text = "Elc Value20:"
        '
        'ElcValue19Label
        '
        Me.ElcValue19Label.Location = New System.Drawing.Point(12, 514)
        Me.ElcValue19Label.Name = "ElcValue19Label"
        Me.ElcValue19Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue19Label.TabIndex = 282
        Me.ElcValue19Label.Text = "Elc Value19:"
        '
        'ElcValue18Label
        '
        Me.ElcValue18Label.Location = New System.Drawing.Point(12, 486)
        Me.ElcValue18Label.Name = "ElcValue18Label"
        Me.ElcValue18Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue18Label.TabIndex = 279
        Me.ElcValue18Label.Text = "Elc Value18:"
        '
        'ElcValue17Label
        '
        Me.ElcValue17Label.Location = New System.Drawing.Point(12, 458)
        Me.ElcValue17Label.Name = "ElcValue17Label"
        Me.ElcValue17Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue17Label.TabIndex = 277
        Me.ElcValue17Label.Text = "Elc Value17:"
        '
        'ElcValue16Label
        '
        Me.ElcValue16Label.Location = New System.Drawing.Point(12, 430)
        Me.ElcValue16Label.Name = "ElcValue16Label"
        Me.ElcValue16Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue16Label.TabIndex = 274
        Me.ElcValue16Label.Text = "Elc Value16:"
        '
        'ElcValue15Label
        '
        Me.ElcValue15Label.Location = New System.Drawing.Point(12, 402)
        Me.ElcValue15Label.Name = "ElcValue15Label"
        Me.ElcValue15Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue15Label.TabIndex = 270
        Me.ElcValue15Label.Text = "Elc Value15:"
        '
        'ElcValue14Label
        '
        Me.ElcValue14Label.Location = New System.Drawing.Point(12, 374)
        Me.ElcValue14Label.Name = "ElcValue14Label"
        Me.ElcValue14Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue14Label.TabIndex = 268
        Me.ElcValue14Label.Text = "Elc Value14:"
        '
        'ElcValue13Label
        '
        Me.ElcValue13Label.Location = New System.Drawing.Point(12, 346)
        Me.ElcValue13Label.Name = "ElcValue13Label"
        Me.ElcValue13Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue13Label.TabIndex = 265
        Me.ElcValue13Label.Text = "Elc Value13:"
        '
        'ElcValue12Label
        '
        Me.ElcValue12Label.Location = New System.Drawing.Point(12, 318)
        Me.ElcValue12Label.Name = "ElcValue12Label"
        Me.ElcValue12Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue12Label.TabIndex = 262
        Me.ElcValue12Label.Text = "Elc Value12:"
        '
        'ElcValue11Label
        '
        Me.ElcValue11Label.Location = New System.Drawing.Point(12, 290)
        Me.ElcValue11Label.Name = "ElcValue11Label"
        Me.ElcValue11Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue11Label.TabIndex = 258
        Me.ElcValue11Label.Text = "Elc Value11:"
        '
        'ElcValue10Label
        '
        Me.ElcValue10Label.Location = New System.Drawing.Point(12, 262)
        Me.ElcValue10Label.Name = "ElcValue10Label"
        Me.ElcValue10Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue10Label.TabIndex = 255
        Me.ElcValue10Label.Text = "Elc Value10:"
        '
        'ElcValue09Label
        '
        Me.ElcValue09Label.Location = New System.Drawing.Point(12, 234)
        Me.ElcValue09Label.Name = "ElcValue09Label"
        Me.ElcValue09Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue09Label.TabIndex = 253
        Me.ElcValue09Label.Text = "Elc Value09:"
        '
        'ElcValue08Label
        '
        Me.ElcValue08Label.Location = New System.Drawing.Point(12, 206)
        Me.ElcValue08Label.Name = "ElcValue08Label"
        Me.ElcValue08Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue08Label.TabIndex = 250
        Me.ElcValue08Label.Text = "Elc Value08:"
        '
        'ElcValue07Label
        '
        Me.ElcValue07Label.Location = New System.Drawing.Point(12, 178)
        Me.ElcValue07Label.Name = "ElcValue07Label"
        Me.ElcValue07Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue07Label.TabIndex = 246
        Me.ElcValue07Label.Text = "Elc Value07:"
        '
        'ElcValue06Label
        '
        Me.ElcValue06Label.Location = New System.Drawing.Point(12, 150)
        Me.ElcValue06Label.Name = "ElcValue06Label"
        Me.ElcValue06Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue06Label.TabIndex = 244
        Me.ElcValue06Label.Text = "Elc Value06:"
        '
        'ElcValue05Label
        '
        Me.ElcValue05Label.Location = New System.Drawing.Point(12, 122)
        Me.ElcValue05Label.Name = "ElcValue05Label"
        Me.ElcValue05Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue05Label.TabIndex = 241
        Me.ElcValue05Label.Text = "Elc Value05:"
        '
        'ElcValue04Label
        '
        Me.ElcValue04Label.Location = New System.Drawing.Point(12, 94)
        Me.ElcValue04Label.Name = "ElcValue04Label"
        Me.ElcValue04Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue04Label.TabIndex = 238
        Me.ElcValue04Label.Text = "Elc Value04:"
        '
        'ElcValue03Label
        '
        Me.ElcValue03Label.Location = New System.Drawing.Point(12, 66)
        Me.ElcValue03Label.Name = "ElcValue03Label"
        Me.ElcValue03Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue03Label.TabIndex = 235
        Me.ElcValue03Label.Text = "Elc Value03:"
        '
        'ElcValue02Label
        '
        Me.ElcValue02Label.Location = New System.Drawing.Point(12, 38)
        Me.ElcValue02Label.Name = "ElcValue02Label"
        Me.ElcValue02Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue02Label.TabIndex = 232
        Me.ElcValue02Label.Text = "Elc Value02:"
        '
        'ElcValue01Label
        '
        Me.ElcValue01Label.Location = New System.Drawing.Point(12, 10)
        Me.ElcValue01Label.Name = "ElcValue01Label"
        Me.ElcValue01Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue01Label.TabIndex = 228
        Me.ElcValue01Label.Text = "Elc Value01:"
        '
        'Value0Label
        '
        Me.Value0Label.Location = New System.Drawing.Point(10, 212)
        Me.Value0Label.Name = "Value0Label"
        Me.Value0Label.Size = New System.Drawing.Size(47, 19)
        Me.Value0Label.TabIndex = 18
        Me.Value0Label.Text = "Value0:"
        '
        'Value1Label
        '
        Me.Value1Label.Location = New System.Drawing.Point(10, 243)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 20
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.Location = New System.Drawing.Point(10, 274)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 22
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.Location = New System.Drawing.Point(10, 305)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 24
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.Location = New System.Drawing.Point(10, 336)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 26
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.Location = New System.Drawing.Point(10, 367)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 28
        Me.Value5Label.Text = "Value5:"
        '
        'Value6Label
        '
        Me.Value6Label.Location = New System.Drawing.Point(10, 398)
        Me.Value6Label.Name = "Value6Label"
        Me.Value6Label.Size = New System.Drawing.Size(47, 19)
        Me.Value6Label.TabIndex = 30
        Me.Value6Label.Text = "Value6:"
        '
        'Value7Label
        '
        Me.Value7Label.Location = New System.Drawing.Point(10, 429)
        Me.Value7Label.Name = "Value7Label"
        Me.Value7Label.Size = New System.Drawing.Size(47, 19)
        Me.Value7Label.TabIndex = 32
        Me.Value7Label.Text = "Value7:"
        '
        'Value8Label
        '
        Me.Value8Label.Location = New System.Drawing.Point(10, 460)
        Me.Value8Label.Name = "Value8Label"
        Me.Value8Label.Size = New System.Drawing.Size(47, 19)
        Me.Value8Label.TabIndex = 34
        Me.Value8Label.Text = "Value8:"
        '
        'Value9Label
        '
        Me.Value9Label.Location = New System.Drawing.Point(10, 491)
        Me.Value9Label.Name = "Value9Label"
        Me.Value9Label.Size = New System.Drawing.Size(47, 19)
        Me.Value9Label.TabIndex = 36
        Me.Value9Label.Text = "Value9:"
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.Location = New System.Drawing.Point(345, 212)
        Me.ExtDesc0Label.Name = "ExtDesc0Label"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc0Label.TabIndex = 38
        Me.ExtDesc0Label.Text = "Ext Desc0:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.Location = New System.Drawing.Point(345, 243)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc1Label.TabIndex = 40
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.Location = New System.Drawing.Point(345, 274)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc2Label.TabIndex = 42
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.Location = New System.Drawing.Point(345, 305)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc3Label.TabIndex = 44
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.Location = New System.Drawing.Point(345, 336)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc4Label.TabIndex = 46
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'ExtDesc5Label
        '
        Me.ExtDesc5Label.Location = New System.Drawing.Point(345, 367)
        Me.ExtDesc5Label.Name = "ExtDesc5Label"
        Me.ExtDesc5Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc5Label.TabIndex = 48
        Me.ExtDesc5Label.Text = "Ext Desc5:"
        '
        'ExtDesc6Label
        '
        Me.ExtDesc6Label.Location = New System.Drawing.Point(345, 398)
        Me.ExtDesc6Label.Name = "ExtDesc6Label"
        Me.ExtDesc6Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc6Label.TabIndex = 50
        Me.ExtDesc6Label.Text = "Ext Desc6:"
        '
        'ExtDesc7Label
        '
        Me.ExtDesc7Label.Location = New System.Drawing.Point(345, 429)
        Me.ExtDesc7Label.Name = "ExtDesc7Label"
        Me.ExtDesc7Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc7Label.TabIndex = 52
        Me.ExtDesc7Label.Text = "Ext Desc7:"
        '
        'ExtDesc8Label
        '
        Me.ExtDesc8Label.Location = New System.Drawing.Point(345, 460)
        Me.ExtDesc8Label.Name = "ExtDesc8Label"
        Me.ExtDesc8Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc8Label.TabIndex = 54
        Me.ExtDesc8Label.Text = "Ext Desc8:"
        '
        'ExtDesc9Label
        '
        Me.ExtDesc9Label.Location = New System.Drawing.Point(345, 491)
        Me.ExtDesc9Label.Name = "ExtDesc9Label"
        Me.ExtDesc9Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc9Label.TabIndex = 56
        Me.ExtDesc9Label.Text = "Ext Desc9:"
        '
        'ELCBindingSource
        '
        Me.ELCBindingSource.DataSource = GetType(velvatix.BO.HR.ELC)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ELCBindingSource, True)
        '
        'CtrNoKryptonTextBox
        '
        Me.CtrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "CtrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CtrNoKryptonTextBox.Location = New System.Drawing.Point(25, 7)
        Me.CtrNoKryptonTextBox.MaxLength = 30
        Me.CtrNoKryptonTextBox.Name = "CtrNoKryptonTextBox"
        Me.CtrNoKryptonTextBox.Size = New System.Drawing.Size(253, 22)
        Me.CtrNoKryptonTextBox.TabIndex = 0
        '
        'CtrTypeKryptonTextBox
        '
        Me.CtrTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "CtrType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CtrTypeKryptonTextBox.Location = New System.Drawing.Point(728, 13)
        Me.CtrTypeKryptonTextBox.Name = "CtrTypeKryptonTextBox"
        Me.CtrTypeKryptonTextBox.Size = New System.Drawing.Size(181, 22)
        Me.CtrTypeKryptonTextBox.TabIndex = 2
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(149, 44)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(123, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'IssuedDateKryptonTextBox
        '
        Me.IssuedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "IssuedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedDateKryptonTextBox.Location = New System.Drawing.Point(148, 16)
        Me.IssuedDateKryptonTextBox.Name = "IssuedDateKryptonTextBox"
        Me.IssuedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssuedDateKryptonTextBox.TabIndex = 0
        Me.IssuedDateKryptonTextBox.Tag = ""
        '
        'ExpiryDateKryptonTextBox
        '
        Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(727, 16)
        Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
        Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpiryDateKryptonTextBox.TabIndex = 2
        Me.ExpiryDateKryptonTextBox.Tag = ""
        '
        'CtrStatusKryptonTextBox
        '
        Me.CtrStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "CtrStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CtrStatusKryptonTextBox.Location = New System.Drawing.Point(728, 44)
        Me.CtrStatusKryptonTextBox.Name = "CtrStatusKryptonTextBox"
        Me.CtrStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CtrStatusKryptonTextBox.TabIndex = 3
        '
        'BaseSalaryKryptonTextBox
        '
        Me.BaseSalaryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "BaseSalary", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseSalaryKryptonTextBox.Location = New System.Drawing.Point(727, 65)
        Me.BaseSalaryKryptonTextBox.Name = "BaseSalaryKryptonTextBox"
        Me.BaseSalaryKryptonTextBox.Size = New System.Drawing.Size(181, 22)
        Me.BaseSalaryKryptonTextBox.TabIndex = 6
        Me.BaseSalaryKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(727, 96)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 7
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(148, 162)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(765, 22)
        Me.NotesKryptonTextBox.TabIndex = 8
        '
        'Value0KryptonTextBox
        '
        Me.Value0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value0KryptonTextBox.Location = New System.Drawing.Point(148, 212)
        Me.Value0KryptonTextBox.Name = "Value0KryptonTextBox"
        Me.Value0KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value0KryptonTextBox.TabIndex = 9
        Me.Value0KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(148, 243)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value1KryptonTextBox.TabIndex = 10
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(148, 274)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value2KryptonTextBox.TabIndex = 11
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(148, 305)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value3KryptonTextBox.TabIndex = 12
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(148, 336)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value4KryptonTextBox.TabIndex = 13
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(148, 367)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value5KryptonTextBox.TabIndex = 14
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value6KryptonTextBox
        '
        Me.Value6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value6KryptonTextBox.Location = New System.Drawing.Point(148, 398)
        Me.Value6KryptonTextBox.Name = "Value6KryptonTextBox"
        Me.Value6KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value6KryptonTextBox.TabIndex = 15
        Me.Value6KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value7KryptonTextBox
        '
        Me.Value7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value7KryptonTextBox.Location = New System.Drawing.Point(148, 429)
        Me.Value7KryptonTextBox.Name = "Value7KryptonTextBox"
        Me.Value7KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value7KryptonTextBox.TabIndex = 16
        Me.Value7KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value8KryptonTextBox
        '
        Me.Value8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value8KryptonTextBox.Location = New System.Drawing.Point(148, 460)
        Me.Value8KryptonTextBox.Name = "Value8KryptonTextBox"
        Me.Value8KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value8KryptonTextBox.TabIndex = 17
        Me.Value8KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value9KryptonTextBox
        '
        Me.Value9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Value9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value9KryptonTextBox.Location = New System.Drawing.Point(148, 491)
        Me.Value9KryptonTextBox.Name = "Value9KryptonTextBox"
        Me.Value9KryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.Value9KryptonTextBox.TabIndex = 18
        Me.Value9KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ExtDesc0KryptonTextBox
        '
        Me.ExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0KryptonTextBox.Location = New System.Drawing.Point(500, 212)
        Me.ExtDesc0KryptonTextBox.Name = "ExtDesc0KryptonTextBox"
        Me.ExtDesc0KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc0KryptonTextBox.TabIndex = 19
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(500, 243)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 20
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(500, 274)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 21
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(500, 305)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 22
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(500, 336)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 23
        '
        'ExtDesc5KryptonTextBox
        '
        Me.ExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc5KryptonTextBox.Location = New System.Drawing.Point(500, 367)
        Me.ExtDesc5KryptonTextBox.Name = "ExtDesc5KryptonTextBox"
        Me.ExtDesc5KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc5KryptonTextBox.TabIndex = 24
        '
        'ExtDesc6KryptonTextBox
        '
        Me.ExtDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc6KryptonTextBox.Location = New System.Drawing.Point(500, 398)
        Me.ExtDesc6KryptonTextBox.Name = "ExtDesc6KryptonTextBox"
        Me.ExtDesc6KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc6KryptonTextBox.TabIndex = 25
        '
        'ExtDesc7KryptonTextBox
        '
        Me.ExtDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc7KryptonTextBox.Location = New System.Drawing.Point(500, 429)
        Me.ExtDesc7KryptonTextBox.Name = "ExtDesc7KryptonTextBox"
        Me.ExtDesc7KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc7KryptonTextBox.TabIndex = 26
        '
        'ExtDesc8KryptonTextBox
        '
        Me.ExtDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc8KryptonTextBox.Location = New System.Drawing.Point(500, 460)
        Me.ExtDesc8KryptonTextBox.Name = "ExtDesc8KryptonTextBox"
        Me.ExtDesc8KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc8KryptonTextBox.TabIndex = 27
        '
        'ExtDesc9KryptonTextBox
        '
        Me.ExtDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ExtDesc9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc9KryptonTextBox.Location = New System.Drawing.Point(500, 491)
        Me.ExtDesc9KryptonTextBox.Name = "ExtDesc9KryptonTextBox"
        Me.ExtDesc9KryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.ExtDesc9KryptonTextBox.TabIndex = 28
        '
        'BeneficiaryKryptonTextBox
        '
        Me.BeneficiaryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Beneficiary", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BeneficiaryKryptonTextBox.Location = New System.Drawing.Point(148, 65)
        Me.BeneficiaryKryptonTextBox.Name = "BeneficiaryKryptonTextBox"
        Me.BeneficiaryKryptonTextBox.Size = New System.Drawing.Size(321, 22)
        Me.BeneficiaryKryptonTextBox.TabIndex = 3
        '
        'BankAccKryptonTextBox
        '
        Me.BankAccKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "BankAcc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BankAccKryptonTextBox.Location = New System.Drawing.Point(148, 96)
        Me.BankAccKryptonTextBox.Name = "BankAccKryptonTextBox"
        Me.BankAccKryptonTextBox.Size = New System.Drawing.Size(321, 22)
        Me.BankAccKryptonTextBox.TabIndex = 4
        '
        'BankNameKryptonTextBox
        '
        Me.BankNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "BankName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BankNameKryptonTextBox.Location = New System.Drawing.Point(148, 127)
        Me.BankNameKryptonTextBox.Name = "BankNameKryptonTextBox"
        Me.BankNameKryptonTextBox.Size = New System.Drawing.Size(321, 22)
        Me.BankNameKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.CtrNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(124, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(292, 35)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(275, 48)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 174
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.IssuedDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(248, 16)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 175
    End Sub
    
End Class
End Namespace
