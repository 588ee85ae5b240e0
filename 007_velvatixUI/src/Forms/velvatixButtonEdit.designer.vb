Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class velvatixButtonEdit
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TextBoxControl = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'TextBoxControl
        '
        Me.TextBoxControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.TextBoxControl.CustomStyle = "Masked"
        Me.TextBoxControl.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TextBoxControl.Location = New System.Drawing.Point(2, 0)
        Me.TextBoxControl.Name = "TextBoxControl"
        Me.TextBoxControl.Size = New System.Drawing.Size(172, 26)
        Me.TextBoxControl.TabIndex = 0
        '
        'velvatixButtonEdit
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TextBoxControl)
        Me.DockPadding.Left = 2
        Me.DockPadding.Right = 2
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 2, 0)
        Me.Size = New System.Drawing.Size(176, 26)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextBoxControl As Gizmox.WebGUI.Forms.MaskedTextBox
End Class
End Namespace
