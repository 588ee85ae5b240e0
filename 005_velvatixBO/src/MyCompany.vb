Imports velvatix.Helper

''' <summary>
''' The current user's place in the company, as the employee the session names
''' (velvatixContext.EmplCode) and that employee's assignments to working locations (HR's EAW).
''' </summary>
Public Module MyCompany

    ''' <summary>
    ''' The working locations whose workflow tasks the current user may release or reject: those open
    ''' to workflows (not closed) that the user's employee is assigned to today, by an assignment that
    ''' is not suspended (its expiry date may be empty). pRefresh reads the assignments and locations
    ''' again first.
    ''' </summary>
    Public Function MyWLOs_WorkFlow(ByVal pRefresh As Boolean) As List(Of String)
        If pRefresh Then
            HR.EAWInfoList.InvalidateCache()
            HR.WLOInfoList.InvalidateCache()
        End If
        Dim employee As String = Context.velvatixContext.EmplCode
        Dim open As New HashSet(Of String)(HR.WLOInfoList.GetWLOInfoList_ForWorkFlow().Select(Function(w) w.WloId), StringComparer.OrdinalIgnoreCase)
        Return (From assignment In HR.EAWInfoList.GetEAWInfoList()
                Where employee.Length > 0 AndAlso String.Equals(assignment.EmplCode, employee, StringComparison.OrdinalIgnoreCase) AndAlso
                      assignment.Suspend <> "Y" AndAlso open.Contains(assignment.WloId) AndAlso
                      SmartDate.StringToDate(assignment.EffectiveDate, True) <= Today AndAlso SmartDate.StringToDate(assignment.ExpiryDate, False) >= Today
                Select assignment.WloId).Distinct(StringComparer.OrdinalIgnoreCase).ToList
    End Function

End Module
