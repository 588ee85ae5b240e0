Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen PRE. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class PREInfoList
    Inherits ReadOnlyListBase(Of PREInfoList, SimpleInfo)
End Class
End Namespace
