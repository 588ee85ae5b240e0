<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransImportUI
    Inherits UIListView

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the control designer
    Protected components As System.ComponentModel.IContainer

    ' NOTE: The control designer requires a procedure called InitializeComponent
    ' The control designer can be used to modify this procedure. 
    ' Be careful, code editor modifications may cause the designer to stop
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'TransImportUI
        '
        Me.Name = "TransImportUI"
        Me.PerformLayout()

    End Sub

End Class
