Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' Label state kept in the label's SystemTag. A control can hold only one definitions object there.
''' </summary>
Public Class LabelDefinitions
  Inherits ControlDefinitions
  
  ''' <summary>
  ''' Remembers the solid color while the label is shown transparent. It stays an empty Color until
  ''' BackStyle 0 saves one.
  ''' </summary>
  Private mobjBackColor As Color
  
  Public Shared Function GetLabelDefinitions(ByVal objLabel As Forms.Label) As LabelDefinitions
    Dim objDefinitions As LabelDefinitions
    ' The first call stores a new instance in SystemTag. Later calls cast it back, which throws
    ' InvalidCastException if SystemTag holds another type.
    If objLabel.SystemTag Is Nothing Then
      objDefinitions = New LabelDefinitions
      objLabel.SystemTag = objDefinitions
    Else
      objDefinitions = CType(objLabel.SystemTag, LabelDefinitions)
    End If
    Return objDefinitions
  End Function
  ''' <summary>
  ''' The back color of the Label object to use when its background is solid.
  ''' </summary>
  Public Property BackColor() As Color
    Get
      Return mobjBackColor
    End Get
    Set(ByVal value As Color)
      mobjBackColor = value
    End Set
  End Property
  Private mintBackStyle As Integer
  ''' <summary>
  ''' Determines whether a Label object's background is transparent.
  ''' </summary>
  ''' <remarks>Determines whether a Label object's background is transparent (0; the default) or solid with the color specified in the BackColor property (1).</remarks>
  Public Property BackStyle() As Integer
    Get
      Return mintBackStyle
    End Get
    Set(ByVal value As Integer)
      mintBackStyle = value
    End Set
  End Property
End Class
End Namespace
