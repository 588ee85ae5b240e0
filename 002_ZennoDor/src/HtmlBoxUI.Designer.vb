<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlBoxUI
    Inherits Gizmox.WebGUI.Forms.HtmlBox

    'custoComponent overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows custoComponent Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows custoComponent Designer
    'It can be modified using the Windows custoComponent Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

End Class
