Imports Csla

Namespace PO
''' <summary>
''' A list of invoice headers, as a picker hands it over: UIPartFactory.Info2Cmd opens the
''' invoice entry screen (INE) for it. Nothing in the program fills one yet.
''' </summary>
<Serializable()> _
Public Class INHInfoList
    Inherits ReadOnlyListBase(Of INHInfoList, SimpleInfo)
End Class
End Namespace
