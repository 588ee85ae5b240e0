Namespace Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSGOUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the GApp Form Designer
    'It can be modified using the GApp Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MsgIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MsgTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReceipientLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TitleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BodyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MSGOBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.MsgIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MsgTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceipientKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TitleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BodyTextBox1 = New Gizmox.WebGUI.Forms.RichTextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.MSGOBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.BodyTextBox1)
        Me.WP.Controls.Add(Me.BodyLabel)
        Me.WP.Controls.Add(Me.TitleLabel)
        Me.WP.Controls.Add(Me.TitleKryptonTextBox)
        Me.WP.Controls.Add(Me.ReceipientLabel)
        Me.WP.Controls.Add(Me.ReceipientKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(912, 533)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(914, 610)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'MsgIdLabel
        '
        Me.MsgIdLabel.AutoSize = True
        Me.MsgIdLabel.Location = New System.Drawing.Point(21, 7)
        Me.MsgIdLabel.Name = "MsgIdLabel"
        Me.MsgIdLabel.Size = New System.Drawing.Size(58, 20)
        Me.MsgIdLabel.TabIndex = 0
        Me.MsgIdLabel.Text = "Msg Id:"
        '
        'MsgTypeLabel
        '
        Me.MsgTypeLabel.AutoSize = True
        Me.MsgTypeLabel.Location = New System.Drawing.Point(689, 7)
        Me.MsgTypeLabel.Name = "MsgTypeLabel"
        Me.MsgTypeLabel.Size = New System.Drawing.Size(78, 20)
        Me.MsgTypeLabel.TabIndex = 2
        Me.MsgTypeLabel.Text = "Msg Type:"
        '
        'ReceipientLabel
        '
        Me.ReceipientLabel.AutoSize = True
        Me.ReceipientLabel.Location = New System.Drawing.Point(21, 65)
        Me.ReceipientLabel.Name = "ReceipientLabel"
        Me.ReceipientLabel.Size = New System.Drawing.Size(83, 20)
        Me.ReceipientLabel.TabIndex = 4
        Me.ReceipientLabel.Text = "Receipient:"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(21, 94)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(43, 20)
        Me.TitleLabel.TabIndex = 6
        Me.TitleLabel.Text = "Title:"
        '
        'BodyLabel
        '
        Me.BodyLabel.AutoSize = True
        Me.BodyLabel.Location = New System.Drawing.Point(21, 136)
        Me.BodyLabel.Name = "BodyLabel"
        Me.BodyLabel.Size = New System.Drawing.Size(48, 20)
        Me.BodyLabel.TabIndex = 8
        Me.BodyLabel.Text = "Body:"
        '
        'MSGOBindingSource
        '
        Me.MSGOBindingSource.DataSource = GetType(velvatix.BO.Mail.MSGO)
        '
        'MsgIdKryptonTextBox
        '
        Me.MsgIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MSGOBindingSource, "MsgId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MsgIdKryptonTextBox.Location = New System.Drawing.Point(132, 7)
        Me.MsgIdKryptonTextBox.Name = "MsgIdKryptonTextBox"
        Me.MsgIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.MsgIdKryptonTextBox.TabIndex = 1
        '
        'MsgTypeKryptonTextBox
        '
        Me.MsgTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MSGOBindingSource, "MsgType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MsgTypeKryptonTextBox.Location = New System.Drawing.Point(797, 7)
        Me.MsgTypeKryptonTextBox.Name = "MsgTypeKryptonTextBox"
        Me.MsgTypeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.MsgTypeKryptonTextBox.TabIndex = 3
        '
        'ReceipientKryptonTextBox
        '
        Me.ReceipientKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ReceipientKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MSGOBindingSource, "Receipient", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReceipientKryptonTextBox.Location = New System.Drawing.Point(132, 65)
        Me.ReceipientKryptonTextBox.Name = "ReceipientKryptonTextBox"
        Me.ReceipientKryptonTextBox.Size = New System.Drawing.Size(756, 23)
        Me.ReceipientKryptonTextBox.TabIndex = 1
        '
        'TitleKryptonTextBox
        '
        Me.TitleKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TitleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MSGOBindingSource, "Title", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TitleKryptonTextBox.Location = New System.Drawing.Point(132, 94)
        Me.TitleKryptonTextBox.Name = "TitleKryptonTextBox"
        Me.TitleKryptonTextBox.Size = New System.Drawing.Size(756, 23)
        Me.TitleKryptonTextBox.TabIndex = 2
        '
        'BodyTextBox1
        '
        Me.BodyTextBox1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BodyTextBox1.Location = New System.Drawing.Point(132, 133)
        Me.BodyTextBox1.Name = "BodyTextBox1"
        Me.BodyTextBox1.Size = New System.Drawing.Size(756, 386)
        Me.BodyTextBox1.TabIndex = 3
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.MsgTypeLabel)
        Me.readonly1.Controls.Add(Me.MsgTypeKryptonTextBox)
        Me.readonly1.Controls.Add(Me.MsgIdLabel)
        Me.readonly1.Controls.Add(Me.MsgIdKryptonTextBox)
        Me.readonly1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.readonly1.Location = New System.Drawing.Point(0, 0)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(912, 51)
        Me.readonly1.TabIndex = 0
        '
        'MSGOUI
        '
        Me.Size = New System.Drawing.Size(914, 610)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.MSGOBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.readonly1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents MsgIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MsgTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BodyTextBox1 As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents TitleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReceipientKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MsgTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MsgIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BodyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TitleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceipientLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MSGOBindingSource As Gizmox.WebGUI.Forms.BindingSource
End Class
End Namespace
