Imports Csla

Namespace HR
''' <summary>
''' The employees' past experience under the command code EEX that the part factory maps this list
''' to; the entries are the CV pages of ECVInfoList.
''' </summary>
<Serializable()> _
Public Class EEXInfoList
    Inherits ReadOnlyListBase(Of EEXInfoList, ECVInfo)

    Private Sub New()
    End Sub

End Class
End Namespace
