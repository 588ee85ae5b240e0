Imports velvatix.BO
Imports velvatix.BO.TM
Imports velvatix.UI
Imports velvatix.UI.TM

Namespace UI.TM
    ''' <summary>
    ''' The transfer screens: a ledger transfer defined (TMD, TML), picked in the run
    ''' selection and run (TM, TMRUN: a source row marked as transferred, the others held as a
    ''' journal); a transfer ratio kept (TMR); a user table defined and its entries changed in its grid
    ''' (UTD, UTE), a value that breaks its field refused.
    ''' </summary>
    Public Class TransferScreenTests
        Inherits TaskScreens

        Public Sub New()
            Clear("velvatix_TMD", "velvatix_TML", "velvatix_TMR", "velvatix_TMK", "velvatix_UTD", "velvatix_UTE")
            TMDInfoList.InvalidateCache()
            TMLInfoList.InvalidateCache()
            TMRInfoList.InvalidateCache()
            UTDInfoList.InvalidateCache()
            UTEInfoList.InvalidateCache()
            Dim queries As New RFMSCRepository("QD")
            queries.SaveToRepository("UTMSRC", "SELECT 1 AS ID, '4000' AS ACCOUNT, 100 AS AMOUNT UNION ALL " &
                                     "SELECT 2, '4000', 40 UNION ALL SELECT 3, '4000', 2")
            SQLBuilder.QDInfoList.InvalidateCache()
            velvatix.Tests.LA.Ledger.Define("A", "2024003")
            velvatix.Tests.LA.Ledger.Account("4000", "Sales")
        End Sub

        Private Shared Sub SaveTransfer()
            Dim definition = TMD.NewTMD("USALES")
            definition.Descriptn = "Sales to ledger"
            definition.QdId = "UTMSRC"
            definition.KeyCols = "ID"
            definition.Save()
            Dim line = TML.NewTML("USALES", "L1")
            line.AccntCode = "ACCOUNT"
            line.Dc = "C"
            line.Amount = "AMOUNT"
            line.Save()
            TMDInfoList.InvalidateCache()
            TMLInfoList.InvalidateCache()
        End Sub

        Private Shared Function SourceIds(part As UIPart) As List(Of Integer)
            Return Rows(Of DataRowView)(part).Select(Function(r) CInt(r("ID"))).ToList
        End Function

        <Fact>
        Public Sub A_transfer_is_defined_and_picked_to_run_over_its_source_rows()
            Dim definition = Open("TMD")
            Command(definition, "Create")
            Type(definition, "TmdCodeKryptonTextBox", "USALES")
            Commit(definition)
            Type(definition, "DescriptnKryptonTextBox", "Sales to ledger")
            Type(definition, "QdIdKryptonTextBox", "UTMSRC")
            Type(definition, "KeyColsKryptonTextBox", "ID")
            Commit(definition)
            Assert.Equal("UTMSRC", TMD.GetTMD("USALES").QdId)

            Dim line = Open("TML")
            Command(line, "Create")
            Type(line, "TmdCodeKryptonTextBox", "USALES")
            Type(line, "TmlCodeKryptonTextBox", "L1")
            Commit(line)
            Type(line, "AccntCodeTextBox", "ACCOUNT")
            Type(line, "DcTextBox", "C")
            Type(line, "AmountTextBox", "AMOUNT")
            Commit(line)
            Assert.Equal("AMOUNT", TML.GetTML("USALES", "L1").Amount)

            Dim selection = Open("TM")
            DialogAnswer.Find(Of Gizmox.WebGUI.Forms.ListBox)(selection, "TMDListBox").SelectedIndex = 0
            Dim rows As List(Of Integer) = Nothing
            Dim opened = InNext(Of TMRUNUI)(Sub(run) rows = SourceIds(run))
            Click(selection, "Run")
            Assert.True(opened())
            Assert.Equal({1, 2, 3}, rows)
        End Sub

        <Fact>
        Public Sub A_source_row_is_marked_as_transferred_and_the_others_held_as_a_journal()
            SaveTransfer()
            Dim run = Open("TMRUN", New velvatix.Helper.velvatixCmdArgs("TMRUN", TMDInfoList.GetTMDInfo("USALES")))
            Assert.Equal({1, 2, 3}, SourceIds(run))
            Current(run, 0)
            ConfirmNext()
            Command(run, "MarkAsInterfaced")
            Assert.Equal({2, 3}, SourceIds(run))

            Current(run, 0)
            DialogAnswer.Next(Of ListSelector)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
            Command(run, "Hold")
            Settle()
            Assert.Equal({3}, SourceIds(run))
            Assert.Equal({1, 2}, TMDInfoList.GetTMDInfo("USALES").GetMyInterfaced().Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
        End Sub

        <Fact>
        Public Sub Showing_the_marked_rows_leaves_the_rows_a_journal_is_built_from()
            SaveTransfer()
            Dim run = Open("TMRUN", New velvatix.Helper.velvatixCmdArgs("TMRUN", TMDInfoList.GetTMDInfo("USALES")))
            Current(run, 0)
            ConfirmNext()
            Command(run, "MarkAsInterfaced")
            DialogAnswer.Next(Of ListSelector)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnCancel").PerformClick())
            Command(run, "ShowMarked")

            Current(run, 0)
            Dim lines As Integer = -1
            DialogAnswer.Next(Of ListSelector)(
                Sub(d)
                    lines = CType(d._theList, velvatix.BO.LA.JI).Count
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnCancel").PerformClick()
                End Sub)
            Command(run, "Preview")
            Assert.Equal(1, lines)
        End Sub

        <Fact>
        Public Sub A_held_journal_commits_only_its_own_rows_and_not_a_mark_left_by_an_earlier_run()
            SaveTransfer()
            TMK.MarkKeysAsInterfaced("USALES", {"3"}, "A")
            Dim run = Open("TMRUN", New velvatix.Helper.velvatixCmdArgs("TMRUN", TMDInfoList.GetTMDInfo("USALES")))
            Assert.Equal({1, 2}, SourceIds(run))

            Current(run, 1)
            DialogAnswer.Next(Of ListSelector)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
            Command(run, "Hold")
            Settle()
            Assert.Equal({2}, TMDInfoList.GetTMDInfo("USALES").GetMyInterfaced().Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
            Assert.Equal({1, 3}, SourceIds(run))
        End Sub

        <Fact>
        Public Sub A_run_without_a_row_to_process_is_refused()
            SaveTransfer()
            Dim run = Open("TMRUN", New velvatix.Helper.velvatixCmdArgs("TMRUN", "USALES"))
            DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(run, "GridEX1").CurrentCell = Nothing
            Command(run, "Preview")
            Assert.Contains("Please select movements for processing", Told(run))
        End Sub

        <Fact>
        Public Sub A_transfer_ratio_is_kept()
            Dim ratio = Open("TMR")
            Command(ratio, "Create")
            Type(ratio, "TmrCodeKryptonTextBox", "USPLIT")
            Commit(ratio)
            Type(ratio, "QdIdKryptonTextBox", "UTMSRC")
            Type(ratio, "FactorTextBox", "AMOUNT")
            Commit(ratio)
            Assert.Equal("AMOUNT", TMR.GetTMR("USPLIT").Factor)
        End Sub

        <Fact>
        Public Sub A_user_table_is_defined_and_its_entries_changed_in_the_grid_but_not_against_its_fields()
            Dim table = Open("UTD")
            Command(table, "Create")
            Type(table, "UtdCodeKryptonTextBox", "URATES")
            Commit(table)
            Type(table, "DescriptnKryptonTextBox", "Rates")
            Type(table, "UtdSchemaKryptonTextBox", "<UtdSchema><field fieldId=""Code"" start=""1"" len=""3"" IsPK=""Y"" validationRegex=""^[A-Z]{3}$""/>" &
                 "<field fieldId=""Rate"" fieldType=""N"" start=""1"" len=""8"" IsPK=""""/></UtdSchema>")
            Commit(table)
            Dim entry = UTE.NewUTE("URATES", "EUR")
            entry.Data = "1.1"
            entry.Save()

            Dim entries = Open("UTE", New velvatix.Helper.velvatixCmdArgs("UTE", "URATES"))
            Command(entries, "Amend")
            Dim row = Rows(Of DataRowView)(entries).Single
            row("Rate") = "1.2"
            row.EndEdit()
            Assert.Equal("1.2", UTEInfoList.GetDataTable("URATES").Rows(0)("Rate"))

            row = Rows(Of DataRowView)(entries).Single
            Dim refused As String = Nothing
            Try
                row("Rate") = "123456789"
                row.EndEdit()
            Catch ex As Exception
            End Try
            AnswerShown(Of ConfirmDialog)(
                Sub(d)
                    refused = TextOf(d)
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
            Assert.Contains("longer than", refused)
            Assert.Equal("1.2", UTEInfoList.GetDataTable("URATES").Rows(0)("Rate"))
            Assert.Equal("1.2", Rows(Of DataRowView)(entries).Single()("Rate"))
        End Sub
    End Class
End Namespace
