Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A posted line of the ledger, as the ledger and journal inquiries list it (LQList): its analysis,
''' description, allocation and the like may be revised, and it may be split in two. The lines of
''' one journal are its family: they are locked together before a split or a recall.
''' </summary>
<Serializable()> _
Public Class LQ
    Inherits LedgerLine(Of LQ)
    Implements ILockable

    <NonSerialized()> Friend _list As LQList
    Private _isTotalLine As Boolean
    Private _totalDebit As Decimal
    Private _totalCredit As Decimal

    ''' <summary>The line a list adds at its end with its totals.</summary>
    Public ReadOnly Property IsTotalLine() As Boolean
        Get
            Return _isTotalLine
        End Get
    End Property

    Public Overrides ReadOnly Property Debit() As Decimal
        Get
            If _isTotalLine Then Return _totalDebit
            Return MyBase.Debit
        End Get
    End Property

    Public Overrides ReadOnly Property Credit() As Decimal
        Get
            If _isTotalLine Then Return _totalCredit
            Return MyBase.Credit
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _jrnalNo, _jrnalLine)
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Allocation", "^[APCR]?$"))
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "AccntCode")
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalT" & i, "T" & i))
        Next
    End Sub

#Region " Factory Methods "

    Private Sub New()
    End Sub

    Friend Shared Function NewLQ() As LQ
        Return New LQ
    End Function

    ''' <summary>A line read from the ledger, unchanged.</summary>
    Friend Shared Function GetLQ(ByVal dr As SafeDataReader) As LQ
        Dim line As New LQ
        line.ReadLine(dr)
        line.MarkOld()
        Return line
    End Function

    ''' <summary>The line of totals of the given lines: their debits, credits and amounts.</summary>
    Friend Shared Function TotalOf(ByVal lines As IEnumerable(Of LQ)) As LQ
        Dim total As New LQ
        total._isTotalLine = True
        total._totalDebit = lines.Sum(Function(l) l.Debit)
        total._totalCredit = lines.Sum(Function(l) l.Credit)
        total._amount = lines.Sum(Function(l) l.SAmount)
        total._otherAmt = lines.Sum(Function(l) l.SOtherAmt)
        total._reportAmt = lines.Sum(Function(l) l.SReportAmt)
        total._dC = "D"
        total._descriptn = SatResourceProxy.ResStr("Total")
        total.MarkOld()
        Return total
    End Function

#End Region

#Region " Journal "

    Public Function GetJDInfo() As JDInfo
        Return JrnalTypeInfo()
    End Function

    ''' <summary>The extended description of the line; a new one under its key when it has none.</summary>
    Public Function GetMyESR() As ESR
        Return ESR.GetESR(_accntCode, _treference, _jrnalNo, _jrnalLine, _ledger)
    End Function

    ''' <summary>The template of the line's extended description: its account's, else its journal type's.</summary>
    Public Function GetMyESRTemplate() As String
        Return StrUtilities.Nz(AccntInfo.EsrTemplate, JrnalTypeInfo.ExtendedDescTemplate)
    End Function

#End Region

#Region " Locking "

    Private Function FamilyId() As String
        Return LedgerPosting.JournalLockId(_DTB, _ledger, _jrnalNo)
    End Function

    ''' <summary>
    ''' Locks a journal of the current ledger for the current user; False when another user holds
    ''' its lock.
    ''' </summary>
    Public Shared Function LockJournal(ByVal jrnalNo As Integer) As Boolean
        Dim holder As String = String.Empty
        Return LOCK.LockObjectById(LedgerPosting.JournalLockId(Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentLDG, jrnalNo), LedgerPosting.JournalLockClass, holder)
    End Function

    Public Function isLocked() As Boolean Implements ILockable.isLocked
        Return isLockedBy().Length > 0
    End Function

    ''' <summary>The user holding the lock of the line's journal; empty when it is not locked.</summary>
    Public Function isLockedBy() As String Implements ILockable.isLockedBy
        Dim holder As String = String.Empty
        LOCK.IsLockedByID(FamilyId, LedgerPosting.JournalLockClass, holder)
        Return holder
    End Function

    Public Function LockingMessage() As String Implements ILockable.LockingMessage
        If Not isLocked() Then Return String.Empty
        Return String.Format(SatResourceProxy.ResStr("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing"), _jrnalNo, isLockedBy)
    End Function

    ''' <summary>Another user holds the lock of the line's journal.</summary>
    Public Function isLockedsomeWhereInFamily() As Boolean Implements ILockable.isLockedsomeWhereInFamily
        Dim holder As String = isLockedBy()
        Return holder.Length > 0 AndAlso holder <> Context.velvatixContext.CurrentUserCode
    End Function

    Public Function LockMe() As Boolean Implements ILockable.LockMe
        Return LockMyFamily()
    End Function

    ''' <summary>Locks the line's journal for the current user; False when another user holds it.</summary>
    Public Function LockMyFamily() As Boolean Implements ILockable.LockMyFamily
        Dim holder As String = String.Empty
        Return LOCK.LockObjectById(FamilyId, LedgerPosting.JournalLockClass, holder)
    End Function

#End Region

#Region " Split "

    ''' <summary>
    ''' Splits a base amount off the line into a new line of the same journal, which is given back;
    ''' the other amount is shared in the same proportion. The amount lies between zero and the
    ''' line's amount, both left out, so the journal keeps its totals.
    ''' </summary>
    Public Function SplitByBase(ByVal amount As Decimal) As LQ
        If amount <= 0 OrElse amount >= Math.Abs(_amount) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Split amount {0} must lie between 0 and {1}"), amount, Math.Abs(_amount))
        End If
        Return SplitOff(Math.Sign(_amount) * amount, If(_amount = 0, 0D, Math.Round(_otherAmt * amount / Math.Abs(_amount), 5)))
    End Function

    ''' <summary>As SplitByBase, splitting by the other amount and sharing the base amount.</summary>
    Public Function SplitByOtherAmt(ByVal otherAmt As Decimal) As LQ
        If otherAmt <= 0 OrElse otherAmt >= Math.Abs(_otherAmt) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Split amount {0} must lie between 0 and {1}"), otherAmt, Math.Abs(_otherAmt))
        End If
        Return SplitOff(Math.Round(_amount * otherAmt / Math.Abs(_otherAmt), Context.velvatixContext.DecimalPlaces), Math.Sign(_otherAmt) * otherAmt)
    End Function

    Private Function SplitOff(ByVal amount As Decimal, ByVal otherAmt As Decimal) As LQ
        Dim part As LQ = Clone()
        part.MarkNew()
        part._jrnalLine = _list.NextLineNo(Me)
        part._list = _list
        Dim reportPart As Decimal = If(_amount = 0, 0D, Math.Round(_reportAmt * amount / _amount, Context.velvatixContext.DecimalPlaces))
        part.Amount = amount
        part.OtherAmt = otherAmt
        part.ReportAmt = reportPart
        Me.Amount = _amount - amount
        Me.OtherAmt = _otherAmt - otherAmt
        Me.ReportAmt = _reportAmt - reportPart
        _list.Insert(_list.IndexOf(Me) + 1, part)
        Return part
    End Function

#End Region

#Region " Data Access "

    ''' <summary>Writes the line: a new one (a split) is added to the ledger, a changed one updated.</summary>
    Friend Sub Write(ByVal cn As SqlConnection, ByVal tr As SqlTransaction)
        Using cm As SqlCommand = cn.CreateCommand
            cm.Transaction = tr
            If IsNew Then
                cm.CommandText = "INSERT INTO velvatix_LA_LEDGER (DTB, LDG, JRNAL_NO, JRNAL_LINE, " & LineColumns & ", ENTRY_BY, ENTRY_DATE) " &
                                 "VALUES (@DTB, @LDG, @JRNAL_NO, @JRNAL_LINE, " & LineValues & ", @ENTRY_BY, @ENTRY_DATE)"
                cm.Parameters.AddWithValue("@ENTRY_BY", Context.velvatixContext.CurrentUserCode)
                cm.Parameters.AddWithValue("@ENTRY_DATE", Today.ToSunDate)
            Else
                cm.CommandText = "UPDATE velvatix_LA_LEDGER SET " & String.Join(", ", From c In LineColumns.Split(","c) Select c.Trim & "=@" & c.Trim) &
                                 " WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE"
            End If
            cm.Parameters.AddWithValue("@DTB", _DTB)
            cm.Parameters.AddWithValue("@LDG", _ledger)
            cm.Parameters.AddWithValue("@JRNAL_NO", _jrnalNo)
            cm.Parameters.AddWithValue("@JRNAL_LINE", _jrnalLine)
            AddLineParameters(cm)
            cm.ExecuteNonQuery()
        End Using
        MarkOld()
    End Sub

#End Region

End Class
End Namespace
