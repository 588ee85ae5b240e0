<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfirmDialog
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the forms designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the forms designer
    'It can be modified using the forms designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Caption = New Gizmox.WebGUI.Forms.RichTextBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Caption
        '
        Me.Caption.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Caption.Location = New System.Drawing.Point(5, 5)
        Me.Caption.Name = "RichTextBox1"
        Me.Caption.Size = New System.Drawing.Size(648, 302)
        Me.Caption.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.DockPadding.Bottom = 3
        Me.Panel1.DockPadding.Right = 3
        Me.Panel1.DockPadding.Top = 3
        Me.Panel1.Location = New System.Drawing.Point(5, 307)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 3, 3, 3)
        Me.Panel1.Size = New System.Drawing.Size(648, 35)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Text = "OK"
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(445, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 29)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(545, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 29)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ConfirmDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.Caption)
        Me.Controls.Add(Me.Panel1)
        Me.DockPadding.All = 5
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(658, 347)
        Me.Text = "ConfirmDialog"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Caption As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
End Class
