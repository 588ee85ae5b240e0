Namespace HR
''' <summary>Employee advances made by an import, posted with their expense lines.</summary>
<Serializable()> _
Public Class ADHList
    Inherits HRPostingList(Of ADH)

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(ADH)
        End Get
    End Property

    Protected Overrides Function Post(ByVal item As ADH) As ADH
        Return item.PostWithLines()
    End Function

End Class
End Namespace
