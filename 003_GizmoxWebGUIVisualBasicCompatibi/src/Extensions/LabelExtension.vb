Imports System.Drawing
Imports System.Runtime.CompilerServices
Namespace Extensions
<Extension()> _
Public Module LabelExtension
  ''' <summary>
  ''' Determines whether a Label object's background is transparent.
  ''' </summary>
  <Extension()> _
  Public Sub BackStyle(ByVal objLabel As Forms.Label, ByVal intValue As Integer)
    Dim objDefinitions As LabelDefinitions = LabelDefinitions.GetLabelDefinitions(objLabel)
    objDefinitions.BackStyle = intValue
    If intValue = 0 Then
      ' The check stops a second BackStyle 0 from overwriting the saved color with Transparent.
      If Not objLabel.BackColor = Color.Transparent Then
        objDefinitions.BackColor = objLabel.BackColor
      End If
      objLabel.BackColor = Color.Transparent
    ElseIf intValue = 1 Then
      ' If BackStyle 0 was never set, this applies the empty default Color. Values other than 0
      ' and 1 are stored but change no color.
      objLabel.BackColor = objDefinitions.BackColor
    End If
  End Sub
  ''' <summary>
  ''' Determines whether a Label object's background is transparent.
  ''' </summary>
  <Extension()> _
  Public Function BackStyle(ByVal objControl As Forms.Control) As Integer
    ' Reads the current color rather than the stored BackStyle, so it works for any control.
    If objControl.BackColor = Color.Transparent Then
      Return 0
    Else
      Return 1
    End If
  End Function
End Module
End Namespace
