''' <summary>
''' Holds shared string constants used as message keys. Most are equal to their own name, but
''' AMENDING holds "Amending" and CMD_NOT_AVAILABLE holds "CMDISNOTAVAILABLE", so code must use the
''' constant rather than its name as a literal. Some keys also appear in other constant classes in a
''' different case, such as NODATAFOUND here against NoDataFound in WIP. Under an ordinal,
''' case-sensitive comparison these are distinct strings, so the class a caller picks decides which
''' key it actually looks up.
''' </summary>
Public Class Msg
    '*************************************************************************************
    ' Constants
    '*************************************************************************************
    Public Const CLOSED As String = "CLOSED"
    Public Const CONFIRM As String = "CONFIRM"

    Public Const DOREVERSAL As String = "DOREVERSAL"

    Public Const EMPTY As String = "EMPTY"
    Public Const ERRORCOMPARE As String = "ERRORCOMPARE"
    Public Const ERRORDATE As String = "ERRORDATE"
    Public Const ERRORFORMAT As String = "ERRORFORMAT"
    Public Const ERRORNUMBER As String = "ERRORNUMBER"
    Public Const ERRORPERIOD As String = "ERRORPERIOD"

    Public Const GPNOJRNAL As String = "GPNOJRNAL"

    Public Const JNOTEXISTS As String = "JNOTEXISTS"
    Public Const JNOTFOUND As String = "JNOTFOUND"
    Public Const JUNBALANCE As String = "JUNBALANCE"
    Public Const JVINFODESC As String = "JVINFODESC"
    Public Const JVWITHJCANNOTDELETED As String = "JVWITHJCANNOTDELETED"

    Public Const LQSPLITAMOUNTTOOBIG As String = "LQSPLITAMOUNTTOOBIG"

    Public Const MCACCNOTMCJD As String = "MCACCNOTMCJD"

    Public Const NODATAFOUND As String = "NODATAFOUND"
    Public Const NOSUCHITEM As String = "NOSUCHITEM"
    Public Const NOTDIRTY As String = "NOTDIRTY"
    Public Const NOTHINGTOPOST As String = "NOTHINGTOPOST"

    Public Const ODINVALIDOLDPASS As String = "ODINVALIDOLDPASS"
    Public Const NOSUCHUSER As String = "NOSUCHUSER"
    Public Const PASSTOOSHORT As String = "PASSTOOSHORT"
    Public Const NOSUCHOG As String = "NOSUCHOG"

    Public Const PERIODNOTOPEN As String = "PERIODNOTOPEN"
    Public Const PERIODTOOBIG As String = "PERIODTOOBIG"
    Public Const POSTINGDATE As String = "POSTINGDATE"

    Public Const RATEOVERTOLERANCE As String = "RATEOVERTOLERANCE"

    Public Const SUSPENDED As String = "SUSPENDED"

    Public Const CONFIRM_DELETE As String = "CONFIRM_DELETE"
    Public Const AMENDING As String = "Amending"
    Public Const CMD_NOT_AVAILABLE As String = "CMDISNOTAVAILABLE"
End Class
