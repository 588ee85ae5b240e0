Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserForm
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DxErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
