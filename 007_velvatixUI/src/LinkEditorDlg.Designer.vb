<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinkEditorDlg
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink18 = New velvatix.UI.QueryLink()
        Me.L9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.L8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.L7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.L6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.L5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.L4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.L3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.L2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.O9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.O8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.O4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.O6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.O2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.L1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.O7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.O3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.O5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.O1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.labLookup = New Gizmox.WebGUI.Forms.Label()
        Me.labOriginal = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.QueryLink18)
        Me.KryptonPanel.Controls.Add(Me.QueryLink17)
        Me.KryptonPanel.Controls.Add(Me.QueryLink16)
        Me.KryptonPanel.Controls.Add(Me.QueryLink15)
        Me.KryptonPanel.Controls.Add(Me.QueryLink14)
        Me.KryptonPanel.Controls.Add(Me.QueryLink13)
        Me.KryptonPanel.Controls.Add(Me.QueryLink12)
        Me.KryptonPanel.Controls.Add(Me.QueryLink11)
        Me.KryptonPanel.Controls.Add(Me.QueryLink9)
        Me.KryptonPanel.Controls.Add(Me.QueryLink8)
        Me.KryptonPanel.Controls.Add(Me.QueryLink4)
        Me.KryptonPanel.Controls.Add(Me.QueryLink7)
        Me.KryptonPanel.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel.Controls.Add(Me.QueryLink10)
        Me.KryptonPanel.Controls.Add(Me.QueryLink6)
        Me.KryptonPanel.Controls.Add(Me.QueryLink3)
        Me.KryptonPanel.Controls.Add(Me.QueryLink5)
        Me.KryptonPanel.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel.Controls.Add(Me.labLookup)
        Me.KryptonPanel.Controls.Add(Me.labOriginal)
        Me.KryptonPanel.Controls.Add(Me.L9TextBox)
        Me.KryptonPanel.Controls.Add(Me.L8TextBox)
        Me.KryptonPanel.Controls.Add(Me.L7TextBox)
        Me.KryptonPanel.Controls.Add(Me.L6TextBox)
        Me.KryptonPanel.Controls.Add(Me.L5TextBox)
        Me.KryptonPanel.Controls.Add(Me.L4TextBox)
        Me.KryptonPanel.Controls.Add(Me.L3TextBox)
        Me.KryptonPanel.Controls.Add(Me.L2TextBox)
        Me.KryptonPanel.Controls.Add(Me.L1TextBox)
        Me.KryptonPanel.Controls.Add(Me.O9TextBox)
        Me.KryptonPanel.Controls.Add(Me.O8TextBox)
        Me.KryptonPanel.Controls.Add(Me.O7TextBox)
        Me.KryptonPanel.Controls.Add(Me.O6TextBox)
        Me.KryptonPanel.Controls.Add(Me.O5TextBox)
        Me.KryptonPanel.Controls.Add(Me.O4TextBox)
        Me.KryptonPanel.Controls.Add(Me.O3TextBox)
        Me.KryptonPanel.Controls.Add(Me.O2TextBox)
        Me.KryptonPanel.Controls.Add(Me.O1TextBox)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(501, 340)
        Me.KryptonPanel.TabIndex = 0
        '
        'QueryLink18
        '
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "00"
        Me.QueryLink18.LinkTextBox = Me.L9TextBox
        Me.QueryLink18.Location = New System.Drawing.Point(430, 250)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink18.TabIndex = 22
        Me.QueryLink18.TabStop = False
        '
        'L9TextBox
        '
        Me.L9TextBox.Location = New System.Drawing.Point(242, 250)
        Me.L9TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L9TextBox.Name = "L9TextBox"
        Me.L9TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L9TextBox.TabIndex = 17
        '
        'QueryLink17
        '
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "00"
        Me.QueryLink17.LinkTextBox = Me.L8TextBox
        Me.QueryLink17.Location = New System.Drawing.Point(430, 226)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink17.TabIndex = 22
        Me.QueryLink17.TabStop = False
        '
        'L8TextBox
        '
        Me.L8TextBox.Location = New System.Drawing.Point(242, 225)
        Me.L8TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L8TextBox.Name = "L8TextBox"
        Me.L8TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L8TextBox.TabIndex = 15
        '
        'QueryLink16
        '
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "00"
        Me.QueryLink16.LinkTextBox = Me.L7TextBox
        Me.QueryLink16.Location = New System.Drawing.Point(430, 202)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink16.TabIndex = 22
        Me.QueryLink16.TabStop = False
        '
        'L7TextBox
        '
        Me.L7TextBox.Location = New System.Drawing.Point(242, 201)
        Me.L7TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L7TextBox.Name = "L7TextBox"
        Me.L7TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L7TextBox.TabIndex = 13
        '
        'QueryLink15
        '
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "00"
        Me.QueryLink15.LinkTextBox = Me.L6TextBox
        Me.QueryLink15.Location = New System.Drawing.Point(430, 177)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink15.TabIndex = 22
        Me.QueryLink15.TabStop = False
        '
        'L6TextBox
        '
        Me.L6TextBox.Location = New System.Drawing.Point(242, 177)
        Me.L6TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L6TextBox.Name = "L6TextBox"
        Me.L6TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L6TextBox.TabIndex = 11
        '
        'QueryLink14
        '
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "00"
        Me.QueryLink14.LinkTextBox = Me.L5TextBox
        Me.QueryLink14.Location = New System.Drawing.Point(430, 153)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink14.TabIndex = 22
        Me.QueryLink14.TabStop = False
        '
        'L5TextBox
        '
        Me.L5TextBox.Location = New System.Drawing.Point(242, 152)
        Me.L5TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L5TextBox.Name = "L5TextBox"
        Me.L5TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L5TextBox.TabIndex = 9
        '
        'QueryLink13
        '
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "00"
        Me.QueryLink13.LinkTextBox = Me.L4TextBox
        Me.QueryLink13.Location = New System.Drawing.Point(430, 128)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink13.TabIndex = 22
        Me.QueryLink13.TabStop = False
        '
        'L4TextBox
        '
        Me.L4TextBox.Location = New System.Drawing.Point(242, 128)
        Me.L4TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L4TextBox.Name = "L4TextBox"
        Me.L4TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L4TextBox.TabIndex = 7
        '
        'QueryLink12
        '
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.L3TextBox
        Me.QueryLink12.Location = New System.Drawing.Point(430, 105)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink12.TabIndex = 22
        Me.QueryLink12.TabStop = False
        '
        'L3TextBox
        '
        Me.L3TextBox.Location = New System.Drawing.Point(242, 104)
        Me.L3TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L3TextBox.Name = "L3TextBox"
        Me.L3TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L3TextBox.TabIndex = 5
        '
        'QueryLink11
        '
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.L2TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(430, 80)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink11.TabIndex = 22
        Me.QueryLink11.TabStop = False
        '
        'L2TextBox
        '
        Me.L2TextBox.Location = New System.Drawing.Point(242, 79)
        Me.L2TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L2TextBox.Name = "L2TextBox"
        Me.L2TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L2TextBox.TabIndex = 3
        '
        'QueryLink9
        '
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.O9TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(216, 252)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink9.TabIndex = 22
        Me.QueryLink9.TabStop = False
        '
        'O9TextBox
        '
        Me.O9TextBox.Location = New System.Drawing.Point(26, 250)
        Me.O9TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O9TextBox.Name = "O9TextBox"
        Me.O9TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O9TextBox.TabIndex = 16
        '
        'QueryLink8
        '
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "00"
        Me.QueryLink8.LinkTextBox = Me.O8TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(216, 228)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink8.TabIndex = 22
        Me.QueryLink8.TabStop = False
        '
        'O8TextBox
        '
        Me.O8TextBox.Location = New System.Drawing.Point(26, 225)
        Me.O8TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O8TextBox.Name = "O8TextBox"
        Me.O8TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O8TextBox.TabIndex = 14
        '
        'QueryLink4
        '
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.O4TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(216, 133)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink4.TabIndex = 22
        Me.QueryLink4.TabStop = False
        '
        'O4TextBox
        '
        Me.O4TextBox.Location = New System.Drawing.Point(26, 128)
        Me.O4TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O4TextBox.Name = "O4TextBox"
        Me.O4TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O4TextBox.TabIndex = 6
        '
        'QueryLink7
        '
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.O6TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(216, 179)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink7.TabIndex = 22
        Me.QueryLink7.TabStop = False
        '
        'O6TextBox
        '
        Me.O6TextBox.Location = New System.Drawing.Point(26, 177)
        Me.O6TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O6TextBox.Name = "O6TextBox"
        Me.O6TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O6TextBox.TabIndex = 10
        '
        'QueryLink2
        '
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "00"
        Me.QueryLink2.LinkTextBox = Me.O2TextBox
        Me.QueryLink2.Location = New System.Drawing.Point(216, 82)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink2.TabIndex = 22
        Me.QueryLink2.TabStop = False
        '
        'O2TextBox
        '
        Me.O2TextBox.Location = New System.Drawing.Point(26, 79)
        Me.O2TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O2TextBox.Name = "O2TextBox"
        Me.O2TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O2TextBox.TabIndex = 2
        '
        'QueryLink10
        '
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.L1TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(430, 53)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink10.TabIndex = 22
        Me.QueryLink10.TabStop = False
        '
        'L1TextBox
        '
        Me.L1TextBox.Location = New System.Drawing.Point(242, 53)
        Me.L1TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.L1TextBox.Name = "L1TextBox"
        Me.L1TextBox.Size = New System.Drawing.Size(187, 22)
        Me.L1TextBox.TabIndex = 1
        '
        'QueryLink6
        '
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.O7TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(216, 202)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink6.TabIndex = 22
        Me.QueryLink6.TabStop = False
        '
        'O7TextBox
        '
        Me.O7TextBox.Location = New System.Drawing.Point(26, 201)
        Me.O7TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O7TextBox.Name = "O7TextBox"
        Me.O7TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O7TextBox.TabIndex = 12
        '
        'QueryLink3
        '
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.O3TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(216, 106)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink3.TabIndex = 22
        Me.QueryLink3.TabStop = False
        '
        'O3TextBox
        '
        Me.O3TextBox.Location = New System.Drawing.Point(26, 104)
        Me.O3TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O3TextBox.Name = "O3TextBox"
        Me.O3TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O3TextBox.TabIndex = 4
        '
        'QueryLink5
        '
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.O5TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(216, 155)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink5.TabIndex = 22
        Me.QueryLink5.TabStop = False
        '
        'O5TextBox
        '
        Me.O5TextBox.Location = New System.Drawing.Point(26, 152)
        Me.O5TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O5TextBox.Name = "O5TextBox"
        Me.O5TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O5TextBox.TabIndex = 8
        '
        'QueryLink1
        '
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "00"
        Me.QueryLink1.LinkTextBox = Me.O1TextBox
        Me.QueryLink1.Location = New System.Drawing.Point(216, 53)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(21, 20)
        Me.QueryLink1.TabIndex = 22
        Me.QueryLink1.TabStop = False
        '
        'O1TextBox
        '
        Me.O1TextBox.Location = New System.Drawing.Point(26, 53)
        Me.O1TextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.O1TextBox.Name = "O1TextBox"
        Me.O1TextBox.Size = New System.Drawing.Size(187, 22)
        Me.O1TextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 312)
        Me.KryptonPanel1.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(501, 28)
        Me.KryptonPanel1.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(310, 0)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(401, 0)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'labLookup
        '
        Me.labLookup.CustomStyle = "stTitle"
        Me.labLookup.Location = New System.Drawing.Point(242, 10)
        Me.labLookup.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.labLookup.Name = "lbLookup"
        Me.labLookup.Size = New System.Drawing.Size(74, 27)
        Me.labLookup.TabIndex = 1
        Me.labLookup.Text = "Lookup"
        '
        'labOriginal
        '
        Me.labOriginal.CustomStyle = "stTitle"
        Me.labOriginal.Location = New System.Drawing.Point(26, 10)
        Me.labOriginal.Margin = New Gizmox.WebGUI.Forms.Padding(2, 2, 2, 2)
        Me.labOriginal.Name = "lbOriginal"
        Me.labOriginal.Size = New System.Drawing.Size(78, 27)
        Me.labOriginal.TabIndex = 1
        Me.labOriginal.Text = "Original"
        '
        'LinkEditorDlg
        '
        Me.ClientSize = New System.Drawing.Size(501, 340)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Name = "LinkEditorDlg"
        Me.Text = "LinkEditorDlg"
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents L9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents L1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents O1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents labLookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labOriginal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink18 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink17 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink16 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
End Class
