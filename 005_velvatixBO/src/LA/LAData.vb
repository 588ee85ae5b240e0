Imports System.Runtime.CompilerServices

Namespace LA
''' <summary>
''' Rules the ledger objects share.
''' </summary>
Friend Module LAData

    ''' <summary>
    ''' Validation rule of an analysis value (e must be an AnalRuleArg): empty passes, so only the
    ''' callers that need a value ask for one; a value must be a live code of its dimension, as
    ''' NCInfoList.ContainsLiveCode checks it.
    ''' </summary>
    Friend Function AnalysisCodeOrEmpty(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        If String.IsNullOrEmpty(CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim) Then Return True
        Return NCInfoList.ContainsLiveCode(target, e)
    End Function

End Module
End Namespace
