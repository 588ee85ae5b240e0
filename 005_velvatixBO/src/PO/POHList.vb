Namespace PO
''' <summary>Purchase orders read from an import, posted together (see HeaderList).</summary>
<Serializable()> _
Public Class POHList
    Inherits HeaderList(Of POH)

    Protected Overrides Function KeyOf(ByVal item As POH) As String
        Return item.OrderRef
    End Function

    Protected Overrides Function IsStored(ByVal item As POH) As Boolean
        Return POH.Exists(item.OrderRef)
    End Function
End Class
End Namespace
