' Carries a rule's property name to the Csla RuleArgs base and adds an analysis category, fixed at
' construction and exposed read-only.
Imports Csla.Validation
Public Class AnalRuleArg
    Inherits RuleArgs

    Private _analysisCategory As String
    Public ReadOnly Property AnalysisCategory() As String
        Get
            Return _analysisCategory
        End Get
    End Property

    Public Sub New(ByVal PropertyName As String, ByVal AnalysisCategory As String)
        MyBase.New(PropertyName)
        _analysisCategory = AnalysisCategory
    End Sub

End Class
