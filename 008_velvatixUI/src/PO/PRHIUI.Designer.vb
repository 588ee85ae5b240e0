Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRHIUI
    Inherits velvatix.UI.TransImportUI

    'NOTE: The following procedure is required by the Integrated WebFormDesigner
    'It can be modified using the Integrated WebFormDesigner.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PRHIUI
        '
        Me.PerformLayout()

    End Sub

End Class
End Namespace
