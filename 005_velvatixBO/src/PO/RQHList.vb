Namespace PO
''' <summary>Requests for quotation read from an import, posted together (see HeaderList).</summary>
<Serializable()> _
Public Class RQHList
    Inherits HeaderList(Of RQH)

    Protected Overrides Function KeyOf(ByVal item As RQH) As String
        Return item.RfqNo
    End Function

    Protected Overrides Function IsStored(ByVal item As RQH) As Boolean
        Return RQH.Exists(item.RfqNo)
    End Function
End Class
End Namespace
