<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UIGenPart
    Inherits cmdUIPart

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.lnkDocumentLink = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOKAndClose = New Gizmox.WebGUI.Forms.Button()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider()
        Me.WP = New Gizmox.WebGUI.Forms.Panel()
        Me.Part.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.WP)
        Me.Part.Controls.Add(Me.ConfirmPanel)
        Me.Part.Size = New System.Drawing.Size(822, 529)
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.lnkDocumentLink)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Controls.Add(Me.btnOKAndClose)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 420)
        Me.ConfirmPanel.Name = "Panel1"
        Me.ConfirmPanel.Size = New System.Drawing.Size(822, 33)
        Me.ConfirmPanel.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(461, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(123, 33)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lnkDocumentLink
        '
        Me.lnkDocumentLink.AutoSize = True
        Me.lnkDocumentLink.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.lnkDocumentLink.LinkColor = System.Drawing.Color.Blue
        Me.lnkDocumentLink.Location = New System.Drawing.Point(0, 0)
        Me.lnkDocumentLink.Name = "lnkDocumentLink"
        Me.lnkDocumentLink.Size = New System.Drawing.Size(73, 13)
        Me.lnkDocumentLink.TabIndex = 0
        Me.lnkDocumentLink.TabStop = True
        Me.lnkDocumentLink.Text = "DocumentLink"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(584, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 33)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnOKAndClose
        '
        Me.btnOKAndClose.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOKAndClose.Location = New System.Drawing.Point(699, 0)
        Me.btnOKAndClose.Name = "btnOKAndClose"
        Me.btnOKAndClose.Size = New System.Drawing.Size(123, 33)
        Me.btnOKAndClose.TabIndex = 0
        Me.btnOKAndClose.Text = "OK and Close"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 1
        '
        'WP
        '
        Me.WP.AutoScroll = True
        Me.WP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WP.Location = New System.Drawing.Point(0, 0)
        Me.WP.Name = "WP"
        Me.WP.Size = New System.Drawing.Size(822, 496)
        Me.WP.TabIndex = 3
        '
        'UIGenPart
        '
        Me.Size = New System.Drawing.Size(822, 529)
        Me.Part.ResumeLayout(False)
        Me.ConfirmPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lnkDocumentLink As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
    Friend WithEvents btnOKAndClose As Gizmox.WebGUI.Forms.Button
    Public WithEvents WP As Gizmox.WebGUI.Forms.Panel
End Class
