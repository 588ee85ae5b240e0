Imports velvatix.Helper

''' <summary>
''' The current user's place in the company, as the employee the session names
''' (velvatixContext.EmplCode), that employee's assignments to working locations (HR's EAW) and
''' the staff of those locations.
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
        Dim open As New HashSet(Of String)(HR.WLOInfoList.GetWLOInfoList_ForWorkFlow().Select(Function(w) w.WloId), StringComparer.OrdinalIgnoreCase)
        Return MyWLOs().Where(Function(wloId) open.Contains(wloId)).ToList
    End Function

    ''' <summary>The codes of the current user's staff, as MyStaffInfos gives them.</summary>
    Public Function MyStaff(ByVal pRefresh As Boolean) As List(Of String)
        Return MyStaffInfos(pRefresh).Select(Function(e) e.EmplCode).ToList
    End Function

    ''' <summary>
    ''' The current user's staff: the employees (of those the user's data access group sees) that an
    ''' assignment in force today places in one of the working locations the user's employee is
    ''' assigned to today, that employee among them. No employee in the session, no staff. pRefresh
    ''' reads the assignments and employees again first.
    ''' </summary>
    Public Function MyStaffInfos(ByVal pRefresh As Boolean) As List(Of HR.EMPInfo)
        If pRefresh Then
            HR.EAWInfoList.InvalidateCache()
            HR.EMPInfoList.InvalidateCache()
        End If
        Dim locations As New HashSet(Of String)(MyWLOs(), StringComparer.OrdinalIgnoreCase)
        Dim staff As New HashSet(Of String)(AssignmentsInForce().Where(Function(a) locations.Contains(a.WloId)).Select(Function(a) a.EmplCode), StringComparer.OrdinalIgnoreCase)
        Return HR.EMPInfoList.GetEMPInfoList().Where(Function(e) staff.Contains(e.EmplCode)).ToList
    End Function

    ''' <summary>The working locations the session's employee is assigned to today.</summary>
    Private Function MyWLOs() As List(Of String)
        Dim employee As String = Context.velvatixContext.EmplCode
        Return (From assignment In AssignmentsInForce()
                Where employee.Length > 0 AndAlso String.Equals(assignment.EmplCode, employee, StringComparison.OrdinalIgnoreCase)
                Select assignment.WloId).Distinct(StringComparer.OrdinalIgnoreCase).ToList
    End Function

    ''' <summary>The assignments not suspended whose dates take in today (the expiry date may be empty).</summary>
    Private Function AssignmentsInForce() As IEnumerable(Of HR.EAWInfo)
        Return From assignment In HR.EAWInfoList.GetEAWInfoList()
               Where assignment.Suspend <> "Y" AndAlso
                     SmartDate.StringToDate(assignment.EffectiveDate, True) <= Today AndAlso SmartDate.StringToDate(assignment.ExpiryDate, False) >= Today
    End Function

End Module
