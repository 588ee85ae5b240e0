''' <summary>
''' Read-only pair of description and code, set only by the constructor (description first);
''' ToString shows the description with the code in parentheses, e.g. "Red (R)".
''' </summary>
Public Class KryptonListItem
Private _code As String = String.Empty
Private _descriptn As String = String.Empty

Public Overrides Function ToString() As String
    Return String.Format("{0} ({1})", _descriptn, _code)
End Function
Public ReadOnly Property Code As String
    Get
        Return _code
    End Get
End Property
Public ReadOnly Property Descriptn As String
    Get
        Return _descriptn
    End Get
End Property
Public Sub New(descriptn As String, code As String)
    _code = code
    _descriptn = descriptn
End Sub
End Class
