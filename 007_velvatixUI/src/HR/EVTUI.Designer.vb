Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVTUI
    Inherits UIGenPart


    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.EventTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WrkLocationEntryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AccountPerLineLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetEntryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocumentEntryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue0Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue5Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue6Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue7Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue8Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvValue9Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis0Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis6Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis7Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis8Label = New Gizmox.WebGUI.Forms.Label()
        Me.EvAnalysis9Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDate5Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.NameEvDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EVTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EventTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WrkLocationEntryKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccountPerLineKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AssetEntryKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DocumentEntryKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.NameEvValue0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvValue9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EvAnalysis9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameEvDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EVTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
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
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.NameEvDesc5Label)
        Me.WP.Controls.Add(Me.NameEvDesc5KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDesc4Label)
        Me.WP.Controls.Add(Me.NameEvDesc4KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDesc3Label)
        Me.WP.Controls.Add(Me.NameEvDesc3KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDesc2Label)
        Me.WP.Controls.Add(Me.NameEvDesc2KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDesc1Label)
        Me.WP.Controls.Add(Me.NameEvDesc1KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDate5Label)
        Me.WP.Controls.Add(Me.NameEvDate5KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDate4Label)
        Me.WP.Controls.Add(Me.NameEvDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDate3Label)
        Me.WP.Controls.Add(Me.NameEvDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDate2Label)
        Me.WP.Controls.Add(Me.NameEvDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvDate1Label)
        Me.WP.Controls.Add(Me.NameEvDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis9Label)
        Me.WP.Controls.Add(Me.EvAnalysis9KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis8Label)
        Me.WP.Controls.Add(Me.EvAnalysis8KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis7Label)
        Me.WP.Controls.Add(Me.EvAnalysis7KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis6Label)
        Me.WP.Controls.Add(Me.EvAnalysis6KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis5Label)
        Me.WP.Controls.Add(Me.EvAnalysis5KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis4Label)
        Me.WP.Controls.Add(Me.EvAnalysis4KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis3Label)
        Me.WP.Controls.Add(Me.EvAnalysis3KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis2Label)
        Me.WP.Controls.Add(Me.EvAnalysis2KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis1Label)
        Me.WP.Controls.Add(Me.EvAnalysis1KryptonTextBox)
        Me.WP.Controls.Add(Me.EvAnalysis0Label)
        Me.WP.Controls.Add(Me.EvAnalysis0KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue9Label)
        Me.WP.Controls.Add(Me.NameEvValue9KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue8Label)
        Me.WP.Controls.Add(Me.NameEvValue8KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue7Label)
        Me.WP.Controls.Add(Me.NameEvValue7KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue6Label)
        Me.WP.Controls.Add(Me.NameEvValue6KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue5Label)
        Me.WP.Controls.Add(Me.NameEvValue5KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue4Label)
        Me.WP.Controls.Add(Me.NameEvValue4KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue3Label)
        Me.WP.Controls.Add(Me.NameEvValue3KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue2Label)
        Me.WP.Controls.Add(Me.NameEvValue2KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue1Label)
        Me.WP.Controls.Add(Me.NameEvValue1KryptonTextBox)
        Me.WP.Controls.Add(Me.NameEvValue0Label)
        Me.WP.Controls.Add(Me.NameEvValue0KryptonTextBox)
        Me.WP.Controls.Add(Me.DocumentEntryLabel)
        Me.WP.Controls.Add(Me.DocumentEntryKryptonCheckBox)
        Me.WP.Controls.Add(Me.AssetEntryLabel)
        Me.WP.Controls.Add(Me.AssetEntryKryptonCheckBox)
        Me.WP.Controls.Add(Me.AccountPerLineLabel)
        Me.WP.Controls.Add(Me.AccountPerLineKryptonCheckBox)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.WrkLocationEntryLabel)
        Me.WP.Controls.Add(Me.WrkLocationEntryKryptonCheckBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.EventTypeLabel)
        Me.WP.Size = New System.Drawing.Size(942, 617)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(944, 694)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'EventTypeLabel
        '
        Me.EventTypeLabel.AutoSize = True
        Me.EventTypeLabel.Location = New System.Drawing.Point(26, 24)
        Me.EventTypeLabel.Name = "EventTypeLabel"
        Me.EventTypeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EventTypeLabel.TabIndex = 0
        Me.EventTypeLabel.Text = "Event Type:"
        '
        'WrkLocationEntryLabel
        '
        Me.WrkLocationEntryLabel.AutoSize = True
        Me.WrkLocationEntryLabel.Location = New System.Drawing.Point(429, 89)
        Me.WrkLocationEntryLabel.Name = "WrkLocationEntryLabel"
        Me.WrkLocationEntryLabel.Size = New System.Drawing.Size(107, 19)
        Me.WrkLocationEntryLabel.TabIndex = 3
        Me.WrkLocationEntryLabel.Text = "Wrk Location Entry:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(26, 73)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(56, 19)
        Me.SuspendLabel.TabIndex = 5
        Me.SuspendLabel.Text = "Suspend:"
        '
        'AccountPerLineLabel
        '
        Me.AccountPerLineLabel.AutoSize = True
        Me.AccountPerLineLabel.Location = New System.Drawing.Point(429, 64)
        Me.AccountPerLineLabel.Name = "AccountPerLineLabel"
        Me.AccountPerLineLabel.Size = New System.Drawing.Size(97, 19)
        Me.AccountPerLineLabel.TabIndex = 7
        Me.AccountPerLineLabel.Text = "Account Per Line:"
        '
        'AssetEntryLabel
        '
        Me.AssetEntryLabel.AutoSize = True
        Me.AssetEntryLabel.Location = New System.Drawing.Point(429, 114)
        Me.AssetEntryLabel.Name = "AssetEntryLabel"
        Me.AssetEntryLabel.Size = New System.Drawing.Size(68, 19)
        Me.AssetEntryLabel.TabIndex = 9
        Me.AssetEntryLabel.Text = "Asset Entry:"
        '
        'DocumentEntryLabel
        '
        Me.DocumentEntryLabel.AutoSize = True
        Me.DocumentEntryLabel.Location = New System.Drawing.Point(429, 139)
        Me.DocumentEntryLabel.Name = "DocumentEntryLabel"
        Me.DocumentEntryLabel.Size = New System.Drawing.Size(93, 19)
        Me.DocumentEntryLabel.TabIndex = 11
        Me.DocumentEntryLabel.Text = "Document Entry:"
        '
        'NameEvValue0Label
        '
        Me.NameEvValue0Label.AutoSize = True
        Me.NameEvValue0Label.Location = New System.Drawing.Point(26, 174)
        Me.NameEvValue0Label.Name = "NameEvValue0Label"
        Me.NameEvValue0Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue0Label.TabIndex = 13
        Me.NameEvValue0Label.Text = "Name Ev Value0:"
        '
        'NameEvValue1Label
        '
        Me.NameEvValue1Label.AutoSize = True
        Me.NameEvValue1Label.Location = New System.Drawing.Point(26, 202)
        Me.NameEvValue1Label.Name = "NameEvValue1Label"
        Me.NameEvValue1Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue1Label.TabIndex = 15
        Me.NameEvValue1Label.Text = "Name Ev Value1:"
        '
        'NameEvValue2Label
        '
        Me.NameEvValue2Label.AutoSize = True
        Me.NameEvValue2Label.Location = New System.Drawing.Point(26, 230)
        Me.NameEvValue2Label.Name = "NameEvValue2Label"
        Me.NameEvValue2Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue2Label.TabIndex = 17
        Me.NameEvValue2Label.Text = "Name Ev Value2:"
        '
        'NameEvValue3Label
        '
        Me.NameEvValue3Label.AutoSize = True
        Me.NameEvValue3Label.Location = New System.Drawing.Point(26, 258)
        Me.NameEvValue3Label.Name = "NameEvValue3Label"
        Me.NameEvValue3Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue3Label.TabIndex = 19
        Me.NameEvValue3Label.Text = "Name Ev Value3:"
        '
        'NameEvValue4Label
        '
        Me.NameEvValue4Label.AutoSize = True
        Me.NameEvValue4Label.Location = New System.Drawing.Point(26, 286)
        Me.NameEvValue4Label.Name = "NameEvValue4Label"
        Me.NameEvValue4Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue4Label.TabIndex = 21
        Me.NameEvValue4Label.Text = "Name Ev Value4:"
        '
        'NameEvValue5Label
        '
        Me.NameEvValue5Label.AutoSize = True
        Me.NameEvValue5Label.Location = New System.Drawing.Point(26, 314)
        Me.NameEvValue5Label.Name = "NameEvValue5Label"
        Me.NameEvValue5Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue5Label.TabIndex = 23
        Me.NameEvValue5Label.Text = "Name Ev Value5:"
        '
        'NameEvValue6Label
        '
        Me.NameEvValue6Label.AutoSize = True
        Me.NameEvValue6Label.Location = New System.Drawing.Point(26, 342)
        Me.NameEvValue6Label.Name = "NameEvValue6Label"
        Me.NameEvValue6Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue6Label.TabIndex = 25
        Me.NameEvValue6Label.Text = "Name Ev Value6:"
        '
        'NameEvValue7Label
        '
        Me.NameEvValue7Label.AutoSize = True
        Me.NameEvValue7Label.Location = New System.Drawing.Point(26, 370)
        Me.NameEvValue7Label.Name = "NameEvValue7Label"
        Me.NameEvValue7Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue7Label.TabIndex = 27
        Me.NameEvValue7Label.Text = "Name Ev Value7:"
        '
        'NameEvValue8Label
        '
        Me.NameEvValue8Label.AutoSize = True
        Me.NameEvValue8Label.Location = New System.Drawing.Point(26, 398)
        Me.NameEvValue8Label.Name = "NameEvValue8Label"
        Me.NameEvValue8Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue8Label.TabIndex = 29
        Me.NameEvValue8Label.Text = "Name Ev Value8:"
        '
        'NameEvValue9Label
        '
        Me.NameEvValue9Label.AutoSize = True
        Me.NameEvValue9Label.Location = New System.Drawing.Point(26, 426)
        Me.NameEvValue9Label.Name = "NameEvValue9Label"
        Me.NameEvValue9Label.Size = New System.Drawing.Size(94, 19)
        Me.NameEvValue9Label.TabIndex = 31
        Me.NameEvValue9Label.Text = "Name Ev Value9:"
        '
        'EvAnalysis0Label
        '
        Me.EvAnalysis0Label.AutoSize = True
        Me.EvAnalysis0Label.Location = New System.Drawing.Point(429, 174)
        Me.EvAnalysis0Label.Name = "EvAnalysis0Label"
        Me.EvAnalysis0Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis0Label.TabIndex = 33
        Me.EvAnalysis0Label.Text = "Ev Analysis0:"
        '
        'EvAnalysis1Label
        '
        Me.EvAnalysis1Label.AutoSize = True
        Me.EvAnalysis1Label.Location = New System.Drawing.Point(429, 202)
        Me.EvAnalysis1Label.Name = "EvAnalysis1Label"
        Me.EvAnalysis1Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis1Label.TabIndex = 35
        Me.EvAnalysis1Label.Text = "Ev Analysis1:"
        '
        'EvAnalysis2Label
        '
        Me.EvAnalysis2Label.AutoSize = True
        Me.EvAnalysis2Label.Location = New System.Drawing.Point(429, 230)
        Me.EvAnalysis2Label.Name = "EvAnalysis2Label"
        Me.EvAnalysis2Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis2Label.TabIndex = 37
        Me.EvAnalysis2Label.Text = "Ev Analysis2:"
        '
        'EvAnalysis3Label
        '
        Me.EvAnalysis3Label.AutoSize = True
        Me.EvAnalysis3Label.Location = New System.Drawing.Point(429, 258)
        Me.EvAnalysis3Label.Name = "EvAnalysis3Label"
        Me.EvAnalysis3Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis3Label.TabIndex = 39
        Me.EvAnalysis3Label.Text = "Ev Analysis3:"
        '
        'EvAnalysis4Label
        '
        Me.EvAnalysis4Label.AutoSize = True
        Me.EvAnalysis4Label.Location = New System.Drawing.Point(429, 286)
        Me.EvAnalysis4Label.Name = "EvAnalysis4Label"
        Me.EvAnalysis4Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis4Label.TabIndex = 41
        Me.EvAnalysis4Label.Text = "Ev Analysis4:"
        '
        'EvAnalysis5Label
        '
        Me.EvAnalysis5Label.AutoSize = True
        Me.EvAnalysis5Label.Location = New System.Drawing.Point(429, 314)
        Me.EvAnalysis5Label.Name = "EvAnalysis5Label"
        Me.EvAnalysis5Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis5Label.TabIndex = 43
        Me.EvAnalysis5Label.Text = "Ev Analysis5:"
        '
        'EvAnalysis6Label
        '
        Me.EvAnalysis6Label.AutoSize = True
        Me.EvAnalysis6Label.Location = New System.Drawing.Point(429, 342)
        Me.EvAnalysis6Label.Name = "EvAnalysis6Label"
        Me.EvAnalysis6Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis6Label.TabIndex = 45
        Me.EvAnalysis6Label.Text = "Ev Analysis6:"
        '
        'EvAnalysis7Label
        '
        Me.EvAnalysis7Label.AutoSize = True
        Me.EvAnalysis7Label.Location = New System.Drawing.Point(429, 370)
        Me.EvAnalysis7Label.Name = "EvAnalysis7Label"
        Me.EvAnalysis7Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis7Label.TabIndex = 47
        Me.EvAnalysis7Label.Text = "Ev Analysis7:"
        '
        'EvAnalysis8Label
        '
        Me.EvAnalysis8Label.AutoSize = True
        Me.EvAnalysis8Label.Location = New System.Drawing.Point(429, 398)
        Me.EvAnalysis8Label.Name = "EvAnalysis8Label"
        Me.EvAnalysis8Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis8Label.TabIndex = 49
        Me.EvAnalysis8Label.Text = "Ev Analysis8:"
        '
        'EvAnalysis9Label
        '
        Me.EvAnalysis9Label.AutoSize = True
        Me.EvAnalysis9Label.Location = New System.Drawing.Point(429, 426)
        Me.EvAnalysis9Label.Name = "EvAnalysis9Label"
        Me.EvAnalysis9Label.Size = New System.Drawing.Size(73, 19)
        Me.EvAnalysis9Label.TabIndex = 51
        Me.EvAnalysis9Label.Text = "Ev Analysis9:"
        '
        'NameEvDate1Label
        '
        Me.NameEvDate1Label.AutoSize = True
        Me.NameEvDate1Label.Location = New System.Drawing.Point(26, 464)
        Me.NameEvDate1Label.Name = "NameEvDate1Label"
        Me.NameEvDate1Label.Size = New System.Drawing.Size(89, 19)
        Me.NameEvDate1Label.TabIndex = 53
        Me.NameEvDate1Label.Text = "Name Ev Date1:"
        '
        'NameEvDate2Label
        '
        Me.NameEvDate2Label.AutoSize = True
        Me.NameEvDate2Label.Location = New System.Drawing.Point(26, 492)
        Me.NameEvDate2Label.Name = "NameEvDate2Label"
        Me.NameEvDate2Label.Size = New System.Drawing.Size(89, 19)
        Me.NameEvDate2Label.TabIndex = 55
        Me.NameEvDate2Label.Text = "Name Ev Date2:"
        '
        'NameEvDate3Label
        '
        Me.NameEvDate3Label.AutoSize = True
        Me.NameEvDate3Label.Location = New System.Drawing.Point(26, 520)
        Me.NameEvDate3Label.Name = "NameEvDate3Label"
        Me.NameEvDate3Label.Size = New System.Drawing.Size(89, 19)
        Me.NameEvDate3Label.TabIndex = 57
        Me.NameEvDate3Label.Text = "Name Ev Date3:"
        '
        'NameEvDate4Label
        '
        Me.NameEvDate4Label.AutoSize = True
        Me.NameEvDate4Label.Location = New System.Drawing.Point(26, 548)
        Me.NameEvDate4Label.Name = "NameEvDate4Label"
        Me.NameEvDate4Label.Size = New System.Drawing.Size(89, 19)
        Me.NameEvDate4Label.TabIndex = 59
        Me.NameEvDate4Label.Text = "Name Ev Date4:"
        '
        'NameEvDate5Label
        '
        Me.NameEvDate5Label.AutoSize = True
        Me.NameEvDate5Label.Location = New System.Drawing.Point(26, 576)
        Me.NameEvDate5Label.Name = "NameEvDate5Label"
        Me.NameEvDate5Label.Size = New System.Drawing.Size(89, 19)
        Me.NameEvDate5Label.TabIndex = 61
        Me.NameEvDate5Label.Text = "Name Ev Date5:"
        '
        'NameEvDesc1Label
        '
        Me.NameEvDesc1Label.AutoSize = True
        Me.NameEvDesc1Label.Location = New System.Drawing.Point(429, 464)
        Me.NameEvDesc1Label.Name = "NameEvDesc1Label"
        Me.NameEvDesc1Label.Size = New System.Drawing.Size(90, 19)
        Me.NameEvDesc1Label.TabIndex = 63
        Me.NameEvDesc1Label.Text = "Name Ev Desc1:"
        '
        'NameEvDesc2Label
        '
        Me.NameEvDesc2Label.AutoSize = True
        Me.NameEvDesc2Label.Location = New System.Drawing.Point(429, 492)
        Me.NameEvDesc2Label.Name = "NameEvDesc2Label"
        Me.NameEvDesc2Label.Size = New System.Drawing.Size(90, 19)
        Me.NameEvDesc2Label.TabIndex = 65
        Me.NameEvDesc2Label.Text = "Name Ev Desc2:"
        '
        'NameEvDesc3Label
        '
        Me.NameEvDesc3Label.AutoSize = True
        Me.NameEvDesc3Label.Location = New System.Drawing.Point(429, 520)
        Me.NameEvDesc3Label.Name = "NameEvDesc3Label"
        Me.NameEvDesc3Label.Size = New System.Drawing.Size(90, 19)
        Me.NameEvDesc3Label.TabIndex = 67
        Me.NameEvDesc3Label.Text = "Name Ev Desc3:"
        '
        'NameEvDesc4Label
        '
        Me.NameEvDesc4Label.AutoSize = True
        Me.NameEvDesc4Label.Location = New System.Drawing.Point(429, 548)
        Me.NameEvDesc4Label.Name = "NameEvDesc4Label"
        Me.NameEvDesc4Label.Size = New System.Drawing.Size(90, 19)
        Me.NameEvDesc4Label.TabIndex = 69
        Me.NameEvDesc4Label.Text = "Name Ev Desc4:"
        '
        'NameEvDesc5Label
        '
        Me.NameEvDesc5Label.AutoSize = True
        Me.NameEvDesc5Label.Location = New System.Drawing.Point(429, 576)
        Me.NameEvDesc5Label.Name = "NameEvDesc5Label"
        Me.NameEvDesc5Label.Size = New System.Drawing.Size(90, 19)
        Me.NameEvDesc5Label.TabIndex = 71
        Me.NameEvDesc5Label.Text = "Name Ev Desc5:"
        '
        'EVTBindingSource
        '
        Me.EVTBindingSource.DataSource = GetType(velvatix.BO.HR.EVT)
        '
        'EventTypeKryptonTextBox
        '
        Me.EventTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EventType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTypeKryptonTextBox.Location = New System.Drawing.Point(32, 4)
        Me.EventTypeKryptonTextBox.Name = "EventTypeKryptonTextBox"
        Me.EventTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventTypeKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(345, 24)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(548, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'WrkLocationEntryKryptonCheckBox
        '
        Me.WrkLocationEntryKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.WrkLocationEntryKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.EVTBindingSource, "WrkLocationEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WrkLocationEntryKryptonCheckBox.Location = New System.Drawing.Point(653, 89)
        Me.WrkLocationEntryKryptonCheckBox.Name = "WrkLocationEntryKryptonCheckBox"
        Me.WrkLocationEntryKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.WrkLocationEntryKryptonCheckBox.TabIndex = 4
        Me.WrkLocationEntryKryptonCheckBox.Text = "_"
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(199, 64)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SuspendKryptonTextBox.TabIndex = 2
        '
        'AccountPerLineKryptonCheckBox
        '
        Me.AccountPerLineKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AccountPerLineKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.EVTBindingSource, "AccountPerLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccountPerLineKryptonCheckBox.Location = New System.Drawing.Point(653, 64)
        Me.AccountPerLineKryptonCheckBox.Name = "AccountPerLineKryptonCheckBox"
        Me.AccountPerLineKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AccountPerLineKryptonCheckBox.TabIndex = 3
        Me.AccountPerLineKryptonCheckBox.Text = "_"
        '
        'AssetEntryKryptonCheckBox
        '
        Me.AssetEntryKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AssetEntryKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.EVTBindingSource, "AssetEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetEntryKryptonCheckBox.Location = New System.Drawing.Point(653, 114)
        Me.AssetEntryKryptonCheckBox.Name = "AssetEntryKryptonCheckBox"
        Me.AssetEntryKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AssetEntryKryptonCheckBox.TabIndex = 5
        Me.AssetEntryKryptonCheckBox.Text = "_"
        '
        'DocumentEntryKryptonCheckBox
        '
        Me.DocumentEntryKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.DocumentEntryKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.EVTBindingSource, "DocumentEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocumentEntryKryptonCheckBox.Location = New System.Drawing.Point(653, 139)
        Me.DocumentEntryKryptonCheckBox.Name = "DocumentEntryKryptonCheckBox"
        Me.DocumentEntryKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.DocumentEntryKryptonCheckBox.TabIndex = 6
        Me.DocumentEntryKryptonCheckBox.Text = "_"
        '
        'NameEvValue0KryptonTextBox
        '
        Me.NameEvValue0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue0KryptonTextBox.Location = New System.Drawing.Point(151, 174)
        Me.NameEvValue0KryptonTextBox.Name = "NameEvValue0KryptonTextBox"
        Me.NameEvValue0KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue0KryptonTextBox.TabIndex = 7
        '
        'NameEvValue1KryptonTextBox
        '
        Me.NameEvValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue1KryptonTextBox.Location = New System.Drawing.Point(151, 202)
        Me.NameEvValue1KryptonTextBox.Name = "NameEvValue1KryptonTextBox"
        Me.NameEvValue1KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue1KryptonTextBox.TabIndex = 8
        '
        'NameEvValue2KryptonTextBox
        '
        Me.NameEvValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue2KryptonTextBox.Location = New System.Drawing.Point(151, 230)
        Me.NameEvValue2KryptonTextBox.Name = "NameEvValue2KryptonTextBox"
        Me.NameEvValue2KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue2KryptonTextBox.TabIndex = 9
        '
        'NameEvValue3KryptonTextBox
        '
        Me.NameEvValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue3KryptonTextBox.Location = New System.Drawing.Point(151, 258)
        Me.NameEvValue3KryptonTextBox.Name = "NameEvValue3KryptonTextBox"
        Me.NameEvValue3KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue3KryptonTextBox.TabIndex = 10
        '
        'NameEvValue4KryptonTextBox
        '
        Me.NameEvValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue4KryptonTextBox.Location = New System.Drawing.Point(151, 286)
        Me.NameEvValue4KryptonTextBox.Name = "NameEvValue4KryptonTextBox"
        Me.NameEvValue4KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue4KryptonTextBox.TabIndex = 11
        '
        'NameEvValue5KryptonTextBox
        '
        Me.NameEvValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue5KryptonTextBox.Location = New System.Drawing.Point(151, 314)
        Me.NameEvValue5KryptonTextBox.Name = "NameEvValue5KryptonTextBox"
        Me.NameEvValue5KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue5KryptonTextBox.TabIndex = 12
        '
        'NameEvValue6KryptonTextBox
        '
        Me.NameEvValue6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue6KryptonTextBox.Location = New System.Drawing.Point(151, 342)
        Me.NameEvValue6KryptonTextBox.Name = "NameEvValue6KryptonTextBox"
        Me.NameEvValue6KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue6KryptonTextBox.TabIndex = 13
        '
        'NameEvValue7KryptonTextBox
        '
        Me.NameEvValue7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue7KryptonTextBox.Location = New System.Drawing.Point(151, 370)
        Me.NameEvValue7KryptonTextBox.Name = "NameEvValue7KryptonTextBox"
        Me.NameEvValue7KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue7KryptonTextBox.TabIndex = 14
        '
        'NameEvValue8KryptonTextBox
        '
        Me.NameEvValue8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue8KryptonTextBox.Location = New System.Drawing.Point(151, 398)
        Me.NameEvValue8KryptonTextBox.Name = "NameEvValue8KryptonTextBox"
        Me.NameEvValue8KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue8KryptonTextBox.TabIndex = 15
        '
        'NameEvValue9KryptonTextBox
        '
        Me.NameEvValue9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvValue9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvValue9KryptonTextBox.Location = New System.Drawing.Point(151, 426)
        Me.NameEvValue9KryptonTextBox.Name = "NameEvValue9KryptonTextBox"
        Me.NameEvValue9KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvValue9KryptonTextBox.TabIndex = 16
        '
        'EvAnalysis0KryptonTextBox
        '
        Me.EvAnalysis0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis0KryptonTextBox.Location = New System.Drawing.Point(653, 174)
        Me.EvAnalysis0KryptonTextBox.MaxLength = 15
        Me.EvAnalysis0KryptonTextBox.Name = "EvAnalysis0KryptonTextBox"
        Me.EvAnalysis0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis0KryptonTextBox.TabIndex = 22
        '
        'EvAnalysis1KryptonTextBox
        '
        Me.EvAnalysis1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis1KryptonTextBox.Location = New System.Drawing.Point(653, 202)
        Me.EvAnalysis1KryptonTextBox.MaxLength = 15
        Me.EvAnalysis1KryptonTextBox.Name = "EvAnalysis1KryptonTextBox"
        Me.EvAnalysis1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis1KryptonTextBox.TabIndex = 23
        '
        'EvAnalysis2KryptonTextBox
        '
        Me.EvAnalysis2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis2KryptonTextBox.Location = New System.Drawing.Point(653, 230)
        Me.EvAnalysis2KryptonTextBox.MaxLength = 15
        Me.EvAnalysis2KryptonTextBox.Name = "EvAnalysis2KryptonTextBox"
        Me.EvAnalysis2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis2KryptonTextBox.TabIndex = 24
        '
        'EvAnalysis3KryptonTextBox
        '
        Me.EvAnalysis3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis3KryptonTextBox.Location = New System.Drawing.Point(653, 258)
        Me.EvAnalysis3KryptonTextBox.MaxLength = 15
        Me.EvAnalysis3KryptonTextBox.Name = "EvAnalysis3KryptonTextBox"
        Me.EvAnalysis3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis3KryptonTextBox.TabIndex = 25
        '
        'EvAnalysis4KryptonTextBox
        '
        Me.EvAnalysis4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis4KryptonTextBox.Location = New System.Drawing.Point(653, 286)
        Me.EvAnalysis4KryptonTextBox.MaxLength = 15
        Me.EvAnalysis4KryptonTextBox.Name = "EvAnalysis4KryptonTextBox"
        Me.EvAnalysis4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis4KryptonTextBox.TabIndex = 26
        '
        'EvAnalysis5KryptonTextBox
        '
        Me.EvAnalysis5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis5KryptonTextBox.Location = New System.Drawing.Point(653, 314)
        Me.EvAnalysis5KryptonTextBox.MaxLength = 15
        Me.EvAnalysis5KryptonTextBox.Name = "EvAnalysis5KryptonTextBox"
        Me.EvAnalysis5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis5KryptonTextBox.TabIndex = 27
        '
        'EvAnalysis6KryptonTextBox
        '
        Me.EvAnalysis6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis6KryptonTextBox.Location = New System.Drawing.Point(653, 342)
        Me.EvAnalysis6KryptonTextBox.MaxLength = 15
        Me.EvAnalysis6KryptonTextBox.Name = "EvAnalysis6KryptonTextBox"
        Me.EvAnalysis6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis6KryptonTextBox.TabIndex = 28
        '
        'EvAnalysis7KryptonTextBox
        '
        Me.EvAnalysis7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis7KryptonTextBox.Location = New System.Drawing.Point(653, 370)
        Me.EvAnalysis7KryptonTextBox.MaxLength = 15
        Me.EvAnalysis7KryptonTextBox.Name = "EvAnalysis7KryptonTextBox"
        Me.EvAnalysis7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis7KryptonTextBox.TabIndex = 29
        '
        'EvAnalysis8KryptonTextBox
        '
        Me.EvAnalysis8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis8KryptonTextBox.Location = New System.Drawing.Point(653, 398)
        Me.EvAnalysis8KryptonTextBox.MaxLength = 15
        Me.EvAnalysis8KryptonTextBox.Name = "EvAnalysis8KryptonTextBox"
        Me.EvAnalysis8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis8KryptonTextBox.TabIndex = 30
        '
        'EvAnalysis9KryptonTextBox
        '
        Me.EvAnalysis9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "EvAnalysis9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EvAnalysis9KryptonTextBox.Location = New System.Drawing.Point(653, 426)
        Me.EvAnalysis9KryptonTextBox.MaxLength = 15
        Me.EvAnalysis9KryptonTextBox.Name = "EvAnalysis9KryptonTextBox"
        Me.EvAnalysis9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EvAnalysis9KryptonTextBox.TabIndex = 31
        '
        'NameEvDate1KryptonTextBox
        '
        Me.NameEvDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDate1KryptonTextBox.Location = New System.Drawing.Point(151, 464)
        Me.NameEvDate1KryptonTextBox.Name = "NameEvDate1KryptonTextBox"
        Me.NameEvDate1KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvDate1KryptonTextBox.TabIndex = 17
        '
        'NameEvDate2KryptonTextBox
        '
        Me.NameEvDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDate2KryptonTextBox.Location = New System.Drawing.Point(151, 492)
        Me.NameEvDate2KryptonTextBox.Name = "NameEvDate2KryptonTextBox"
        Me.NameEvDate2KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvDate2KryptonTextBox.TabIndex = 18
        '
        'NameEvDate3KryptonTextBox
        '
        Me.NameEvDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDate3KryptonTextBox.Location = New System.Drawing.Point(151, 520)
        Me.NameEvDate3KryptonTextBox.Name = "NameEvDate3KryptonTextBox"
        Me.NameEvDate3KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvDate3KryptonTextBox.TabIndex = 19
        '
        'NameEvDate4KryptonTextBox
        '
        Me.NameEvDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDate4KryptonTextBox.Location = New System.Drawing.Point(151, 548)
        Me.NameEvDate4KryptonTextBox.Name = "NameEvDate4KryptonTextBox"
        Me.NameEvDate4KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvDate4KryptonTextBox.TabIndex = 20
        '
        'NameEvDate5KryptonTextBox
        '
        Me.NameEvDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDate5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDate5KryptonTextBox.Location = New System.Drawing.Point(151, 576)
        Me.NameEvDate5KryptonTextBox.Name = "NameEvDate5KryptonTextBox"
        Me.NameEvDate5KryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.NameEvDate5KryptonTextBox.TabIndex = 21
        '
        'NameEvDesc1KryptonTextBox
        '
        Me.NameEvDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDesc1KryptonTextBox.Location = New System.Drawing.Point(653, 464)
        Me.NameEvDesc1KryptonTextBox.Name = "NameEvDesc1KryptonTextBox"
        Me.NameEvDesc1KryptonTextBox.Size = New System.Drawing.Size(259, 22)
        Me.NameEvDesc1KryptonTextBox.TabIndex = 32
        '
        'NameEvDesc2KryptonTextBox
        '
        Me.NameEvDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDesc2KryptonTextBox.Location = New System.Drawing.Point(653, 492)
        Me.NameEvDesc2KryptonTextBox.Name = "NameEvDesc2KryptonTextBox"
        Me.NameEvDesc2KryptonTextBox.Size = New System.Drawing.Size(259, 22)
        Me.NameEvDesc2KryptonTextBox.TabIndex = 33
        '
        'NameEvDesc3KryptonTextBox
        '
        Me.NameEvDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDesc3KryptonTextBox.Location = New System.Drawing.Point(653, 520)
        Me.NameEvDesc3KryptonTextBox.Name = "NameEvDesc3KryptonTextBox"
        Me.NameEvDesc3KryptonTextBox.Size = New System.Drawing.Size(259, 22)
        Me.NameEvDesc3KryptonTextBox.TabIndex = 34
        '
        'NameEvDesc4KryptonTextBox
        '
        Me.NameEvDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDesc4KryptonTextBox.Location = New System.Drawing.Point(653, 548)
        Me.NameEvDesc4KryptonTextBox.Name = "NameEvDesc4KryptonTextBox"
        Me.NameEvDesc4KryptonTextBox.Size = New System.Drawing.Size(259, 22)
        Me.NameEvDesc4KryptonTextBox.TabIndex = 35
        '
        'NameEvDesc5KryptonTextBox
        '
        Me.NameEvDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EVTBindingSource, "NameEvDesc5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameEvDesc5KryptonTextBox.Location = New System.Drawing.Point(653, 576)
        Me.NameEvDesc5KryptonTextBox.Name = "NameEvDesc5KryptonTextBox"
        Me.NameEvDesc5KryptonTextBox.Size = New System.Drawing.Size(259, 22)
        Me.NameEvDesc5KryptonTextBox.TabIndex = 36
        '
        'key
        '
        Me.key.Controls.Add(Me.EventTypeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(167, 20)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(142, 35)
        Me.key.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CAT"
        Me.QueryLink2.LinkTextBox = Me.EvAnalysis0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(760, 174)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 176
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = True
        Me.KryptonLabel2.Location = New System.Drawing.Point(782, 177)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 175
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(782, 206)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 175
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CAT"
        Me.QueryLink1.LinkTextBox = Me.EvAnalysis1KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(760, 203)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 176
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = True
        Me.KryptonLabel3.Location = New System.Drawing.Point(782, 232)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 175
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "CAT"
        Me.QueryLink3.LinkTextBox = Me.EvAnalysis2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(760, 229)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 176
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = True
        Me.KryptonLabel4.Location = New System.Drawing.Point(782, 260)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 175
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "CAT"
        Me.QueryLink4.LinkTextBox = Me.EvAnalysis3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(760, 257)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 176
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = True
        Me.KryptonLabel5.Location = New System.Drawing.Point(782, 291)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 175
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "CAT"
        Me.QueryLink5.LinkTextBox = Me.EvAnalysis4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(760, 288)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 176
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = True
        Me.KryptonLabel6.Location = New System.Drawing.Point(782, 317)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 175
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "CAT"
        Me.QueryLink6.LinkTextBox = Me.EvAnalysis5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(760, 314)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 176
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.AutoSize = True
        Me.KryptonLabel7.Location = New System.Drawing.Point(782, 345)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 175
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "CAT"
        Me.QueryLink7.LinkTextBox = Me.EvAnalysis6KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(760, 342)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 176
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.AutoSize = True
        Me.KryptonLabel8.Location = New System.Drawing.Point(782, 374)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 175
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "CAT"
        Me.QueryLink8.LinkTextBox = Me.EvAnalysis7KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(760, 371)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 176
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.AutoSize = True
        Me.KryptonLabel9.Location = New System.Drawing.Point(782, 400)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 175
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "CAT"
        Me.QueryLink9.LinkTextBox = Me.EvAnalysis8KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(760, 397)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 176
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.AutoSize = True
        Me.KryptonLabel10.Location = New System.Drawing.Point(782, 429)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 175
        Me.KryptonLabel10.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "CAT"
        Me.QueryLink10.LinkTextBox = Me.EvAnalysis9KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(760, 426)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 176
        '
        'EVTUI
        '
        Me.Size = New System.Drawing.Size(944, 694)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EVTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EventTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EVTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NameEvDate5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EvAnalysis0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvValue0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocumentEntryKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AssetEntryKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AccountPerLineKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WrkLocationEntryKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDesc5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameEvDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDate5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvAnalysis0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameEvValue0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocumentEntryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetEntryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccountPerLineLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WrkLocationEntryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EventTypeLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
