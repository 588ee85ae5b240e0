Imports velvatix.Helper
Imports velvatix.BO.LA

Namespace PI
''' <summary>
''' The validation rules a movement (M) and its lines (MLine) share. Each reads the property it
''' checks, and the movement type, by name, so both classes use them alike.
''' </summary>
Friend Module MovementRules

    ''' <summary>The period is given and lies inside the open periods of the inventory settings (BD).</summary>
    Friend Function OpenPeriod(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim text As String = CStr(CallByName(target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(text) Then
            e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), SatResourceProxy.ResStr(e.PropertyName))
            Return False
        End If
        If Not BDInfo.GetBDInfo.IsOpenPeriod(New SmartPeriod(text).DBValue) Then
            e.Description = String.Format(SatResourceProxy.ResStr("Period {0} is not open"), text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>The date is given and lies inside the open dates of the inventory settings (BD).</summary>
    Friend Function OpenDate(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim text As String = CStr(CallByName(target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(text) Then
            e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), SatResourceProxy.ResStr(e.PropertyName))
            Return False
        End If
        If Not BDInfo.GetBDInfo.IsOpenDate(SmartDate.StringToDate(text)) Then
            e.Description = String.Format(SatResourceProxy.ResStr("Date {0} is not open"), text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' An analysis code (AnalRuleArg names its dimension, M0 to M9) that the movement type does not
    ''' ask for is not checked; one it asks for is a live code of that dimension (NC).
    ''' </summary>
    Friend Function Analysis(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim dimension As String = CType(e, AnalRuleArg).AnalysisCategory
        Dim movementType As String = CStr(CallByName(target, "MvmntType", CallType.Get))
        If Not MDInfoList.GetMDinfo(movementType).NeedM(dimension) Then Return True
        Return NCInfoList.ContainsLiveCode(target, e)
    End Function

    ''' <summary>Adds the analysis rule to AnalM0 to AnalM9, each rechecked when the type changes.</summary>
    Friend Sub AddAnalysisRules(ByVal rules As ValidationRules)
        For i As Integer = 0 To 9
            rules.AddRule(AddressOf Analysis, New AnalRuleArg("AnalM" & i, "M" & i))
            rules.AddDependantProperty("MvmntType", "AnalM" & i)
        Next
    End Sub
End Module
End Namespace
