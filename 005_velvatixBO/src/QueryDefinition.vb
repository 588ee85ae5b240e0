''' <summary>
''' A saved query as the screens and reports hold it (velvatix.BO.QueryDefinition); the query
''' itself is SQLBuilder.QD, which derives from it.
''' </summary>
<Serializable()> _
Public MustInherit Class QueryDefinition
    Inherits Csla.BusinessBase(Of SQLBuilder.QD)

    Public MustOverride ReadOnly Property QdId() As String
End Class
