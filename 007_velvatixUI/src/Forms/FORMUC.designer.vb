Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FORMUC
    Inherits velvatix.UI.cmdUIPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control(Form) Designer
    'It can be modified using the Control(Form) Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'FORMUC
        '
        Me.Name = "FORMUC"
        Me.Size = New System.Drawing.Size(806, 568)
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
