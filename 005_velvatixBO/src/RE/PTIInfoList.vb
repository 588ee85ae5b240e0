Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen PTI. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class PTIInfoList
    Inherits ReadOnlyListBase(Of PTIInfoList, SimpleInfo)
End Class
End Namespace
