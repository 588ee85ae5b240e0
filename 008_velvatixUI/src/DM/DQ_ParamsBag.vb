' Serializable holder for the Reference and TransType strings, each starting empty.
Namespace DM
<Serializable()>
Public Class DQ_ParamsBag

    Public Reference As String = String.Empty
    Public TransType As String = String.Empty

End Class
End Namespace
