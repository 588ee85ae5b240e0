<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TVQUI
  Inherits UISheetDGV

  'NOTE: The following procedure is required by the WebGUI Form Designer
  'It can be modified using the WebGUI Form Designer.  
  'Do not modify it using the code editor.
  <Global.System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the WebGUI Form Designer
  'It can be modified using the WebGUI Form Designer.  
  'Do not modify it using the code editor.
  <Global.System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    components = New System.ComponentModel.Container()
  End Sub

End Class
