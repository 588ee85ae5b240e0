Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Posting of journal lines to the ledger (velvatix_LA_LEDGER). A journal is checked first (it has
''' lines, they are valid, it targets the current ledger, the ledger's rough mode allows the kind of
''' posting, its periods and dates are open, it balances, its unique references are new); then its
''' lines go to the posting work table of the user (velvatix_LA_POSTING) and from there, in one
''' transaction, to the ledger under the next journal number. Held journals are kept the same way
''' in the hold ledger H, with the ledger they are meant for in HOLD_FOR.
''' </summary>
Public Module LedgerPosting

    ''' <summary>The class name journal locks are kept under in velvatix_LOCKS.</summary>
    Friend ReadOnly JournalLockClass As String = GetType(J).ToString

    ''' <summary>The lock id of a journal: entity, ledger and journal number.</summary>
    Friend Function JournalLockId(ByVal dtb As String, ByVal ledger As String, ByVal jrnalNo As Integer) As String
        Return String.Format("{0}:{1}:{2}", dtb, ledger, jrnalNo)
    End Function

#Region " Posting work table "

    ''' <summary>
    ''' The lines the current user has in the posting work table: those of a posting under way, or
    ''' left there by one that failed.
    ''' </summary>
    Public Function GetTemporaryTable() As DataTable
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_POSTING WHERE DTB=@DTB AND USER_ID=@USER_ID ORDER BY JRNAL_LINE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@USER_ID", Context.velvatixContext.CurrentUserCode)
                Dim table As New DataTable("velvatix_LA_POSTING")
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
                Return table
            End Using
        End Using
    End Function

    ''' <summary>Empties the current user's part of the posting work table; gives the lines removed.</summary>
    Public Function ClearAllocationTemporaryTable() As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>DELETE FROM velvatix_LA_POSTING WHERE DTB=@DTB AND USER_ID=@USER_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@USER_ID", Context.velvatixContext.CurrentUserCode)
                Return cm.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>The users holding journal locks, each once.</summary>
    Friend Function UsersLockingJournals() As List(Of SimpleInfo)
        Dim users As New List(Of SimpleInfo)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>SELECT DISTINCT USER_ID FROM velvatix_LOCKS WHERE CLASS_NAME=@CLASS_NAME ORDER BY USER_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@CLASS_NAME", JournalLockClass)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Dim user As String = dr.GetString("USER_ID").Trim
                        users.Add(New SimpleInfo With {._Code = user, ._Description = user})
                    End While
                End Using
            End Using
        End Using
        Return users
    End Function

#End Region

#Region " Rules "

    ''' <summary>
    ''' Stops a journal that may not be posted to the ledger as it stands; see the module's summary.
    ''' checkPermission asks for the user's permission velvatix.BO.LA.J.Post (or .PostRough).
    ''' replacing is the number of the journal a recalled one takes the place of (0: none).
    ''' </summary>
    Friend Sub CheckPostable(ByVal lines As IList(Of JLine), ByVal ledger As String, ByVal rough As Boolean,
                             ByVal checkPermission As Boolean, Optional ByVal replacing As Integer = 0)
        If lines.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal has no line"))
        If ledger <> Context.velvatixContext.CurrentLDG Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal is targeted for Ledger {0}. You can not post it to current ledger {1}"), ledger, Context.velvatixContext.CurrentLDG)
        End If
        Dim verb As String = If(rough, "PostRough", "Post")
        If checkPermission AndAlso Not UsrMan.Permission.isPermited(JournalLockClass & "." & verb) Then
            ExceptionThower.NoAccess(JournalLockClass & "." & verb)
        End If
        Dim definition As LDInfo = LDInfo.GetLDInfo()
        Select Case definition.RoughMode.Trim
            Case "1"
                If Not rough Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Ledger {0} takes rough postings only"), ledger)
            Case "2"
            Case Else
                If rough Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Ledger {0} takes no rough postings"), ledger)
        End Select
        For Each line As JLine In lines
            If Not line.IsValid Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("JELineInvalid") & " {0}: {1}", line.JrnalLine, line.BrokenRulesMsg)
            End If
            CheckOpen(line, definition)
        Next
        Dim unbalanced As String = UnbalancedGroup(lines, definition)
        If unbalanced.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal does not balance: {0}"), unbalanced)
        End If
        For Each line As JLine In lines
            If line.JrnalTypeInfo.UniqueReference AndAlso ReferenceUsed(ledger, line.JrnalType, line.Treference, replacing) Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Reference {0} is used by a journal of type {1} already"), line.Treference, line.JrnalType)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A line posts into a period of the year of the ledger (no later than its number of periods),
    ''' inside the ledger's open periods and open dates where they are given.
    ''' </summary>
    Private Sub CheckOpen(ByVal line As JLine, ByVal definition As LDInfo)
        Dim period As New SmartPeriod(line.Period)
        Dim day As New Helper.SmartDate(line.TransDate)
        Dim fromPeriod As New SmartPeriod(definition.FromPeriod)
        Dim toPeriod As New SmartPeriod(definition.ToPeriod)
        Dim fromDate As New Helper.SmartDate(definition.FromDate)
        Dim toDate As New Helper.SmartDate(definition.ToDate)
        If period.Period > LDInfo.MaxNumOfPeriod OrElse
           (Not fromPeriod.IsEmpty AndAlso period < fromPeriod) OrElse (Not toPeriod.IsEmpty AndAlso period > toPeriod) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Period {0} of line {1} is not open for posting"), period.Text, line.JrnalLine)
        End If
        If (Not fromDate.IsEmpty AndAlso day < fromDate) OrElse (Not toDate.IsEmpty AndAlso day > toDate) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Date {0} of line {1} is not open for posting"), day.Text, line.JrnalLine)
        End If
    End Sub

    ''' <summary>
    ''' Where the lines do not balance, a description of the first group that does not (empty when
    ''' they balance). The signed base amounts sum to zero in the whole journal, or in each
    ''' transaction reference, period or transaction date as the ledger balances by (T, P, D); and
    ''' in each value of the analysis the ledger names (BalanceByTCode). When the ledger balances
    ''' other amounts too (OtherAmountBalancing Y), the signed other amounts of each currency do.
    ''' </summary>
    Friend Function UnbalancedGroup(ByVal lines As IEnumerable(Of JLine), ByVal definition As LDInfo) As String
        Dim groupOf As Func(Of JLine, String)
        Select Case definition.BalanceBy.Trim.ToUpper
            Case "T" : groupOf = Function(l) l.Treference
            Case "P" : groupOf = Function(l) l.Period
            Case "D" : groupOf = Function(l) l.TransDate
            Case Else : groupOf = Function(l) String.Empty
        End Select
        Dim tCode As String = definition.BalanceByTCode.Trim.ToUpper
        For Each g In lines.GroupBy(Function(l) groupOf(l) & If(tCode.Length > 0, "/" & CStr(CallByName(l, "Anal" & tCode, CallType.Get)), String.Empty))
            Dim total As Decimal = g.Sum(Function(l) l.SAmount)
            If total <> 0 Then Return String.Format("{0} {1}", g.Key, total).Trim
        Next
        If definition.OtherAmountBalancing.Trim.ToUpper = "Y" Then
            For Each g In lines.Where(Function(l) l.ConvCode.Length > 0).GroupBy(Function(l) l.ConvCode)
                Dim total As Decimal = g.Sum(Function(l) l.SOtherAmt)
                If total <> 0 Then Return String.Format("{0} {1}", g.Key, total)
            Next
        End If
        Return String.Empty
    End Function

    Private Function ReferenceUsed(ByVal ledger As String, ByVal jrnalType As String, ByVal treference As String, ByVal replacing As Integer) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_TYPE=@JRNAL_TYPE AND TREFERENCE=@TREFERENCE AND JRNAL_NO &lt;&gt; @JRNAL_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", ledger)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", jrnalType)
                cm.Parameters.AddWithValue("@TREFERENCE", treference)
                cm.Parameters.AddWithValue("@JRNAL_NO", replacing)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Writing "

    ''' <summary>
    ''' Checks the lines (CheckPostable), writes them to the ledger (WriteJournal), keeps the
    ''' extended descriptions of the lines under the journal's number and, when audit is set,
    ''' writes the posting to the audit log. Gives the journal number.
    ''' </summary>
    Friend Function PostLines(ByVal lines As IList(Of JLine), ByVal ledger As String, ByVal rough As Boolean, ByVal audit As Boolean,
                              ByVal checkPermission As Boolean, ByVal replacing As Integer) As Integer
        CheckPostable(lines, ledger, rough, checkPermission, replacing)
        Dim number As Integer = WriteJournal(lines, ledger, replacing, rough, String.Empty)
        For i As Integer = 0 To lines.Count - 1
            Dim texts As ESR = lines(i).EsrForPosting
            If texts IsNot Nothing Then
                If ESR.KeyDuplicated(lines(i).AccntCode, lines(i).Treference, number, i + 1, ledger) Then ESR.DeleteESR(lines(i).AccntCode, lines(i).Treference, number, i + 1, ledger)
                Dim kept As ESR = ESR.NewESR(lines(i).AccntCode, lines(i).Treference, number, i + 1, ledger)
                For n As Integer = 1 To 6
                    CallByName(kept, "ExtDescriptn" & n, CallType.Let, CallByName(texts, "ExtDescriptn" & n, CallType.Get))
                Next
                kept.AssignSDDInfo(SDDInfoList.GetSDDInfo(lines(i).GetMyESRTemplateCode))
                kept.Save()
            End If
        Next
        If audit Then ALOG.Log("Journal", number.ToString, lines(0).Treference, If(rough, "PostRough", "Post"))
        Return number
    End Function

    ''' <summary>
    ''' Writes checked lines to a ledger through the posting work table, in one transaction, and
    ''' gives the journal number: the next one of the ledger, or journalNo when it is not 0 (the
    ''' lines of that journal are replaced). The lines are numbered 1, 2, ... in their order.
    ''' </summary>
    Friend Function WriteJournal(ByVal lines As IList(Of JLine), ByVal ledger As String, ByVal journalNo As Integer,
                                 ByVal rough As Boolean, ByVal holdFor As String) As Integer
        Dim dtb As String = Context.velvatixContext.CurrentBECode
        Dim user As String = Context.velvatixContext.CurrentUserCode
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using tr As SqlTransaction = cn.Connection.BeginTransaction
                Dim run = Function(sql As String, fill As Action(Of SqlCommand)) As Object
                              Using cm As SqlCommand = cn.Connection.CreateCommand
                                  cm.Transaction = tr
                                  cm.CommandText = sql
                                  cm.Parameters.AddWithValue("@DTB", dtb)
                                  cm.Parameters.AddWithValue("@USER_ID", user)
                                  cm.Parameters.AddWithValue("@LDG", ledger)
                                  If fill IsNot Nothing Then fill(cm)
                                  Return cm.ExecuteScalar()
                              End Using
                          End Function
                run(<Script>DELETE FROM velvatix_LA_POSTING WHERE DTB=@DTB AND USER_ID=@USER_ID</Script>.Value.Trim, Nothing)
                For i As Integer = 0 To lines.Count - 1
                    Dim line As JLine = lines(i)
                    Dim lineNo As Integer = i + 1
                    run("INSERT INTO velvatix_LA_POSTING (DTB, USER_ID, LDG, JRNAL_NO, JRNAL_LINE, " & LedgerLine(Of JLine).LineColumns &
                        ") VALUES (@DTB, @USER_ID, @LDG, 0, @JRNAL_LINE, " & LedgerLine(Of JLine).LineValues & ")",
                        Sub(cm)
                            cm.Parameters.AddWithValue("@JRNAL_LINE", lineNo)
                            line.AddLineParameters(cm)
                        End Sub)
                Next
                If journalNo = 0 Then
                    journalNo = CInt(run(<Script>SELECT COALESCE(MAX(JRNAL_NO), 0) + 1 FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG</Script>.Value.Trim, Nothing))
                Else
                    run(<Script>DELETE FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_NO=@JRNAL_NO</Script>.Value.Trim,
                        Sub(cm) cm.Parameters.AddWithValue("@JRNAL_NO", journalNo))
                End If
                Dim number As Integer = journalNo
                run("INSERT INTO velvatix_LA_LEDGER (DTB, LDG, JRNAL_NO, JRNAL_LINE, " & LedgerLine(Of JLine).LineColumns & ", HOLD_FOR, ROUGH, ENTRY_BY, ENTRY_DATE) " &
                    "SELECT DTB, LDG, @JRNAL_NO, JRNAL_LINE, " & LedgerLine(Of JLine).LineColumns & ", @HOLD_FOR, @ROUGH, USER_ID, @ENTRY_DATE " &
                    "FROM velvatix_LA_POSTING WHERE DTB=@DTB AND USER_ID=@USER_ID",
                    Sub(cm)
                        cm.Parameters.AddWithValue("@JRNAL_NO", number)
                        cm.Parameters.AddWithValue("@HOLD_FOR", holdFor)
                        cm.Parameters.AddWithValue("@ROUGH", If(rough, "Y", String.Empty))
                        cm.Parameters.AddWithValue("@ENTRY_DATE", Today.ToSunDate)
                    End Sub)
                run(<Script>DELETE FROM velvatix_LA_POSTING WHERE DTB=@DTB AND USER_ID=@USER_ID</Script>.Value.Trim, Nothing)
                tr.Commit()
            End Using
        End Using
        JInfoTable.InvalidateCache()
        JInfoList.InvalidateCache()
        Return journalNo
    End Function

    ''' <summary>
    ''' The lines of a journal of the current entity, read from the ledger in line order; empty when
    ''' there is no such journal.
    ''' </summary>
    Friend Function ReadJournal(Of T As LedgerLine(Of T))(ByVal ledger As String, ByVal jrnalNo As Integer, ByVal make As Func(Of T)) As List(Of T)
        Dim lines As New List(Of T)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_NO=@JRNAL_NO ORDER BY JRNAL_LINE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", ledger)
                cm.Parameters.AddWithValue("@JRNAL_NO", jrnalNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Dim line As T = make()
                        line.ReadLine(dr)
                        lines.Add(line)
                    End While
                End Using
            End Using
        End Using
        Return lines
    End Function

    ''' <summary>The ledger a held journal is meant for; empty when there is no such held journal.</summary>
    Friend Function HeldFor(ByVal holdNo As Integer) As String
        Return SQLScalar(<Script>SELECT MAX(HOLD_FOR) FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG='H' AND JRNAL_NO=@JRNAL_NO</Script>.Value.Trim, holdNo)
    End Function

    Friend Sub DeleteJournal(ByVal ledger As String, ByVal jrnalNo As Integer)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>DELETE FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_NO=@JRNAL_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", ledger)
                cm.Parameters.AddWithValue("@JRNAL_NO", jrnalNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        JInfoTable.InvalidateCache()
        JInfoList.InvalidateCache()
    End Sub

    Private Function SQLScalar(ByVal sql As String, ByVal jrnalNo As Integer) As String
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@JRNAL_NO", jrnalNo)
                Return StrUtilities.DNz(cm.ExecuteScalar(), String.Empty).Trim
            End Using
        End Using
    End Function

#End Region

End Module
End Namespace
