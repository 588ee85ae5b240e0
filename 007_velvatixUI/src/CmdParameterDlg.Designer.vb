<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CmdParameterDlg
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.NotesPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.NotesTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.TextBox2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn2 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn3 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.TextBox4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn4 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn5 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.TextBox6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn6 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.TextBox7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn7 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel8 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.TextBox8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn8 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel9 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.TextBox9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn9 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel10 = New Gizmox.WebGUI.Forms.Panel()
        Me.Desc10 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.TextBox10 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDescriptn10 = New Gizmox.WebGUI.Forms.Label()
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.KryptonPanel.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel.Controls.Add(Me.ConfirmPanel)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(794, 437)
        Me.KryptonPanel.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.NotesPanel)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel7)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel8)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel9)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel10)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(794, 406)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.NotesTextBox)
        Me.NotesPanel.DockPadding.All = 10
        Me.NotesPanel.Location = New System.Drawing.Point(3, 3)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.NotesPanel.Size = New System.Drawing.Size(788, 58)
        Me.NotesPanel.TabIndex = 5
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.NotesTextBox.Location = New System.Drawing.Point(10, 10)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ReadOnly = True
        Me.NotesTextBox.Size = New System.Drawing.Size(768, 38)
        Me.NotesTextBox.TabIndex = 0
        Me.NotesTextBox.TabStop = False
        Me.NotesTextBox.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Desc1)
        Me.Panel1.Controls.Add(Me.QueryLink1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.lbDescriptn1)
        Me.Panel1.Location = New System.Drawing.Point(3, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 33)
        Me.Panel1.TabIndex = 0
        '
        'Desc1
        '
        Me.Desc1.AutoSize = True
        Me.Desc1.Location = New System.Drawing.Point(538, 5)
        Me.Desc1.Name = "Desc1"
        Me.Desc1.Size = New System.Drawing.Size(18, 19)
        Me.Desc1.TabIndex = 83
        Me.Desc1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.Desc1
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "00"
        Me.QueryLink1.LinkTextBox = Me.TextBox1
        Me.QueryLink1.Location = New System.Drawing.Point(513, 2)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select - Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink1.TabIndex = 82
        Me.QueryLink1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(240, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(266, 22)
        Me.TextBox1.TabIndex = 7
        '
        'lbDescriptn1
        '
        Me.lbDescriptn1.AutoSize = True
        Me.lbDescriptn1.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn1.Name = "lbDescriptn1"
        Me.lbDescriptn1.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn1.TabIndex = 8
        Me.lbDescriptn1.Text = "Description"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Desc2)
        Me.Panel2.Controls.Add(Me.QueryLink2)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.lbDescriptn2)
        Me.Panel2.Location = New System.Drawing.Point(3, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(788, 33)
        Me.Panel2.TabIndex = 1
        '
        'Desc2
        '
        Me.Desc2.AutoSize = True
        Me.Desc2.Location = New System.Drawing.Point(538, 8)
        Me.Desc2.Name = "Desc2"
        Me.Desc2.Size = New System.Drawing.Size(18, 19)
        Me.Desc2.TabIndex = 83
        Me.Desc2.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.Desc2
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "00"
        Me.QueryLink2.LinkTextBox = Me.TextBox2
        Me.QueryLink2.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select - Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 82
        Me.QueryLink2.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(240, 5)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(266, 22)
        Me.TextBox2.TabIndex = 7
        '
        'lbDescriptn2
        '
        Me.lbDescriptn2.AutoSize = True
        Me.lbDescriptn2.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn2.Name = "lbDescriptn2"
        Me.lbDescriptn2.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn2.TabIndex = 8
        Me.lbDescriptn2.Text = "Description"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Desc3)
        Me.Panel3.Controls.Add(Me.QueryLink3)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.lbDescriptn3)
        Me.Panel3.Location = New System.Drawing.Point(3, 145)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(788, 33)
        Me.Panel3.TabIndex = 2
        '
        'Desc3
        '
        Me.Desc3.AutoSize = True
        Me.Desc3.Location = New System.Drawing.Point(539, 8)
        Me.Desc3.Name = "Desc3"
        Me.Desc3.Size = New System.Drawing.Size(18, 19)
        Me.Desc3.TabIndex = 83
        Me.Desc3.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.Desc3
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.TextBox3
        Me.QueryLink3.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select - Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 82
        Me.QueryLink3.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(240, 5)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(266, 22)
        Me.TextBox3.TabIndex = 7
        '
        'lbDescriptn3
        '
        Me.lbDescriptn3.AutoSize = True
        Me.lbDescriptn3.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn3.Name = "lbDescriptn3"
        Me.lbDescriptn3.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn3.TabIndex = 8
        Me.lbDescriptn3.Text = "Description"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Desc4)
        Me.Panel4.Controls.Add(Me.QueryLink4)
        Me.Panel4.Controls.Add(Me.TextBox4)
        Me.Panel4.Controls.Add(Me.lbDescriptn4)
        Me.Panel4.Location = New System.Drawing.Point(3, 184)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(788, 33)
        Me.Panel4.TabIndex = 3
        '
        'Desc4
        '
        Me.Desc4.AutoSize = True
        Me.Desc4.Location = New System.Drawing.Point(539, 8)
        Me.Desc4.Name = "Desc4"
        Me.Desc4.Size = New System.Drawing.Size(18, 19)
        Me.Desc4.TabIndex = 83
        Me.Desc4.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.Desc4
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.TextBox4
        Me.QueryLink4.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select - Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 82
        Me.QueryLink4.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(240, 5)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(266, 22)
        Me.TextBox4.TabIndex = 7
        '
        'lbDescriptn4
        '
        Me.lbDescriptn4.AutoSize = True
        Me.lbDescriptn4.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn4.Name = "lbDescriptn4"
        Me.lbDescriptn4.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn4.TabIndex = 8
        Me.lbDescriptn4.Text = "Description"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Desc5)
        Me.Panel5.Controls.Add(Me.QueryLink5)
        Me.Panel5.Controls.Add(Me.TextBox5)
        Me.Panel5.Controls.Add(Me.lbDescriptn5)
        Me.Panel5.Location = New System.Drawing.Point(3, 223)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(788, 33)
        Me.Panel5.TabIndex = 4
        '
        'Desc5
        '
        Me.Desc5.AutoSize = True
        Me.Desc5.Location = New System.Drawing.Point(538, 8)
        Me.Desc5.Name = "Desc5"
        Me.Desc5.Size = New System.Drawing.Size(18, 19)
        Me.Desc5.TabIndex = 83
        Me.Desc5.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.Desc5
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.TextBox5
        Me.QueryLink5.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select - Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 82
        Me.QueryLink5.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(240, 5)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(266, 22)
        Me.TextBox5.TabIndex = 7
        '
        'lbDescriptn5
        '
        Me.lbDescriptn5.AutoSize = True
        Me.lbDescriptn5.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn5.Name = "lbDescriptn5"
        Me.lbDescriptn5.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn5.TabIndex = 8
        Me.lbDescriptn5.Text = "Description"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Desc6)
        Me.Panel6.Controls.Add(Me.QueryLink6)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.lbDescriptn6)
        Me.Panel6.Location = New System.Drawing.Point(3, 262)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(788, 33)
        Me.Panel6.TabIndex = 4
        '
        'Desc6
        '
        Me.Desc6.AutoSize = True
        Me.Desc6.Location = New System.Drawing.Point(538, 8)
        Me.Desc6.Name = "Desc6"
        Me.Desc6.Size = New System.Drawing.Size(18, 19)
        Me.Desc6.TabIndex = 83
        Me.Desc6.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.Desc6
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.TextBox6
        Me.QueryLink6.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select - Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 82
        Me.QueryLink6.TabStop = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(240, 5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(266, 22)
        Me.TextBox6.TabIndex = 7
        '
        'lbDescriptn6
        '
        Me.lbDescriptn6.AutoSize = True
        Me.lbDescriptn6.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn6.Name = "lbDescriptn6"
        Me.lbDescriptn6.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn6.TabIndex = 8
        Me.lbDescriptn6.Text = "Description"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Desc7)
        Me.Panel7.Controls.Add(Me.QueryLink7)
        Me.Panel7.Controls.Add(Me.TextBox7)
        Me.Panel7.Controls.Add(Me.lbDescriptn7)
        Me.Panel7.Location = New System.Drawing.Point(3, 301)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(788, 33)
        Me.Panel7.TabIndex = 4
        '
        'Desc7
        '
        Me.Desc7.AutoSize = True
        Me.Desc7.Location = New System.Drawing.Point(538, 8)
        Me.Desc7.Name = "Desc7"
        Me.Desc7.Size = New System.Drawing.Size(18, 19)
        Me.Desc7.TabIndex = 83
        Me.Desc7.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.Desc7
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.TextBox7
        Me.QueryLink7.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select - Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 82
        Me.QueryLink7.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(240, 5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(266, 22)
        Me.TextBox7.TabIndex = 7
        '
        'lbDescriptn7
        '
        Me.lbDescriptn7.AutoSize = True
        Me.lbDescriptn7.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn7.Name = "lbDescriptn7"
        Me.lbDescriptn7.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn7.TabIndex = 8
        Me.lbDescriptn7.Text = "Description"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Desc8)
        Me.Panel8.Controls.Add(Me.QueryLink8)
        Me.Panel8.Controls.Add(Me.TextBox8)
        Me.Panel8.Controls.Add(Me.lbDescriptn8)
        Me.Panel8.Location = New System.Drawing.Point(3, 340)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(788, 33)
        Me.Panel8.TabIndex = 4
        '
        'Desc8
        '
        Me.Desc8.AutoSize = True
        Me.Desc8.Location = New System.Drawing.Point(538, 8)
        Me.Desc8.Name = "Desc8"
        Me.Desc8.Size = New System.Drawing.Size(18, 19)
        Me.Desc8.TabIndex = 83
        Me.Desc8.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.Desc8
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "00"
        Me.QueryLink8.LinkTextBox = Me.TextBox8
        Me.QueryLink8.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select - Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 82
        Me.QueryLink8.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(240, 5)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(266, 22)
        Me.TextBox8.TabIndex = 7
        '
        'lbDescriptn8
        '
        Me.lbDescriptn8.AutoSize = True
        Me.lbDescriptn8.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn8.Name = "lbDescriptn8"
        Me.lbDescriptn8.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn8.TabIndex = 8
        Me.lbDescriptn8.Text = "Description"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Desc9)
        Me.Panel9.Controls.Add(Me.QueryLink9)
        Me.Panel9.Controls.Add(Me.TextBox9)
        Me.Panel9.Controls.Add(Me.lbDescriptn9)
        Me.Panel9.Location = New System.Drawing.Point(3, 379)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(788, 33)
        Me.Panel9.TabIndex = 4
        '
        'Desc9
        '
        Me.Desc9.AutoSize = True
        Me.Desc9.Location = New System.Drawing.Point(538, 8)
        Me.Desc9.Name = "Desc9"
        Me.Desc9.Size = New System.Drawing.Size(18, 19)
        Me.Desc9.TabIndex = 83
        Me.Desc9.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.Desc9
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.TextBox9
        Me.QueryLink9.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select - Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink9.TabIndex = 82
        Me.QueryLink9.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(240, 5)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(266, 22)
        Me.TextBox9.TabIndex = 7
        '
        'lbDescriptn9
        '
        Me.lbDescriptn9.AutoSize = True
        Me.lbDescriptn9.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn9.Name = "lbDescriptn9"
        Me.lbDescriptn9.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn9.TabIndex = 8
        Me.lbDescriptn9.Text = "Description"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Desc10)
        Me.Panel10.Controls.Add(Me.QueryLink10)
        Me.Panel10.Controls.Add(Me.TextBox10)
        Me.Panel10.Controls.Add(Me.lbDescriptn10)
        Me.Panel10.Location = New System.Drawing.Point(3, 418)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(788, 33)
        Me.Panel10.TabIndex = 4
        '
        'Desc10
        '
        Me.Desc10.AutoSize = True
        Me.Desc10.Location = New System.Drawing.Point(538, 8)
        Me.Desc10.Name = "Desc10"
        Me.Desc10.Size = New System.Drawing.Size(18, 19)
        Me.Desc10.TabIndex = 83
        Me.Desc10.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.Desc10
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.TextBox10
        Me.QueryLink10.Location = New System.Drawing.Point(513, 5)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select - Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink10.TabIndex = 82
        Me.QueryLink10.TabStop = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(240, 5)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(266, 22)
        Me.TextBox10.TabIndex = 7
        '
        'lbDescriptn10
        '
        Me.lbDescriptn10.AutoSize = True
        Me.lbDescriptn10.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn10.Name = "lbDescriptn10"
        Me.lbDescriptn10.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn10.TabIndex = 8
        Me.lbDescriptn10.Text = "Description"
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.AutoScroll = True
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 406)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(794, 31)
        Me.ConfirmPanel.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(704, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 31)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(564, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 31)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'CmdParameterDlg
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Size = New System.Drawing.Size(794, 437)
        Me.Text = "CmdParameterDlg"
        Me.KryptonPanel.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.ConfirmPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Desc1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As QueryLink
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As QueryLink
    Friend WithEvents TextBox4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink5 As QueryLink
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As QueryLink
    Friend WithEvents lbDescriptn6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As QueryLink
    Friend WithEvents lbDescriptn7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel8 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink8 As QueryLink
    Friend WithEvents lbDescriptn8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel9 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink9 As QueryLink
    Friend WithEvents lbDescriptn9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel10 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Desc10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink10 As QueryLink
    Friend WithEvents lbDescriptn10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox6 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox7 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox8 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox10 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents NotesTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
