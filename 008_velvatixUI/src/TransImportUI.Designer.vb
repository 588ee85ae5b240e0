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

    'NOTE: The following procedure is required by the WebGUI Designer
    'It can be modified using the WebGUI Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        SuspendLayout()
        '
        'TransImportUI
        '
        Name = "TransImportUI"
        PerformLayout()

    End Sub

End Class
