Imports Csla

Namespace RE
''' <summary>
''' A list a picker hands over, for which UIPartFactory.Info2Cmd opens the screen RTP. Nothing in
''' the program fills one yet.
''' </summary>
<Serializable()> _
Public Class RTPInfoList
    Inherits ReadOnlyListBase(Of RTPInfoList, SimpleInfo)
End Class
End Namespace
