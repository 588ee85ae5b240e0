Imports System.Runtime.CompilerServices

Namespace LA
''' <summary>
''' Reading helpers the ledger objects share.
''' </summary>
Friend Module LAData

    ''' <summary>
    ''' The column as a Decimal; a database null reads as 0, as SafeDataReader reads its other types.
    ''' </summary>
    <Extension()> _
    Friend Function GetDecimal(ByVal dr As SafeDataReader, ByVal name As String) As Decimal
        Dim value As Object = dr(name)
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
        Return Convert.ToDecimal(value)
    End Function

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
