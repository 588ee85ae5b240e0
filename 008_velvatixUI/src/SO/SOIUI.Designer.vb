Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Namespace SO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SOIUI
    Inherits TransImportUI

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'SOIUI
        '
        Me.PerformLayout()

    End Sub
End Class
End Namespace
