Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserForm
    Inherits Gizmox.WebGUI.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.DxErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
    Me.SuspendLayout()
    '
    'DxErrorProvider1
    '
    Me.DxErrorProvider1.BlinkRate = 3
    Me.DxErrorProvider1.ContainerControl = Me
    '
    'UserForm
    '
    Me.Size = New System.Drawing.Size(816, 491)
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents DxErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
