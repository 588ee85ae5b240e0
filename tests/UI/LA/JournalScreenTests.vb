Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.LA
    ''' <summary>
    ''' Journal entry (JE, JED, JEHOLD) and the held journals (JH): the journal type chosen, lines
    ''' entered one by one, the journal held, taken up from the held list and posted to the ledger
    ''' or cleared from that list; the rules that keep a line open or refuse a post.
    ''' </summary>
    Public Class JournalScreenTests
        Inherits LedgerScreens

        ''' <summary>The journal entry screen on a new journal of type JV, as JEJD starts it.</summary>
        Private Shared Function NewJournal() As UIPart
            Dim header = J.NewJ()
            header.JrnalType = "JV"
            Return Open("JED", New velvatixCmdArgs("JED", header))
        End Function

        Private Shared Sub Line(part As UIPart, account As String, side As String, amount As String)
            Command(part, "Create")
            Type(part, "TreferenceTextBox", "UJ1")
            Type(part, "AccntCodeTextBox", account)
            Type(part, "DebitCreditTextBox", side)
            Type(part, "AmountTextBox", amount)
            Commit(part)
        End Sub

        ''' <summary>The accounts, sides and amounts of the lines of the last journal posted.</summary>
        Private Shared Function LastPosted() As String()
            JInfoTable.InvalidateCache()
            Dim number = JInfoTable.HighestJournal().ToString
            Return LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number}}).Cast(Of LQ).
                Select(Function(l) String.Format("{0} {1} {2:0}", l.AccntCode, l.D_C, l.Amount)).ToArray
        End Function

        <Fact>
        Public Sub A_journal_entered_line_by_line_is_posted_to_the_ledger()
            Dim part = NewJournal()
            Line(part, "1111", "D", "120")
            Line(part, "5111", "C", "120")
            Command(part, "Post")
            Assert.Equal({"1111 D 120", "5111 C 120"}, LastPosted())
        End Sub

        <Fact>
        Public Sub A_held_journal_is_listed_taken_up_and_posted()
            Dim part = NewJournal()
            Line(part, "1111", "D", "80")
            Line(part, "5111", "C", "80")
            Command(part, "Hold")
            JInfoList.InvalidateCache()
            Dim held = JInfoList.GetJInfoList.Cast(Of JInfo).Last
            Assert.Equal(80D, held.Amount)

            Dim list = Open("JH")
            Dim listed = CType(DialogAnswer.Find(Of DataGridView)(list, "GridEX1").DataSource, BindingSource).List.OfType(Of JInfo)
            Assert.Contains(listed, Function(h) h.JrnalNo = held.JrnalNo)

            Dim takenUp = Open("JEHOLD", New velvatixCmdArgs("JEHOLD", held.JrnalNo))
            Command(takenUp, "Post")
            Assert.Equal({"1111 D 80", "5111 C 80"}, LastPosted())
            JInfoList.InvalidateCache()
            Assert.DoesNotContain(JInfoList.GetJInfoList.Cast(Of JInfo), Function(h) h.JrnalNo = held.JrnalNo)
        End Sub

        <Fact>
        Public Sub A_held_journal_is_cleared_from_the_held_list()
            Dim part = NewJournal()
            Line(part, "1111", "D", "40")
            Line(part, "5111", "C", "40")
            Command(part, "Hold")
            JInfoList.InvalidateCache()
            Dim held = JInfoList.GetJInfoList.Cast(Of JInfo).Last

            Dim list = Open("JH")
            Dim grid = DialogAnswer.Find(Of DataGridView)(list, "GridEX1")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, JInfo).JrnalNo = held.JrnalNo)
            grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            ConfirmNext()
            Command(list, "Clear")
            JInfoList.InvalidateCache()
            Assert.DoesNotContain(JInfoList.GetJInfoList.Cast(Of JInfo), Function(h) h.JrnalNo = held.JrnalNo)
        End Sub

        <Fact>
        Public Sub A_held_journal_is_not_left_locked_once_its_clearing_is_answered()
            JInfoList.UnlockTransForUser("TESTER")
            Dim part = NewJournal()
            Line(part, "1111", "D", "30")
            Line(part, "5111", "C", "30")
            Command(part, "Hold")
            JInfoList.InvalidateCache()
            Dim held = JInfoList.GetJInfoList.Cast(Of JInfo).Last

            Dim list = Open("JH")
            Dim grid = DialogAnswer.Find(Of DataGridView)(list, "GridEX1")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, JInfo).JrnalNo = held.JrnalNo)
            grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick())
            Command(list, "Clear")
            Assert.Equal("", held.isLockedBy)

            ConfirmNext()
            Command(list, "Clear")
            Assert.Equal("", held.isLockedBy)
        End Sub

        <Fact>
        Public Sub A_line_on_an_unknown_account_stays_open_and_an_unbalanced_journal_is_not_posted()
            Dim part = NewJournal()
            Line(part, "9999", "D", "50")
            Assert.StartsWith("JELineInvalid", Told(part))
            Type(part, "AccntCodeTextBox", "1111")
            DialogAnswer.Find(Of Button)(part, "btnOK").Focus()
            System.Windows.Forms.Application.DoEvents()
            Assert.StartsWith("JELineInvalid", Told(part))
            Commit(part)
            Assert.Equal("Ready", Told(part))
            Command(part, "Post")
            Assert.Equal("Journal does not balance: 50", Told(part))
        End Sub

        <Fact>
        Public Sub A_journal_starts_on_a_known_journal_type()
            Dim part = Open("JE")
            Dim start = DialogAnswer.Find(Of Button)(part, "btnStartJournal")
            Type(part, "JournalTypeTextBox", "ZZ")
            Assert.False(start.Enabled)
            Type(part, "JournalTypeTextBox", "JV")
            Assert.True(start.Enabled)
            Dim started As String = Nothing
            NextScreen(Sub(entry) started = Shown(entry, "JrnalTypeLabel"))
            start.PerformClick()
            Assert.Equal("Journal voucher", started)
        End Sub
    End Class
End Namespace
