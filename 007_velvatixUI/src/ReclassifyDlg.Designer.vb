<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReclassifyDlg
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts4Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts8Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts3Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts7Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts2Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts6Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts1Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts5Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.Ts0Label = New Gizmox.WebGUI.Forms.Label()
        Me.labTimeSheetAnalysis = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.Ts9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.Ts4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.Ts8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.Ts3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.Ts7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.Ts2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.Ts6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.Ts1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.Ts5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.Ts0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimesheetNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.AutoSize = True
        Me.KryptonLabel10.Location = New System.Drawing.Point(321, 404)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 200
        Me.KryptonLabel10.Text = "..."
        '
        'Ts9Label
        '
        Me.Ts9Label.AutoSize = True
        Me.Ts9Label.Location = New System.Drawing.Point(18, 405)
        Me.Ts9Label.Name = "Ts9Label"
        Me.Ts9Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts9Label.TabIndex = 195
        Me.Ts9Label.Text = "Ts9:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = True
        Me.KryptonLabel5.Location = New System.Drawing.Point(321, 252)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 201
        Me.KryptonLabel5.Text = "..."
        '
        'Ts4Label
        '
        Me.Ts4Label.AutoSize = True
        Me.Ts4Label.Location = New System.Drawing.Point(18, 250)
        Me.Ts4Label.Name = "Ts4Label"
        Me.Ts4Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts4Label.TabIndex = 190
        Me.Ts4Label.Text = "Ts4:"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.AutoSize = True
        Me.KryptonLabel9.Location = New System.Drawing.Point(321, 373)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 202
        Me.KryptonLabel9.Text = "..."
        '
        'Ts8Label
        '
        Me.Ts8Label.AutoSize = True
        Me.Ts8Label.Location = New System.Drawing.Point(18, 374)
        Me.Ts8Label.Name = "Ts8Label"
        Me.Ts8Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts8Label.TabIndex = 194
        Me.Ts8Label.Text = "Ts8:"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = True
        Me.KryptonLabel4.Location = New System.Drawing.Point(321, 221)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 197
        Me.KryptonLabel4.Text = "..."
        '
        'Ts3Label
        '
        Me.Ts3Label.AutoSize = True
        Me.Ts3Label.Location = New System.Drawing.Point(18, 219)
        Me.Ts3Label.Name = "Ts3Label"
        Me.Ts3Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts3Label.TabIndex = 189
        Me.Ts3Label.Text = "Ts3:"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.AutoSize = True
        Me.KryptonLabel8.Location = New System.Drawing.Point(321, 342)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 198
        Me.KryptonLabel8.Text = "..."
        '
        'Ts7Label
        '
        Me.Ts7Label.AutoSize = True
        Me.Ts7Label.Location = New System.Drawing.Point(18, 343)
        Me.Ts7Label.Name = "Ts7Label"
        Me.Ts7Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts7Label.TabIndex = 193
        Me.Ts7Label.Text = "Ts7:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = True
        Me.KryptonLabel3.Location = New System.Drawing.Point(321, 190)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 199
        Me.KryptonLabel3.Text = "..."
        '
        'Ts2Label
        '
        Me.Ts2Label.AutoSize = True
        Me.Ts2Label.Location = New System.Drawing.Point(18, 188)
        Me.Ts2Label.Name = "Ts2Label"
        Me.Ts2Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts2Label.TabIndex = 188
        Me.Ts2Label.Text = "Ts2:"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.AutoSize = True
        Me.KryptonLabel7.Location = New System.Drawing.Point(321, 311)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 205
        Me.KryptonLabel7.Text = "..."
        '
        'Ts6Label
        '
        Me.Ts6Label.AutoSize = True
        Me.Ts6Label.Location = New System.Drawing.Point(18, 312)
        Me.Ts6Label.Name = "Ts6Label"
        Me.Ts6Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts6Label.TabIndex = 192
        Me.Ts6Label.Text = "Ts6:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = True
        Me.KryptonLabel2.Location = New System.Drawing.Point(321, 159)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 206
        Me.KryptonLabel2.Text = "..."
        '
        'Ts1Label
        '
        Me.Ts1Label.AutoSize = True
        Me.Ts1Label.Location = New System.Drawing.Point(18, 157)
        Me.Ts1Label.Name = "Ts1Label"
        Me.Ts1Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts1Label.TabIndex = 187
        Me.Ts1Label.Text = "Ts1:"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = True
        Me.KryptonLabel6.Location = New System.Drawing.Point(321, 280)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 203
        Me.KryptonLabel6.Text = "..."
        '
        'Ts5Label
        '
        Me.Ts5Label.AutoSize = True
        Me.Ts5Label.Location = New System.Drawing.Point(18, 281)
        Me.Ts5Label.Name = "Ts5Label"
        Me.Ts5Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts5Label.TabIndex = 191
        Me.Ts5Label.Text = "Ts5:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(321, 128)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 204
        Me.KryptonLabel1.Text = "..."
        '
        'Ts0Label
        '
        Me.Ts0Label.AutoSize = True
        Me.Ts0Label.Location = New System.Drawing.Point(18, 129)
        Me.Ts0Label.Name = "Ts0Label"
        Me.Ts0Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts0Label.TabIndex = 186
        Me.Ts0Label.Text = "Ts0:"
        '
        'labTimeSheetAnalysis
        '
        Me.labTimeSheetAnalysis.AutoSize = True
        Me.labTimeSheetAnalysis.CustomStyle = "stTitle"
        Me.labTimeSheetAnalysis.Location = New System.Drawing.Point(9, 96)
        Me.labTimeSheetAnalysis.Name = "lbTimeSheetAnalysis"
        Me.labTimeSheetAnalysis.Size = New System.Drawing.Size(178, 27)
        Me.labTimeSheetAnalysis.TabIndex = 175
        Me.labTimeSheetAnalysis.Text = "Time_Sheet Analysis "
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.DescriptnLabel)
        Me.KryptonPanel1.Controls.Add(Me.DescriptnTextBox)
        Me.KryptonPanel1.Controls.Add(Me.ReferenceLabel)
        Me.KryptonPanel1.Controls.Add(Me.TimesheetNoTextBox)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink11)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink5)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink10)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink4)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink9)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink3)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink8)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink6)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Controls.Add(Me.Ts9KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts8KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts7KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts6KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts5KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts4KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts3KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts2KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts1KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts0KryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.Ts9Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts8Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts7Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts6Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts5Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts4Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts3Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts2Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts1Label)
        Me.KryptonPanel1.Controls.Add(Me.Ts0Label)
        Me.KryptonPanel1.Controls.Add(Me.labTimeSheetAnalysis)
        Me.KryptonPanel1.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(505, 465)
        Me.KryptonPanel1.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(389, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 31)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Me.Ts9Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.Ts9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(294, 401)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 208
        '
        'Ts9KryptonTextBox
        '
        Me.Ts9KryptonTextBox.Location = New System.Drawing.Point(187, 401)
        Me.Ts9KryptonTextBox.Name = "Ts9KryptonTextBox"
        Me.Ts9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts9KryptonTextBox.TabIndex = 11
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Me.Ts4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.Ts4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(294, 249)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 209
        '
        'Ts4KryptonTextBox
        '
        Me.Ts4KryptonTextBox.Location = New System.Drawing.Point(187, 249)
        Me.Ts4KryptonTextBox.Name = "Ts4KryptonTextBox"
        Me.Ts4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts4KryptonTextBox.TabIndex = 6
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.Ts8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.Ts8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(294, 370)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 207
        '
        'Ts8KryptonTextBox
        '
        Me.Ts8KryptonTextBox.Location = New System.Drawing.Point(187, 370)
        Me.Ts8KryptonTextBox.Name = "Ts8KryptonTextBox"
        Me.Ts8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts8KryptonTextBox.TabIndex = 10
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Me.Ts3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.Ts3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(294, 218)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 211
        '
        'Ts3KryptonTextBox
        '
        Me.Ts3KryptonTextBox.Location = New System.Drawing.Point(187, 218)
        Me.Ts3KryptonTextBox.Name = "Ts3KryptonTextBox"
        Me.Ts3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts3KryptonTextBox.TabIndex = 5
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.Ts7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.Ts7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(294, 339)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 216
        '
        'Ts7KryptonTextBox
        '
        Me.Ts7KryptonTextBox.Location = New System.Drawing.Point(187, 339)
        Me.Ts7KryptonTextBox.Name = "Ts7KryptonTextBox"
        Me.Ts7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts7KryptonTextBox.TabIndex = 9
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Me.Ts2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.Ts2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(294, 187)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 214
        '
        'Ts2KryptonTextBox
        '
        Me.Ts2KryptonTextBox.Location = New System.Drawing.Point(187, 187)
        Me.Ts2KryptonTextBox.Name = "Ts2KryptonTextBox"
        Me.Ts2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts2KryptonTextBox.TabIndex = 4
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.Ts6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.Ts6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(294, 308)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 212
        '
        'Ts6KryptonTextBox
        '
        Me.Ts6KryptonTextBox.Location = New System.Drawing.Point(187, 308)
        Me.Ts6KryptonTextBox.Name = "Ts6KryptonTextBox"
        Me.Ts6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts6KryptonTextBox.TabIndex = 8
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.Ts1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.Ts1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(294, 156)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 213
        '
        'Ts1KryptonTextBox
        '
        Me.Ts1KryptonTextBox.Location = New System.Drawing.Point(187, 156)
        Me.Ts1KryptonTextBox.Name = "Ts1KryptonTextBox"
        Me.Ts1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts1KryptonTextBox.TabIndex = 3
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.Ts5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.Ts5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(294, 277)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 215
        '
        'Ts5KryptonTextBox
        '
        Me.Ts5KryptonTextBox.Location = New System.Drawing.Point(187, 277)
        Me.Ts5KryptonTextBox.Name = "Ts5KryptonTextBox"
        Me.Ts5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts5KryptonTextBox.TabIndex = 7
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.Ts0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.Ts0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(294, 125)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 210
        '
        'Ts0KryptonTextBox
        '
        Me.Ts0KryptonTextBox.Location = New System.Drawing.Point(187, 125)
        Me.Ts0KryptonTextBox.Name = "Ts0KryptonTextBox"
        Me.Ts0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts0KryptonTextBox.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 437)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(505, 28)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(18, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "Ts0:"
        '
        'TimesheetNoTextBox
        '
        Me.TimesheetNoTextBox.Location = New System.Drawing.Point(187, 12)
        Me.TimesheetNoTextBox.Name = "TimesheetNoTextBox"
        Me.TimesheetNoTextBox.Size = New System.Drawing.Size(165, 22)
        Me.TimesheetNoTextBox.TabIndex = 0
        '
        'ReferenceLabel
        '
        Me.ReferenceLabel.AutoSize = True
        Me.ReferenceLabel.Location = New System.Drawing.Point(18, 24)
        Me.ReferenceLabel.Name = "ReferenceLabel"
        Me.ReferenceLabel.Size = New System.Drawing.Size(29, 19)
        Me.ReferenceLabel.TabIndex = 186
        Me.ReferenceLabel.Text = "Reference"
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.Location = New System.Drawing.Point(187, 59)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(306, 22)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(18, 62)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(29, 19)
        Me.DescriptnLabel.TabIndex = 186
        Me.DescriptnLabel.Text = "Description"
        '
        'ReclassifyDlg
        '
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Size = New System.Drawing.Size(505, 465)
        Me.Text = "ReclassifyDlg"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents QueryLink11 As QueryLink
    Friend WithEvents Ts9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As QueryLink
    Friend WithEvents Ts4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As QueryLink
    Friend WithEvents Ts8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As QueryLink
    Friend WithEvents Ts3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As QueryLink
    Friend WithEvents Ts7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As QueryLink
    Friend WithEvents Ts2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As QueryLink
    Friend WithEvents Ts6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents Ts1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As QueryLink
    Friend WithEvents Ts5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents Ts0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labTimeSheetAnalysis As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TimesheetNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
