Namespace HR
''' <summary>Employee appraisals made by an import, posted with their topics.</summary>
<Serializable()> _
Public Class EAHList
    Inherits HRPostingList(Of EAH)

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EAH)
        End Get
    End Property

    Protected Overrides Function Post(ByVal item As EAH) As EAH
        Return item.PostWithTopics()
    End Function

End Class
End Namespace
