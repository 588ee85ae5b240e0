Namespace EAM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CERUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose( disposing as Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CerNoLabel = New Gizmox.WebGUI.Forms.Label
        Me.CerTypeLabel = New Gizmox.WebGUI.Forms.Label
        Me.EquCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.IssuedDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.IssuedByLabel = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label
        Me.ExtendedInfoLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.CerStatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc5Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc6Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc7Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc8Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc9Label = New Gizmox.WebGUI.Forms.Label
        Me.CERBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CerNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CerTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EquCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IssuedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IssuedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.QueryLink7 = New velvatix.UI.QueryLink
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.CalendarLink3 = New velvatix.UI.CalendarLink
        Me.CalendarLink1 = New velvatix.UI.CalendarLink
        Me.CerStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DagTextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.DagLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.ExtDate1TextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.CalendarLink2 = New velvatix.UI.CalendarLink
        Me.ExtDate1Label1 = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CERBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CerStatusKryptonTextBox)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.ExtendedInfoLabel1)
        Me.WP.Controls.Add(Me.QueryLink1)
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
        Me.WP.Controls.Add(Me.ExtDate1Label1)
        Me.WP.Controls.Add(Me.ExpiryDateLabel)
        Me.WP.Controls.Add(Me.ExtDate1TextBox1)
        Me.WP.Controls.Add(Me.ExpiryDateKryptonTextBox)
        Me.WP.Controls.Add(Me.IssuedDateLabel)
        Me.WP.Controls.Add(Me.IssuedDateKryptonTextBox)
        Me.WP.Controls.Add(Me.EquCodeLabel)
        Me.WP.Controls.Add(Me.EquCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.DagLabel1)
        Me.WP.Controls.Add(Me.CerTypeLabel)
        Me.WP.Controls.Add(Me.DagTextBox1)
        Me.WP.Controls.Add(Me.CerTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.CerStatusLabel)
        Me.WP.Controls.Add(Me.CerNoLabel)
        Me.WP.Size = New System.Drawing.Size(990, 516)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(992, 598)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CerNoLabel
        '
        Me.CerNoLabel.AutoSize = True
        Me.CerNoLabel.Location = New System.Drawing.Point(27, 14)
        Me.CerNoLabel.Name = "CerNoLabel"
        Me.CerNoLabel.Size = New System.Drawing.Size(48, 19)
        Me.CerNoLabel.TabIndex = 0
        Me.CerNoLabel.Text = "Cer No:"
        '
        'CerTypeLabel
        '
        Me.CerTypeLabel.AutoSize = True
        Me.CerTypeLabel.Location = New System.Drawing.Point(601, 14)
        Me.CerTypeLabel.Name = "CerTypeLabel"
        Me.CerTypeLabel.Size = New System.Drawing.Size(57, 19)
        Me.CerTypeLabel.TabIndex = 2
        Me.CerTypeLabel.Text = "Cer Type:"
        '
        'EquCodeLabel
        '
        Me.EquCodeLabel.AutoSize = True
        Me.EquCodeLabel.Location = New System.Drawing.Point(27, 114)
        Me.EquCodeLabel.Name = "EquCodeLabel"
        Me.EquCodeLabel.Size = New System.Drawing.Size(61, 19)
        Me.EquCodeLabel.TabIndex = 4
        Me.EquCodeLabel.Text = "Equ Code:"
        '
        'IssuedDateLabel
        '
        Me.IssuedDateLabel.AutoSize = True
        Me.IssuedDateLabel.Location = New System.Drawing.Point(598, 85)
        Me.IssuedDateLabel.Name = "IssuedDateLabel"
        Me.IssuedDateLabel.Size = New System.Drawing.Size(71, 19)
        Me.IssuedDateLabel.TabIndex = 6
        Me.IssuedDateLabel.Text = "Issued Date:"
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.AutoSize = True
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(599, 114)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(69, 19)
        Me.ExpiryDateLabel.TabIndex = 8
        Me.ExpiryDateLabel.Text = "Expiry Date:"
        '
        'IssuedByLabel
        '
        Me.IssuedByLabel.AutoSize = True
        Me.IssuedByLabel.Location = New System.Drawing.Point(27, 85)
        Me.IssuedByLabel.Name = "IssuedByLabel"
        Me.IssuedByLabel.Size = New System.Drawing.Size(59, 19)
        Me.IssuedByLabel.TabIndex = 10
        Me.IssuedByLabel.Text = "Issued By:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(398, 117)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(183, 23)
        Me.KryptonLabel12.TabIndex = 164
        Me.KryptonLabel12.Text = "..."
        '
        'ExtendedInfoLabel1
        '
        Me.ExtendedInfoLabel1.AutoSize = True
        Me.ExtendedInfoLabel1.CustomStyle = "stTitle"
        Me.ExtendedInfoLabel1.Location = New System.Drawing.Point(23, 153)
        Me.ExtendedInfoLabel1.Name = "ExtendedInfoLabel1"
        Me.ExtendedInfoLabel1.Size = New System.Drawing.Size(128, 27)
        Me.ExtendedInfoLabel1.TabIndex = 166
        Me.ExtendedInfoLabel1.Text = "Extended Info"
        '
        'CerStatusLabel
        '
        Me.CerStatusLabel.AutoSize = True
        Me.CerStatusLabel.Location = New System.Drawing.Point(27, 54)
        Me.CerStatusLabel.Name = "CerStatusLabel"
        Me.CerStatusLabel.Size = New System.Drawing.Size(63, 19)
        Me.CerStatusLabel.TabIndex = 0
        Me.CerStatusLabel.Text = "Cer Status:"
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.AutoSize = True
        Me.ExtDesc0Label.Location = New System.Drawing.Point(27, 191)
        Me.ExtDesc0Label.Name = "ExtDesc0Label"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc0Label.TabIndex = 12
        Me.ExtDesc0Label.Text = "Ext Desc0:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.AutoSize = True
        Me.ExtDesc1Label.Location = New System.Drawing.Point(27, 222)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc1Label.TabIndex = 14
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.AutoSize = True
        Me.ExtDesc2Label.Location = New System.Drawing.Point(27, 253)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc2Label.TabIndex = 16
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.AutoSize = True
        Me.ExtDesc3Label.Location = New System.Drawing.Point(27, 284)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc3Label.TabIndex = 18
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.AutoSize = True
        Me.ExtDesc4Label.Location = New System.Drawing.Point(27, 315)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc4Label.TabIndex = 20
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'ExtDesc5Label
        '
        Me.ExtDesc5Label.AutoSize = True
        Me.ExtDesc5Label.Location = New System.Drawing.Point(27, 346)
        Me.ExtDesc5Label.Name = "ExtDesc5Label"
        Me.ExtDesc5Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc5Label.TabIndex = 22
        Me.ExtDesc5Label.Text = "Ext Desc5:"
        '
        'ExtDesc6Label
        '
        Me.ExtDesc6Label.AutoSize = True
        Me.ExtDesc6Label.Location = New System.Drawing.Point(27, 377)
        Me.ExtDesc6Label.Name = "ExtDesc6Label"
        Me.ExtDesc6Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc6Label.TabIndex = 24
        Me.ExtDesc6Label.Text = "Ext Desc6:"
        '
        'ExtDesc7Label
        '
        Me.ExtDesc7Label.AutoSize = True
        Me.ExtDesc7Label.Location = New System.Drawing.Point(27, 408)
        Me.ExtDesc7Label.Name = "ExtDesc7Label"
        Me.ExtDesc7Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc7Label.TabIndex = 26
        Me.ExtDesc7Label.Text = "Ext Desc7:"
        '
        'ExtDesc8Label
        '
        Me.ExtDesc8Label.AutoSize = True
        Me.ExtDesc8Label.Location = New System.Drawing.Point(27, 439)
        Me.ExtDesc8Label.Name = "ExtDesc8Label"
        Me.ExtDesc8Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc8Label.TabIndex = 28
        Me.ExtDesc8Label.Text = "Ext Desc8:"
        '
        'ExtDesc9Label
        '
        Me.ExtDesc9Label.AutoSize = True
        Me.ExtDesc9Label.Location = New System.Drawing.Point(27, 470)
        Me.ExtDesc9Label.Name = "ExtDesc9Label"
        Me.ExtDesc9Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc9Label.TabIndex = 30
        Me.ExtDesc9Label.Text = "Ext Desc9:"
        '
        'CERBindingSource
        '
        Me.CERBindingSource.DataSource = GetType(velvatix.BO.EAM.CER)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.CERBindingSource, True)
        '
        'CerNoKryptonTextBox
        '
        Me.CerNoKryptonTextBox.AllowDrag = False
        Me.CerNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "CerNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CerNoKryptonTextBox.Location = New System.Drawing.Point(28, 11)
        Me.CerNoKryptonTextBox.MaxLength = 20
        Me.CerNoKryptonTextBox.Name = "CerNoKryptonTextBox"
        Me.CerNoKryptonTextBox.Size = New System.Drawing.Size(285, 22)
        Me.CerNoKryptonTextBox.TabIndex = 0
        '
        'CerTypeKryptonTextBox
        '
        Me.CerTypeKryptonTextBox.AllowDrag = False
        Me.CerTypeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CerTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "CerType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CerTypeKryptonTextBox.Location = New System.Drawing.Point(757, 14)
        Me.CerTypeKryptonTextBox.MaxLength = 10
        Me.CerTypeKryptonTextBox.Name = "CerTypeKryptonTextBox"
        Me.CerTypeKryptonTextBox.Size = New System.Drawing.Size(152, 22)
        Me.CerTypeKryptonTextBox.TabIndex = 1
        '
        'EquCodeKryptonTextBox
        '
        Me.EquCodeKryptonTextBox.AllowDrag = False
        Me.EquCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "EquCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EquCodeKryptonTextBox.Location = New System.Drawing.Point(211, 114)
        Me.EquCodeKryptonTextBox.MaxLength = 15
        Me.EquCodeKryptonTextBox.Name = "EquCodeKryptonTextBox"
        Me.EquCodeKryptonTextBox.Size = New System.Drawing.Size(153, 22)
        Me.EquCodeKryptonTextBox.TabIndex = 5
        '
        'IssuedDateKryptonTextBox
        '
        Me.IssuedDateKryptonTextBox.AllowDrag = False
        Me.IssuedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "IssuedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedDateKryptonTextBox.Location = New System.Drawing.Point(787, 85)
        Me.IssuedDateKryptonTextBox.Name = "IssuedDateKryptonTextBox"
        Me.IssuedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssuedDateKryptonTextBox.TabIndex = 6
        Me.IssuedDateKryptonTextBox.Tag = ""
        '
        'ExpiryDateKryptonTextBox
        '
        Me.ExpiryDateKryptonTextBox.AllowDrag = False
        Me.ExpiryDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExpiryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpiryDateKryptonTextBox.Location = New System.Drawing.Point(787, 114)
        Me.ExpiryDateKryptonTextBox.Name = "ExpiryDateKryptonTextBox"
        Me.ExpiryDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpiryDateKryptonTextBox.TabIndex = 7
        Me.ExpiryDateKryptonTextBox.Tag = ""
        '
        'IssuedByKryptonTextBox
        '
        Me.IssuedByKryptonTextBox.AllowDrag = False
        Me.IssuedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "IssuedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IssuedByKryptonTextBox.Location = New System.Drawing.Point(210, 85)
        Me.IssuedByKryptonTextBox.Name = "IssuedByKryptonTextBox"
        Me.IssuedByKryptonTextBox.Size = New System.Drawing.Size(369, 22)
        Me.IssuedByKryptonTextBox.TabIndex = 4
        '
        'ExtDesc0KryptonTextBox
        '
        Me.ExtDesc0KryptonTextBox.AllowDrag = False
        Me.ExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0KryptonTextBox.Location = New System.Drawing.Point(210, 191)
        Me.ExtDesc0KryptonTextBox.Name = "ExtDesc0KryptonTextBox"
        Me.ExtDesc0KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc0KryptonTextBox.TabIndex = 7
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.AllowDrag = False
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(210, 222)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 8
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.AllowDrag = False
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(210, 253)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 9
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.AllowDrag = False
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(210, 284)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 10
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.AllowDrag = False
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(210, 315)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 11
        '
        'ExtDesc5KryptonTextBox
        '
        Me.ExtDesc5KryptonTextBox.AllowDrag = False
        Me.ExtDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc5KryptonTextBox.Location = New System.Drawing.Point(210, 346)
        Me.ExtDesc5KryptonTextBox.Name = "ExtDesc5KryptonTextBox"
        Me.ExtDesc5KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc5KryptonTextBox.TabIndex = 12
        '
        'ExtDesc6KryptonTextBox
        '
        Me.ExtDesc6KryptonTextBox.AllowDrag = False
        Me.ExtDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc6KryptonTextBox.Location = New System.Drawing.Point(210, 377)
        Me.ExtDesc6KryptonTextBox.Name = "ExtDesc6KryptonTextBox"
        Me.ExtDesc6KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc6KryptonTextBox.TabIndex = 13
        '
        'ExtDesc7KryptonTextBox
        '
        Me.ExtDesc7KryptonTextBox.AllowDrag = False
        Me.ExtDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc7KryptonTextBox.Location = New System.Drawing.Point(210, 408)
        Me.ExtDesc7KryptonTextBox.Name = "ExtDesc7KryptonTextBox"
        Me.ExtDesc7KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc7KryptonTextBox.TabIndex = 14
        '
        'ExtDesc8KryptonTextBox
        '
        Me.ExtDesc8KryptonTextBox.AllowDrag = False
        Me.ExtDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc8KryptonTextBox.Location = New System.Drawing.Point(210, 439)
        Me.ExtDesc8KryptonTextBox.Name = "ExtDesc8KryptonTextBox"
        Me.ExtDesc8KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc8KryptonTextBox.TabIndex = 15
        '
        'ExtDesc9KryptonTextBox
        '
        Me.ExtDesc9KryptonTextBox.AllowDrag = False
        Me.ExtDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDesc9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc9KryptonTextBox.Location = New System.Drawing.Point(210, 470)
        Me.ExtDesc9KryptonTextBox.Name = "ExtDesc9KryptonTextBox"
        Me.ExtDesc9KryptonTextBox.Size = New System.Drawing.Size(699, 22)
        Me.ExtDesc9KryptonTextBox.TabIndex = 16
        '
        'key
        '
        Me.key.Controls.Add(Me.CerNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(182, 3)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(343, 42)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EQU"
        Me.QueryLink7.LinkTextBox = Me.EquCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(371, 114)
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
        Me.CalendarLink3.Location = New System.Drawing.Point(890, 114)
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
        Me.CalendarLink1.Location = New System.Drawing.Point(889, 85)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 168
        Me.CalendarLink1.TabStop = False
        '
        'CerStatusKryptonTextBox
        '
        Me.CerStatusKryptonTextBox.AllowDrag = False
        Me.CerStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "CerStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CerStatusKryptonTextBox.Location = New System.Drawing.Point(210, 51)
        Me.CerStatusKryptonTextBox.Name = "CerStatusKryptonTextBox"
        Me.CerStatusKryptonTextBox.Size = New System.Drawing.Size(154, 22)
        Me.CerStatusKryptonTextBox.TabIndex = 2
        '
        'DagTextBox1
        '
        Me.DagTextBox1.AllowDrag = False
        Me.DagTextBox1.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DagTextBox1.Location = New System.Drawing.Point(787, 42)
        Me.DagTextBox1.MaxLength = 10
        Me.DagTextBox1.Name = "DagTextBox1"
        Me.DagTextBox1.Size = New System.Drawing.Size(101, 22)
        Me.DagTextBox1.TabIndex = 3
        '
        'DagLabel1
        '
        Me.DagLabel1.Location = New System.Drawing.Point(601, 42)
        Me.DagLabel1.Name = "DagLabel1"
        Me.DagLabel1.Size = New System.Drawing.Size(31, 19)
        Me.DagLabel1.TabIndex = 2
        Me.DagLabel1.Text = "Dag"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagTextBox1
        Me.QueryLink1.Location = New System.Drawing.Point(895, 41)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 165
        '
        'ExtDate1TextBox1
        '
        Me.ExtDate1TextBox1.AllowDrag = False
        Me.ExtDate1TextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CERBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1TextBox1.Location = New System.Drawing.Point(787, 142)
        Me.ExtDate1TextBox1.Name = "ExtDate1TextBox1"
        Me.ExtDate1TextBox1.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate1TextBox1.TabIndex = 8
        Me.ExtDate1TextBox1.Tag = ""
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ExtDate1TextBox1
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(890, 142)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 169
        Me.CalendarLink2.TabStop = False
        '
        'ExtDate1Label1
        '
        Me.ExtDate1Label1.AutoSize = True
        Me.ExtDate1Label1.Location = New System.Drawing.Point(599, 142)
        Me.ExtDate1Label1.Name = "ExtDate1Label1"
        Me.ExtDate1Label1.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate1Label1.TabIndex = 8
        Me.ExtDate1Label1.Text = "Ext Date1:"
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
    Friend WithEvents EquCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CerTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CerNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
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
    Friend WithEvents CerStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtendedInfoLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EquCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CerTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CerStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CerNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate1TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1Label1 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
