Imports System.Runtime.CompilerServices
Namespace Extensions
<Extension()> _
Public Module GraphicsExtension
  ''' <summary>
  ''' Draws a line between two points
  ''' </summary>
  ''' <param name="X1">The x-coordinate of the first point. </param>
  ''' <param name="Y1">The y-coordinate of the first point. </param>
  ''' <param name="X2">The x-coordinate of the second point. </param>
  ''' <param name="Y2">The y-coordinate of the second point. </param>
  ''' <param name="objBorderColor">The color of the border.</param>
  <Extension()> _
  Public Sub DrawLine(ByVal objControl As Forms.Control, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal objBorderColor As System.Drawing.Color, ByVal flBorderWidth As Single)
    ' X1 to Y2 go straight to Graphics.DrawLine. No Step offsets or current drawing position
    ' apply, and flBorderWidth is the pen width.
    Using objGraphics As System.Drawing.Graphics = objControl.CreateGraphics()
      Using objPen As System.Drawing.Pen = New System.Drawing.Pen(objBorderColor, flBorderWidth)
        objGraphics.DrawLine(objPen, X1, Y1, X2, Y2)
      End Using
    End Using
  End Sub
End Module
End Namespace
