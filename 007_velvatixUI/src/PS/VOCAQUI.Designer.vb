Namespace PS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VOCAQUI
    Inherits UISheetDGV

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

    End Sub

End Class
End Namespace
