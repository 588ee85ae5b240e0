Imports Csla

Namespace HR
''' <summary>
''' The employees' certificates under the command code ECE that the part factory maps this list to;
''' the entries are the certificates of CERInfoList.
''' </summary>
<Serializable()> _
Public Class ECEInfoList
    Inherits ReadOnlyListBase(Of ECEInfoList, CERInfo)

    Private Sub New()
    End Sub

End Class
End Namespace
