''' <summary>
''' Serializable holder pairing a code string with arbitrary data and string pairs.
''' </summary>
<Serializable()>
Public Class RD_ParamsBag
    Public RdCode As String
    Public Data As Object
    Public Dic As Dictionary(Of String, String)

    ''' <summary>
    ''' Leaves Dic as Nothing, so callers must assign it before use.
    ''' </summary>
    Public Sub New()
        Me.RdCode = String.Empty
        Me.Data = Nothing

    End Sub
End Class
