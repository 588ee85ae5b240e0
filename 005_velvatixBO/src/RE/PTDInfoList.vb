Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen PTD. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class PTDInfoList
    Inherits ReadOnlyListBase(Of PTDInfoList, SimpleInfo)
End Class
End Namespace
