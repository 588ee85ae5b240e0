Imports velvatix.Helper

Namespace FA
''' <summary>
''' The rules an asset's depreciation values keep, in the asset record (AR), in a budget ledger
''' (AB) and in an asset template (ART) alike; each rule reads the property it is given by name.
''' </summary>
Friend Module AssetRules

    Friend Sub AddTo(ByVal rules As ValidationRules)
        rules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("BaseMeth", velvatixRegex.DepnMethod))
        rules.AddRule(AddressOf PercentRange, "BasePerc")
    End Sub

    ''' <summary>The rules of an asset held in a ledger, beside those of AddTo.</summary>
    Friend Sub AddLedgerRules(ByVal rules As ValidationRules)
        AddTo(rules)
        rules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Status", velvatixRegex.AssetStatus))
        rules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Disposed", velvatixRegex.YesBlank))
        rules.AddRule(AddressOf EndNotBeforeStart, "EndPerd")
        rules.AddDependantProperty("StartPerd", "EndPerd")
        rules.AddRule(AddressOf DaysWithinPeriod, "BaseDays1stPd")
        rules.AddDependantProperty("BaseActiveDays", "BaseDays1stPd")
    End Sub

    ''' <summary>The property holds the code of an asset record on file; an empty one passes (its required rule speaks).</summary>
    Friend Function AssetOnFile(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If code.Length = 0 OrElse ARInfoList.ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("AR"), code)
        Return False
    End Function

    ''' <summary>The depreciation percentage a year is from 0 to 100.</summary>
    Private Function PercentRange(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim value As Decimal = CDec(CallByName(target, e.PropertyName, CallType.Get))
        If value >= 0 AndAlso value <= 100 Then Return True
        e.Description = SatResourceProxy.ResStr("The depreciation percentage is from 0 to 100")
        Return False
    End Function

    ''' <summary>The end period of the depreciation is not before its start period; either may be empty.</summary>
    Private Function EndNotBeforeStart(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim startPerd As SmartPeriod = SmartPeriod.StringToPeriod(CStr(CallByName(target, "StartPerd", CallType.Get)))
        Dim endPerd As SmartPeriod = SmartPeriod.StringToPeriod(CStr(CallByName(target, "EndPerd", CallType.Get)))
        If startPerd.IsEmpty OrElse endPerd.IsEmpty OrElse endPerd >= startPerd Then Return True
        e.Description = SatResourceProxy.ResStr("The end period of the depreciation is before its start period")
        Return False
    End Function

    ''' <summary>The days of the start period the asset was active are no more than the period's days.</summary>
    Private Function DaysWithinPeriod(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim days As Integer = CInt(CallByName(target, "BaseDays1stPd", CallType.Get))
        Dim total As Integer = CInt(CallByName(target, "BaseActiveDays", CallType.Get))
        If days >= 0 AndAlso (total = 0 OrElse days <= total) Then Return True
        e.Description = SatResourceProxy.ResStr("The days in the start period are more than the period has")
        Return False
    End Function
End Module
End Namespace
