Namespace PO
''' <summary>Purchase requisitions read from an import, posted together (see HeaderList).</summary>
<Serializable()> _
Public Class PRHList
    Inherits HeaderList(Of PRH)

    Protected Overrides Function KeyOf(ByVal item As PRH) As String
        Return item.PrNo
    End Function

    Protected Overrides Function IsStored(ByVal item As PRH) As Boolean
        Return PRH.Exists(item.PrNo)
    End Function
End Class
End Namespace
