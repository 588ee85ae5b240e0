Imports System.ComponentModel
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A journal: its header (journal type, the analysis and extended fields its new lines start
''' with) and its lines (Lines). It is entered new (NewJ), held in the hold ledger H and taken up
''' again (Hold, GetHoldJ), posted to its ledger in full, rough or without audit entry (Post,
''' PostRough, zPost), recalled from the ledger to be posted again in the place of the original
''' (Recall), or reversed by a new journal (PostReversalJ). Debit, Credit and UnBalance (oDebit ...
''' for other amounts) follow the lines once RecalculateBalance has run.
''' </summary>
<Serializable()> _
Public Class J
    Inherits Csla.BusinessBase(Of J)

#Region " Business Properties "

    Private mDTB As String = String.Empty
    Private mLDG As String = String.Empty
    Private _jrnalNo As Integer
    Private _isHeld As Boolean
    Private _recalledFrom As Integer
    Private _jrnalType As String = String.Empty
    Private _analT0 As String = String.Empty
    Private _analT1 As String = String.Empty
    Private _analT2 As String = String.Empty
    Private _analT3 As String = String.Empty
    Private _analT4 As String = String.Empty
    Private _analT5 As String = String.Empty
    Private _analT6 As String = String.Empty
    Private _analT7 As String = String.Empty
    Private _analT8 As String = String.Empty
    Private _analT9 As String = String.Empty
    Private _docNumPref1 As String = String.Empty
    Private _docNumber1 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDate1 As Helper.SmartDate
    Private _docNumPref2 As String = String.Empty
    Private _docNumber2 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDate2 As Helper.SmartDate
    Private _docNumPref3 As String = String.Empty
    Private _docNumber3 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDate3 As Helper.SmartDate
    Private _docNumPref4 As String = String.Empty
    Private _docNumber4 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDate4 As Helper.SmartDate
    Private _debit As Decimal
    Private _credit As Decimal
    Private _oDebit As Decimal
    Private _oCredit As Decimal
    Private _lines As JLines

    ''' <summary>Set when the user has confirmed that the journal is reversed in the next period.</summary>
    Public _ReverseInNextPeriodConfirmed As Boolean

    ''' <summary>The business entity of the journal.</summary>
    Public ReadOnly Property _DTB() As String
        Get
            Return mDTB
        End Get
    End Property

    ''' <summary>The ledger the journal posts to.</summary>
    Public ReadOnly Property _LDG() As String
        Get
            Return mLDG
        End Get
    End Property

    ''' <summary>The hold number of a held journal, the journal number of a posted one, else 0.</summary>
    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    ''' <summary>Where the journal comes from: RECNo once it is recalled from the ledger.</summary>
    Public ReadOnly Property MyOrigin() As UsrMan.JOrigin
        Get
            If _recalledFrom <> 0 Then Return UsrMan.JOrigin.RECNo
            Return UsrMan.JOrigin.None
        End Get
    End Property

    Public Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            value = value.Trim.ToUpper
            If Not _jrnalType.Equals(value) Then
                _jrnalType = value
                PropertyHasChanged("JrnalType")
            End If
        End Set
    End Property

    Private Sub SetText(ByRef field As String, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Equals(value) Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            SetText(_analT0, value, "AnalT0")
        End Set
    End Property

    Public Property AnalT1() As String
        Get
            Return _analT1
        End Get
        Set(ByVal value As String)
            SetText(_analT1, value, "AnalT1")
        End Set
    End Property

    Public Property AnalT2() As String
        Get
            Return _analT2
        End Get
        Set(ByVal value As String)
            SetText(_analT2, value, "AnalT2")
        End Set
    End Property

    Public Property AnalT3() As String
        Get
            Return _analT3
        End Get
        Set(ByVal value As String)
            SetText(_analT3, value, "AnalT3")
        End Set
    End Property

    Public Property AnalT4() As String
        Get
            Return _analT4
        End Get
        Set(ByVal value As String)
            SetText(_analT4, value, "AnalT4")
        End Set
    End Property

    Public Property AnalT5() As String
        Get
            Return _analT5
        End Get
        Set(ByVal value As String)
            SetText(_analT5, value, "AnalT5")
        End Set
    End Property

    Public Property AnalT6() As String
        Get
            Return _analT6
        End Get
        Set(ByVal value As String)
            SetText(_analT6, value, "AnalT6")
        End Set
    End Property

    Public Property AnalT7() As String
        Get
            Return _analT7
        End Get
        Set(ByVal value As String)
            SetText(_analT7, value, "AnalT7")
        End Set
    End Property

    Public Property AnalT8() As String
        Get
            Return _analT8
        End Get
        Set(ByVal value As String)
            SetText(_analT8, value, "AnalT8")
        End Set
    End Property

    Public Property AnalT9() As String
        Get
            Return _analT9
        End Get
        Set(ByVal value As String)
            SetText(_analT9, value, "AnalT9")
        End Set
    End Property

    Public Property DocNumPref1() As String
        Get
            Return _docNumPref1
        End Get
        Set(ByVal value As String)
            SetText(_docNumPref1, value, "DocNumPref1")
        End Set
    End Property

    Public Property DocNumPref2() As String
        Get
            Return _docNumPref2
        End Get
        Set(ByVal value As String)
            SetText(_docNumPref2, value, "DocNumPref2")
        End Set
    End Property

    Public Property DocNumPref3() As String
        Get
            Return _docNumPref3
        End Get
        Set(ByVal value As String)
            SetText(_docNumPref3, value, "DocNumPref3")
        End Set
    End Property

    Public Property DocNumPref4() As String
        Get
            Return _docNumPref4
        End Get
        Set(ByVal value As String)
            SetText(_docNumPref4, value, "DocNumPref4")
        End Set
    End Property

    Public Property DocNumber1() As String
        Get
            Return _docNumber1
        End Get
        Set(ByVal value As String)
            SetText(_docNumber1, value, "DocNumber1")
        End Set
    End Property

    Public Property DocNumber2() As String
        Get
            Return _docNumber2
        End Get
        Set(ByVal value As String)
            SetText(_docNumber2, value, "DocNumber2")
        End Set
    End Property

    Public Property DocNumber3() As String
        Get
            Return _docNumber3
        End Get
        Set(ByVal value As String)
            SetText(_docNumber3, value, "DocNumber3")
        End Set
    End Property

    Public Property DocNumber4() As String
        Get
            Return _docNumber4
        End Get
        Set(ByVal value As String)
            SetText(_docNumber4, value, "DocNumber4")
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            SetText(_extDesc1, value, "ExtDesc1")
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            SetText(_extDesc2, value, "ExtDesc2")
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            SetText(_extDesc3, value, "ExtDesc3")
        End Set
    End Property

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            SetText(_extDesc4, value, "ExtDesc4")
        End Set
    End Property

    Private Sub SetDate(ByRef field As Helper.SmartDate, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Text.Equals(value) Then
            field.Text = value
            PropertyHasChanged(propertyName)
        End If
    End Sub

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            SetDate(_extDate1, value, "ExtDate1")
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            SetDate(_extDate2, value, "ExtDate2")
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            SetDate(_extDate3, value, "ExtDate3")
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            SetDate(_extDate4, value, "ExtDate4")
        End Set
    End Property

    Public ReadOnly Property Lines() As JLines
        Get
            Return _lines
        End Get
    End Property

    ''' <summary>The transaction reference of the journal: that of its first line.</summary>
    Public ReadOnly Property Treference() As String
        Get
            If _lines.Count = 0 Then Return String.Empty
            Return _lines(0).Treference
        End Get
    End Property

    Public ReadOnly Property Debit() As Decimal
        Get
            Return _debit
        End Get
    End Property

    Public ReadOnly Property Credit() As Decimal
        Get
            Return _credit
        End Get
    End Property

    Public ReadOnly Property UnBalance() As Decimal
        Get
            Return _debit - _credit
        End Get
    End Property

    Public ReadOnly Property oDebit() As Decimal
        Get
            Return _oDebit
        End Get
    End Property

    Public ReadOnly Property oCredit() As Decimal
        Get
            Return _oCredit
        End Get
    End Property

    Public ReadOnly Property oUnBalance() As Decimal
        Get
            Return _oDebit - _oCredit
        End Get
    End Property

    ''' <summary>The header and every line are valid.</summary>
    Public Overrides ReadOnly Property IsValid() As Boolean
        Get
            Return MyBase.IsValid AndAlso _lines.IsValid
        End Get
    End Property

    Public Overrides ReadOnly Property IsDirty() As Boolean
        Get
            Return MyBase.IsDirty OrElse _lines.IsDirty
        End Get
    End Property

    ''' <summary>The broken rules of the header and of each line, a rule a line.</summary>
    Public ReadOnly Property BrokenRulesMsg() As String
        Get
            Dim messages As New List(Of String)
            If MyBase.BrokenRulesCollection.Count > 0 Then messages.Add(MyBase.BrokenRulesCollection.ToString)
            For Each line As JLine In _lines
                If Not line.IsValid Then messages.Add(String.Format("{0}: {1}", line.JrnalLine, line.BrokenRulesMsg))
            Next
            Return String.Join(Environment.NewLine, messages)
        End Get
    End Property

    Public Function JrnalTypeInfo() As JDInfo
        Return JDInfoList.GetJDInfo(_jrnalType)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _jrnalNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JrnalType")
        ValidationRules.AddRule(AddressOf JDInfoList.ContainsCode, "JrnalType")
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalT" & i, "T" & i))
        Next
    End Sub

#End Region

#Region " Balance "

    ''' <summary>Adds up the debits and credits of the lines, in base and in other amounts.</summary>
    Public Sub RecalculateBalance()
        _debit = _lines.Sum(Function(l) l.Debit)
        _credit = _lines.Sum(Function(l) l.Credit)
        _oDebit = _lines.Where(Function(l) l.D_C = "D").Sum(Function(l) l.OtherAmt)
        _oCredit = _lines.Where(Function(l) l.D_C = "C").Sum(Function(l) l.OtherAmt)
        OnPropertyChanged("UnBalance")
    End Sub

    ''' <summary>The lines balance as the ledger's definition asks (see LedgerPosting).</summary>
    Public ReadOnly Property IsBalanceByAmount() As Boolean
        Get
            Return LedgerPosting.UnbalancedGroup(_lines, LDInfo.GetLDInfo).Length = 0
        End Get
    End Property

    ''' <summary>Stops a journal without lines.</summary>
    Public Sub CheckLineExists()
        If _lines.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal has no line"))
    End Sub

    ''' <summary>A journal can be reversed while none of its lines is allocated.</summary>
    Public ReadOnly Property CheckReversable() As Boolean
        Get
            Return Not _lines.Any(Function(l) l.Allocation.MatchesRegExp("[APCR]", True))
        End Get
    End Property

#End Region

#Region " Journal entry "

    ''' <summary>Gives a new line the journal's type, period, date, side and header values.</summary>
    Friend Sub FillNewLine(ByVal line As JLine)
        line.JrnalType = _jrnalType
        line.Period = LDInfo.CurrentPeriod.Text
        line.TransDate = New Helper.SmartDate(Today).Text
        line.D_C = "D"
        For Each name As String In From i In Enumerable.Range(0, 10) Select "AnalT" & i
            CallByName(line, name, CallType.Let, CallByName(Me, name, CallType.Get))
        Next
        For Each name As String In From i In Enumerable.Range(1, 4) From part In {"DocNumPref", "DocNumber", "ExtDesc", "ExtDate"} Select part & i
            CallByName(line, name, CallType.Let, CallByName(Me, name, CallType.Get))
        Next
        If _lines.Count > 0 Then line.Treference = _lines(_lines.Count - 1).Treference
    End Sub

    ''' <summary>
    ''' A transaction reference for a line: a new one from the sequence of the journal type when
    ''' newOne is set (or when the journal has no line yet), else that of the journal's last line.
    ''' </summary>
    Public Function TakeTreference(ByVal newOne As Boolean) As String
        Dim existing = _lines.Where(Function(l) l.Treference.Length > 0 AndAlso l.Treference <> "+").LastOrDefault
        If Not newOne AndAlso existing IsNot Nothing Then Return existing.Treference
        Dim sequence As String = JrnalTypeInfo.SequenceCode
        If String.IsNullOrEmpty(sequence) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal type {0} has no sequence numbering"), _jrnalType)
        End If
        Return SN.TakeReference(sequence, mLDG)
    End Function

    ''' <summary>Writes the lines to an XML file, a line an element; gives the number of lines.</summary>
    Public Function Export(ByVal fileName As String) As Integer
        Dim table As New DataTable(GetType(JLine).ToString)
        Dim adapter As New Data.ObjectAdapter
        adapter.Fill(table, _lines.ToList)
        For Each name In {"IsNew", "IsValid", "IsSavable", "IsDeleted", "IsDirty", "BrokenRulesCollection", "BrokenRulesMsg"}
            If table.Columns.Contains(name) Then table.Columns.Remove(name)
        Next
        For Each column As DataColumn In table.Columns
            column.ColumnMapping = MappingType.Attribute
        Next
        table.WriteXml(fileName)
        Return table.Rows.Count
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        mDTB = Context.velvatixContext.CurrentBECode
        mLDG = Context.velvatixContext.CurrentLDG
        _lines = New JLines(Me)
    End Sub

    Protected Overrides Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        _lines.Attach(Me)
    End Sub

    ''' <summary>A new journal of the current ledger, without lines.</summary>
    Public Shared Function NewJ() As J
        Dim journal As New J
        journal.ValidationRules.CheckRules()
        Return journal
    End Function

    ''' <summary>
    ''' A posted journal of a ledger of the current entity, to be read (a journal with no lines
    ''' when there is none of that number).
    ''' </summary>
    Public Shared Function GetJ(ByVal jrnalNo As Integer, ByVal ledger As Char) As J
        Dim journal As J = FromLedger(CStr(ledger), jrnalNo)
        journal.MarkOld()
        Return journal
    End Function

    ''' <summary>A held journal, to be entered on, held again or posted to the ledger it was held for.</summary>
    Public Shared Function GetHoldJ(ByVal holdNo As Integer) As J
        Dim target As String = LedgerPosting.HeldFor(holdNo)
        If String.IsNullOrEmpty(target) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("Hold Journal"), holdNo)
        End If
        Dim journal As J = FromLedger(CStr(Database.HOLD), holdNo)
        journal.mLDG = target
        journal._isHeld = True
        journal.MarkOld()
        Return journal
    End Function

    ''' <summary>
    ''' A posted journal of the current ledger taken back for entry: posting it puts its lines in the
    ''' place of the original's, under the same number.
    ''' </summary>
    Public Shared Function Recall(ByVal jrnalNo As Integer) As J
        Dim journal As J = FromLedger(Context.velvatixContext.CurrentLDG, jrnalNo)
        If journal._lines.Count = 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("JrnalNo"), jrnalNo)
        End If
        If Not journal.CheckReversable Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CANNOTREVERSEALLOCATED"), jrnalNo)
        End If
        journal._recalledFrom = jrnalNo
        journal._jrnalNo = 0
        Return journal
    End Function

    Private Shared Function FromLedger(ByVal ledger As String, ByVal jrnalNo As Integer) As J
        Dim journal As New J
        journal._jrnalNo = jrnalNo
        For Each line As JLine In LedgerPosting.ReadJournal(Of JLine)(ledger, jrnalNo, AddressOf JLine.NewJLine)
            line._lines = journal._lines
            journal._lines.Add(line)
        Next
        If journal._lines.Count > 0 Then journal._jrnalType = journal._lines(0).JrnalType
        journal.ValidationRules.CheckRules()
        journal.RecalculateBalance()
        Return journal
    End Function

    Public Shared Sub DeleteHoldJournal(ByVal holdNo As Integer)
        LedgerPosting.DeleteJournal(CStr(Database.HOLD), holdNo)
    End Sub

    ''' <summary>
    ''' Posts a journal that reverses a posted one of the current ledger: its lines on the other side,
    ''' in the given period (period 0: each in the period of the line it reverses). Gives the number
    ''' of the new journal. A journal with allocated lines can not be reversed.
    ''' </summary>
    Public Shared Function PostReversalJ(ByVal jrnalNo As Integer, ByVal period As SmartPeriod) As Integer
        Dim original As J = GetJ(jrnalNo, CChar(Context.velvatixContext.CurrentLDG))
        If original._lines.Count = 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("JrnalNo"), jrnalNo)
        End If
        If Not original.CheckReversable Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CANNOTREVERSEALLOCATED"), jrnalNo)
        End If
        Return original.ReversedLines(period).PostJournal(False, True, False)
    End Function

    ''' <summary>A new journal of the lines of this one on the other side, in a period (0: their own).</summary>
    Private Function ReversedLines(ByVal period As SmartPeriod) As J
        Dim reversal As J = NewJ()
        reversal._jrnalType = _jrnalType
        reversal.ValidationRules.CheckRules()
        For Each line As JLine In _lines
            Dim reversed As JLine = line.Clone
            reversed._lines = reversal._lines
            reversed.D_C = If(line.D_C = "D", "C", "D")
            reversed.Allocation = String.Empty
            If period IsNot Nothing AndAlso period.Period <> 0 Then reversed.Period = period.Text
            reversal._lines.Add(reversed)
        Next
        Return reversal
    End Function

#End Region

#Region " Holding and posting "

    ''' <summary>
    ''' Keeps the journal in the hold ledger for the ledger it is meant for and gives its hold number;
    ''' a held journal keeps its number. A journal needs lines, and valid ones, to be held.
    ''' </summary>
    Public Function Hold() As Integer
        ApplyEdit()
        CheckLineExists()
        If Not IsValid Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("JELineInvalid") & Environment.NewLine & BrokenRulesMsg)
        _jrnalNo = LedgerPosting.WriteJournal(_lines, CStr(Database.HOLD), If(_isHeld, _jrnalNo, 0), False, mLDG)
        _isHeld = True
        MarkClean()
        Return _jrnalNo
    End Function

    ''' <summary>Posts the journal in full; checkPermission asks for velvatix.BO.LA.J.Post.</summary>
    Public Function Post(Optional ByVal checkPermission As Boolean = True) As Integer
        Return PostJournal(False, True, checkPermission)
    End Function

    ''' <summary>Posts the journal rough; checkPermission asks for velvatix.BO.LA.J.PostRough.</summary>
    Public Function PostRough(Optional ByVal checkPermission As Boolean = True) As Integer
        Return PostJournal(True, True, checkPermission)
    End Function

    ''' <summary>Posts the journal in full, with no entry in the audit log.</summary>
    Public Function zPost() As Integer
        Return PostJournal(False, False, True)
    End Function

    ''' <summary>
    ''' Posts the lines (see LedgerPosting), keeps their extended descriptions, removes a held
    ''' journal from the hold ledger (a held disposal marks its assets disposed), releases a
    ''' recalled journal and writes the audit entry. A journal type that reverses in the next period
    ''' posts the reversal too: for a new or recalled journal only once the user has confirmed it.
    ''' </summary>
    Private Function PostJournal(ByVal rough As Boolean, ByVal audit As Boolean, ByVal checkPermission As Boolean) As Integer
        ApplyEdit()
        RecalculateBalance()
        If Not MyBase.IsValid Then ExceptionThower.BusinessRuleStop(BrokenRulesMsg)
        Dim confirmationAsked As Boolean = IsNew OrElse _recalledFrom <> 0
        Dim number As Integer = LedgerPosting.PostLines(_lines, mLDG, rough, audit, checkPermission, _recalledFrom)
        If _isHeld Then
            DeleteHoldJournal(_jrnalNo)
            FA.DI.HeldJournalPosted(_lines, mLDG)
        End If
        If _recalledFrom <> 0 Then LOCK.UnLockUser(Context.velvatixContext.CurrentUserCode, LedgerPosting.JournalLockClass)
        _jrnalNo = number
        _isHeld = False
        _recalledFrom = 0
        MarkOld()
        If JrnalTypeInfo.ReverseInNextPeriod AndAlso (_ReverseInNextPeriodConfirmed OrElse Not confirmationAsked) Then
            Dim nextPeriod As SmartPeriod = SmartPeriod.SunPeriod2SmartPeriod(New SmartPeriod(_lines(0).Period).DBValue).PeriodSpan(1)
            ReversedLines(nextPeriod).PostJournal(rough, audit, False)
        End If
        Return number
    End Function

#End Region

End Class
End Namespace
