Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen PRI. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class PRIInfoList
    Inherits ReadOnlyListBase(Of PRIInfoList, SimpleInfo)
End Class
End Namespace
