Namespace TM

''' <summary>
''' The journal lines a transfer makes from its source rows (TMLInfo.FillSJIWithRatio), before they
''' become a ledger journal (LA.JI.Import takes its columns, named as a journal line's fields): one
''' row a line, with the journal fields of the transfer line, the source row's key and amount
''' (SourceKey, SourceAmount) and the share of a ratio (RatioValue). A field a line leaves empty
''' stays null, so the journal line keeps its own default (the current period, today).
''' </summary>
<Serializable()> _
Public Class SJI
    Inherits DataTable

    ''' <summary>The text fields of a line, in the order of a transfer line's fields.</summary>
    Friend Shared ReadOnly TextColumns As String() = {"TmdCode", "TmlCode", "SourceKey", "JrnalType", "JrnalSrce", "Treference", "Descriptn",
        "Period", "TransDate", "DueDate", "AccntCode", "D_C", "ConvCode", "AnalT0", "AnalT1", "AnalT2", "AnalT3", "AnalT4", "AnalT5",
        "AnalT6", "AnalT7", "AnalT8", "AnalT9", "AssetInd", "AssetCode", "AssetSub", "ExtDate0", "ExtDate1", "ExtDate2", "ExtDate3",
        "ExtDate4", "ExtDesc0", "ExtDesc1", "ExtDesc2", "ExtDesc3", "ExtDesc4"}

    ''' <summary>The amounts of a line.</summary>
    Friend Shared ReadOnly AmountColumns As String() = {"Amount", "OtherAmt", "MemoAmt", "ReportAmt", "Cv4Amt", "Cv5Amt", "SourceAmount", "RatioValue"}

    Public Sub New()
        MyBase.New("SJI")
        For Each name As String In TextColumns
            Columns.Add(name, GetType(String))
        Next
        For Each name As String In AmountColumns
            Columns.Add(name, GetType(Decimal)).DefaultValue = 0D
        Next
    End Sub

End Class

End Namespace
