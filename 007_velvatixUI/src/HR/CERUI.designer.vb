Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CERUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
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
        Me.CerNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CerTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssuedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssuedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtendedInfoLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc6Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc7Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc8Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc9Label = New Gizmox.WebGUI.Forms.Label()
        Me.CERBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.CerNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CerTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IssuedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IssuedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CERBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.ExtendedInfoLabel1)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ExtDesc9Label)
        Me.WP.Controls.Add(Me.ExtDesc9KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc8Label)
        Me.WP.Controls.Add(Me.ExtDesc8KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc7Label)
        Me.WP.Controls.Add(Me.ExtDesc7KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc6Label)
        Me.WP.Controls.Add(Me.ExtDesc6KryptonTextBox)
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
        Me.WP.Controls.Add(Me.ExtDesc0Label)
        Me.WP.Controls.Add(Me.ExtDesc0KryptonTextBox)
        Me.WP.Controls.Add(Me.IssuedByLabel)
        Me.WP.Controls.Add(Me.IssuedByKryptonTextBox)
        Me.WP.Controls.Add(Me.ExpiryDateLabel)
        Me.WP.Controls.Add(Me.ExpiryDateKryptonTextBox)
        Me.WP.Controls.Add(Me.IssuedDateLabel)
        Me.WP.Controls.Add(Me.IssuedDateKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.CerTypeLabel)
        Me.WP.Controls.Add(Me.CerTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.CerNoLabel)
        Me.WP.Size = New System.Drawing.Size(990, 511)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(992, 598)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CerNoLabel
        '
        Me.CerNoLabel.Location = New System.Drawing.Point(19, 38)
        Me.CerNoLabel.Name = "CerNoLabel"
        Me.CerNoLabel.Size = New System.Drawing.Size(153, 19)
        Me.CerNoLabel.TabIndex = 0
        Me.CerNoLabel.Text = "Cer No:"
        '
        'CerTypeLabel
        '
        Me.CerTypeLabel.Location = New System.Drawing.Point(599, 38)
        Me.CerTypeLabel.Name = "CerTypeLabel"
        Me.CerTypeLabel.Size = New System.Drawing.Size(128, 19)
        Me.CerTypeLabel.TabIndex = 2
        Me.CerTypeLabel.Text = "Cer Type:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(19, 104)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(153, 19)
        Me.EmplCodeLabel.TabIndex = 4
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'IssuedDateLabel
        '
        Me.IssuedDateLabel.Location = New System.Drawing.Point(598, 75)
        Me.IssuedDateLabel.Name = "IssuedDateLabel"
        Me.IssuedDateLabel.Size = New System.Drawing.Size(128, 19)
        Me.IssuedDateLabel.TabIndex = 6
        Me.IssuedDateLabel.Text = "Issued Date:"
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(599, 104)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(128, 19)
        Me.ExpiryDateLabel.TabIndex = 8
        Me.ExpiryDateLabel.Text = "Expiry Date:"
        '
        'IssuedByLabel
        '
        Me.IssuedByLabel.Location = New System.Drawing.Point(19, 75)
        Me.IssuedByLabel.Name = "IssuedByLabel"
        Me.IssuedByLabel.Size = New System.Drawing.Size(153, 19)
        Me.IssuedByLabel.TabIndex = 10
        Me.IssuedByLabel.Text = "Issued By:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(398, 107)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(183, 20)
        Me.KryptonLabel12.TabIndex = 164
        Me.KryptonLabel12.Text = "..."
        '
        'ExtendedInfoLabel1
        '
        Me.ExtendedInfoLabel1.CustomStyle = "stTitle"
        Me.ExtendedInfoLabel1.Location = New System.Drawing.Point(19, 134)
        Me.ExtendedInfoLabel1.Name = "ExtendedInfoLabel1"
        Me.ExtendedInfoLabel1.Size = New System.Drawing.Size(318, 27)
        Me.ExtendedInfoLabel1.TabIndex = 166
        Me.ExtendedInfoLabel1.Text = "Extended Info"
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.Location = New System.Drawing.Point(19, 172)
        Me.ExtDesc0Label.Name = "ExtDesc0Label"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc0Label.TabIndex = 12
        Me.ExtDesc0Label.Text = "Ext Desc0:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.Location = New System.Drawing.Point(19, 203)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc1Label.TabIndex = 14
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.Location = New System.Drawing.Point(19, 234)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc2Label.TabIndex = 16
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.Location = New System.Drawing.Point(19, 265)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc3Label.TabIndex = 18
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.Location = New System.Drawing.Point(19, 296)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc4Label.TabIndex = 20
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'ExtDesc5Label
        '
        Me.ExtDesc5Label.Location = New System.Drawing.Point(19, 327)
        Me.ExtDesc5Label.Name = "ExtDesc5Label"
        Me.ExtDesc5Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc5Label.TabIndex = 22
        Me.ExtDesc5Label.Text = "Ext Desc5:"
        '
        'ExtDesc6Label
        '
        Me.ExtDesc6Label.Location = New System.Drawing.Point(19, 358)
        Me.ExtDesc6Label.Name = "ExtDesc6Label"
        Me.ExtDesc6Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc6Label.TabIndex = 24
        Me.ExtDesc6Label.Text = "Ext Desc6:"
        '
        'ExtDesc7Label
        '
        Me.ExtDesc7Label.Location = New System.Drawing.Point(19, 389)
        Me.ExtDesc7Label.Name = "ExtDesc7Label"
        Me.ExtDesc7Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc7Label.TabIndex = 26
        Me.ExtDesc7Label.Text = "Ext Desc7:"
        '
        'ExtDesc8Label
        '
        Me.ExtDesc8Label.Location = New System.Drawing.Point(19, 420)
        Me.ExtDesc8Label.Name = "ExtDesc8Label"
        Me.ExtDesc8Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc8Label.TabIndex = 28
        Me.ExtDesc8Label.Text = "Ext Desc8:"
        '
        'ExtDesc9Label
        '
        Me.ExtDesc9Label.Location = New System.Drawing.Point(19, 451)
        Me.ExtDesc9Label.Name = "ExtDesc9Label"
        Me.ExtDesc9Label.Size = New System.Drawing.Size(179, 19)
        Me.ExtDesc9Label.TabIndex = 30
        Me.ExtDesc9Label.Text = "Ext Desc9:"
        '
        'CERBindingSource
        '
        Me.CERBindingSource.DataSource = GetType(velvatix.BO.HR.CER)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.CERBindingSource, True)
        '
        'CerNoKryptonTextBox
        '
        Me.CerNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "CerNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CerNoKryptonTextBox.Location = New System.Drawing.Point(31, 11)
        Me.CerNoKryptonTextBox.MaxLength = 20
        Me.CerNoKryptonTextBox.Name = "CerNoKryptonTextBox"
        Me.CerNoKryptonTextBox.Size = New System.Drawing.Size(285, 22)
        Me.CerNoKryptonTextBox.TabIndex = 0
        '
        'CerTypeKryptonTextBox
        '
        Me.CerTypeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CerTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "CerType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CerTypeKryptonTextBox.Location = New System.Drawing.Point(738, 38)
        Me.CerTypeKryptonTextBox.MaxLength = 10
        Me.CerTypeKryptonTextBox.Name = "CerTypeKryptonTextBox"
        Me.CerTypeKryptonTextBox.Size = New System.Drawing.Size(152, 22)
        Me.CerTypeKryptonTextBox.TabIndex = 1
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(211, 104)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(153, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 5
        '
        'IssuedDateKryptonTextBox
        '
        Me.IssuedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "IssuedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedDateKryptonTextBox.Location = New System.Drawing.Point(789, 75)
        Me.IssuedDateKryptonTextBox.Name = "IssuedDateKryptonTextBox"
        Me.IssuedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssuedDateKryptonTextBox.TabIndex = 3
        Me.IssuedDateKryptonTextBox.Tag = ""
        '
        'ExpiryDateKryptonTextBox
        '
        Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(790, 104)
        Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
        Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpiryDateKryptonTextBox.TabIndex = 4
        Me.ExpiryDateKryptonTextBox.Tag = ""
        '
        'IssuedByKryptonTextBox
        '
        Me.IssuedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "IssuedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedByKryptonTextBox.Location = New System.Drawing.Point(210, 75)
        Me.IssuedByKryptonTextBox.Name = "IssuedByKryptonTextBox"
        Me.IssuedByKryptonTextBox.Size = New System.Drawing.Size(369, 22)
        Me.IssuedByKryptonTextBox.TabIndex = 2
        '
        'ExtDesc0KryptonTextBox
        '
        Me.ExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0KryptonTextBox.Location = New System.Drawing.Point(210, 172)
        Me.ExtDesc0KryptonTextBox.Name = "ExtDesc0KryptonTextBox"
        Me.ExtDesc0KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc0KryptonTextBox.TabIndex = 6
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(210, 203)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 7
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(210, 234)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 8
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(210, 265)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 9
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(210, 296)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 10
        '
        'ExtDesc5KryptonTextBox
        '
        Me.ExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc5KryptonTextBox.Location = New System.Drawing.Point(210, 327)
        Me.ExtDesc5KryptonTextBox.Name = "ExtDesc5KryptonTextBox"
        Me.ExtDesc5KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc5KryptonTextBox.TabIndex = 11
        '
        'ExtDesc6KryptonTextBox
        '
        Me.ExtDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc6KryptonTextBox.Location = New System.Drawing.Point(210, 358)
        Me.ExtDesc6KryptonTextBox.Name = "ExtDesc6KryptonTextBox"
        Me.ExtDesc6KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc6KryptonTextBox.TabIndex = 12
        '
        'ExtDesc7KryptonTextBox
        '
        Me.ExtDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc7KryptonTextBox.Location = New System.Drawing.Point(210, 389)
        Me.ExtDesc7KryptonTextBox.Name = "ExtDesc7KryptonTextBox"
        Me.ExtDesc7KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc7KryptonTextBox.TabIndex = 13
        '
        'ExtDesc8KryptonTextBox
        '
        Me.ExtDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc8KryptonTextBox.Location = New System.Drawing.Point(210, 420)
        Me.ExtDesc8KryptonTextBox.Name = "ExtDesc8KryptonTextBox"
        Me.ExtDesc8KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc8KryptonTextBox.TabIndex = 14
        '
        'ExtDesc9KryptonTextBox
        '
        Me.ExtDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc9KryptonTextBox.Location = New System.Drawing.Point(210, 451)
        Me.ExtDesc9KryptonTextBox.Name = "ExtDesc9KryptonTextBox"
        Me.ExtDesc9KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc9KryptonTextBox.TabIndex = 15
        '
        'key
        '
        Me.key.Controls.Add(Me.CerNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(180, 27)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(343, 42)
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
        Me.QueryLink7.Location = New System.Drawing.Point(371, 104)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 165
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExpiryDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(890, 104)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 169
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.IssuedDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(889, 75)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 168
        Me.CalendarLink1.TabStop = False
        '
        'CERUI
        '
        Me.Size = New System.Drawing.Size(992, 598)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CERBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExtDesc9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CERBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ExtDesc8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IssuedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpiryDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IssuedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CerTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CerNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDesc9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtendedInfoLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CerTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CerNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
End Class
End Namespace
