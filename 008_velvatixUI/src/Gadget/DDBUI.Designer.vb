Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DDBUI
    Inherits velvatix.UI.cmdUIPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Control designer
    'It can be modified using the Control designer so long as the code you modify
    'is minimal. Do not edit using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 1, 0, 0)
        Me.Part.DockPadding.Bottom = 2
        Me.Part.DockPadding.Left = 1
        Me.Part.DockPadding.Right = 1
        Me.Part.DockPadding.Top = 2
        Me.Part.Padding = New Gizmox.WebGUI.Forms.Padding(1, 2, 1, 2)
        '
        'DDBUI
        '
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
