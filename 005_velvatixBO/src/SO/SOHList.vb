Namespace SO
''' <summary>Sales orders read from an import, posted together (see HeaderList).</summary>
<Serializable()> _
Public Class SOHList
    Inherits PO.HeaderList(Of SOH)

    Protected Overrides Function KeyOf(ByVal item As SOH) As String
        Return item.TransRef
    End Function

    Protected Overrides Function IsStored(ByVal item As SOH) As Boolean
        Return SOH.Exists(item.TransRef)
    End Function
End Class
End Namespace
