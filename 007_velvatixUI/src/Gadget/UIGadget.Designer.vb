Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UIGadget
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Head = New Gizmox.WebGUI.Forms.Panel
        Me.GadgetTitle = New Gizmox.WebGUI.Forms.Label
        Me.GPanel = New Gizmox.WebGUI.Forms.Panel
        Me.btnClose = New Gizmox.WebGUI.Forms.Button
        Me.Head.SuspendLayout()
        Me.GPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Head
        '
        Me.Head.BackColor = System.Drawing.Color.Empty
        Me.Head.Controls.Add(Me.GadgetTitle)
        Me.Head.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Head.DockPadding.Left = 5
        Me.Head.ForeColor = System.Drawing.Color.DimGray
        Me.Head.Location = New System.Drawing.Point(0, 0)
        Me.Head.Name = "Head"
        Me.Head.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.Head.Size = New System.Drawing.Size(600, 15)
        Me.Head.TabIndex = 0
        '
        'Title
        '
        Me.GadgetTitle.AutoSize = True
        Me.GadgetTitle.CustomStyle = "stTitle"
        Me.GadgetTitle.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.GadgetTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GadgetTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GadgetTitle.Location = New System.Drawing.Point(5, 0)
        Me.GadgetTitle.Name = "Title"
        Me.GadgetTitle.Size = New System.Drawing.Size(81, 14)
        Me.GadgetTitle.TabIndex = 0
        Me.GadgetTitle.Text = "Gadget Title"
        '
        'GPanel
        '
        Me.GPanel.BackColor = System.Drawing.Color.Empty
        Me.GPanel.Controls.Add(Me.btnClose)
        Me.GPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.GPanel.Location = New System.Drawing.Point(0, 15)
        Me.GPanel.Name = "GPanel"
        Me.GPanel.Size = New System.Drawing.Size(600, 364)
        Me.GPanel.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnClose.CustomStyle = "F"
        Me.btnClose.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.btnClose.Location = New System.Drawing.Point(569, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(25, 18)
        Me.btnClose.TabIndex = 0
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'UIGadget
        '
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Controls.Add(Me.GPanel)
        Me.Controls.Add(Me.Head)
        Me.Size = New System.Drawing.Size(600, 379)
        Me.Head.ResumeLayout(False)
        Me.GPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GadgetTitle As Gizmox.WebGUI.Forms.Label
    Public WithEvents GPanel As Gizmox.WebGUI.Forms.Panel
    Public WithEvents Head As Gizmox.WebGUI.Forms.Panel
    Protected WithEvents btnClose As Gizmox.WebGUI.Forms.Button

End Class
End Namespace
