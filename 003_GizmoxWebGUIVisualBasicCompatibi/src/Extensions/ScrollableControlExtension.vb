' Stores an AutoScrollMinSize value so that converted code compiles. The control argument is
' ignored by both the getter and the setter.
Imports System.Runtime.CompilerServices
Namespace Extensions
Public Module ScrollableControlExtension
  ''' <summary>
  ''' This single module-level field is shared by every control, so setting it on one control
  ''' changes what the getter returns for all controls.
  ''' </summary>
  Private mobjAutoScrollMinSize As System.Drawing.Size
  <Obsolete("Not implemented. Added for migration compatibility")> _
  <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
  <Extension()> _
  Public Function AutoScrollMinSize(ByVal objControl As Gizmox.WebGUI.Forms.Control) As System.Drawing.Size
    Return mobjAutoScrollMinSize
  End Function
  <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
  <Obsolete("Not implemented. Added for migration compatibility")> _
  <Extension()> _
  Public Sub AutoScrollMinSize(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal objValue As System.Drawing.Size)
    mobjAutoScrollMinSize = objValue
  End Sub
End Module
End Namespace
