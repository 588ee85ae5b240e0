Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen PRO. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class PROInfoList
    Inherits ReadOnlyListBase(Of PROInfoList, SimpleInfo)
End Class
End Namespace
