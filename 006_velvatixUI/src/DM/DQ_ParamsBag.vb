' Holds two public string fields, Reference and TransType, which the constructor starts as empty
' strings.
Namespace DM
Public Class DQ_ParamsBag
    Public Reference As String
    Public TransType As String

    Public Sub New()
        Reference = String.Empty
        TransType = String.Empty
    End Sub
End Class
End Namespace
