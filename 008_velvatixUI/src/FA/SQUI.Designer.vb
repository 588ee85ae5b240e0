Imports velvatix.Helper
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.UI.ListViewExtension

Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SQUI
    Inherits UISheetDGV

    'Required by the Gizmox Designer
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Note: The following procedure is required by the Gizmox Designer
    'It can be modified using the Gizmox Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
    End Sub

End Class
End Namespace
