Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The ledger the session works in. The current ledger (velvatixContext.CurrentLDG, ClientContext
''' "LDG") decides where journals post and which ledger definition (LD) applies; the session's
''' current period ("CP") and number of periods a year ("MNP") follow that definition.
''' </summary>
Public Module BD

    ''' <summary>
    ''' Makes a ledger of the current business entity the session's current ledger. A ledger code is
    ''' one letter; the hold ledger (H) keeps held journals and can not be worked in.
    ''' </summary>
    Public Sub SwitchLedger(ByVal ledger As String)
        ledger = If(ledger, String.Empty).Trim.ToUpper
        If Not System.Text.RegularExpressions.Regex.IsMatch(ledger, "^[A-Z]$") Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Ledger code must be one letter, not '{0}'"), ledger)
        End If
        If ledger = CStr(Database.HOLD) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Ledger {0} keeps the held journals and can not be worked in"), ledger)
        End If
        ApplicationContext.ClientContext(Database.LDG) = ledger
        PutPeriodsIntoContext()
    End Sub

    ''' <summary>
    ''' Puts the current period and the number of periods of the current ledger's definition into
    ''' the session, so that SmartPeriod reads them; a ledger not defined yet takes them away.
    ''' </summary>
    Friend Sub PutPeriodsIntoContext()
        Dim info As LDInfo = LDInfo.GetLDInfo()
        If info.IsDefined Then
            ApplicationContext.ClientContext(Database.MaxNumOfPeriods) = info.MaxPeriod
            ApplicationContext.ClientContext(Database.CurrentPeriod) = CStr(LDInfo.CurrentPeriod.DBValue)
        Else
            ApplicationContext.ClientContext.Remove(Database.CurrentPeriod)
            ApplicationContext.ClientContext.Remove(Database.MaxNumOfPeriods)
        End If
    End Sub

End Module
End Namespace
