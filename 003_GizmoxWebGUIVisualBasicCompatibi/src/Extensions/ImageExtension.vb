Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' Image Extension Module.
''' </summary>
<Extension()> _
Public Module ImageExtension
  ''' <summary>
  ''' Gets or sets the Stretch property of the Image object.
  ''' </summary>
  <Extension()> _
  Public Sub Stretch(ByVal objPictureBox As Forms.PictureBox, ByVal booValue As Boolean)
    ' True maps to StretchImage and False to Normal, so any other size mode is lost when this is
    ' set.
    If booValue Then
      objPictureBox.SizeMode = Forms.PictureBoxSizeMode.StretchImage
    Else
      objPictureBox.SizeMode = Forms.PictureBoxSizeMode.Normal
    End If
  End Sub
  ''' <summary>
  ''' Gets or sets the Stretch property of the Image object.
  ''' </summary>
  <Extension()> _
  Public Function Stretch(ByVal objPictureBox As Forms.PictureBox) As Boolean
    ' Only StretchImage reads as True; Zoom, AutoSize and CenterImage all read as False.
    If objPictureBox.SizeMode = Forms.PictureBoxSizeMode.StretchImage Then
      Return True
    Else
      Return False
    End If
  End Function
End Module
End Namespace
