Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.TM
Imports velvatix.Tests.Helper

Namespace TM
    ''' <summary>
    ''' velvatix.BO.TM on the SQL Server stand-in (entity TM1): transfer definitions, lines and
    ''' ratios saved and read back; source rows offered, marked and unmarked; journal lines made
    ''' from them; user tables and their entries.
    ''' </summary>
    Public Class TransferTests
        Implements IDisposable

        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", WF.WorkflowTests.Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            WF.WorkflowTests.Execute("DELETE FROM velvatix_TMD WHERE DTB = 'TM1'; DELETE FROM velvatix_TML WHERE DTB = 'TM1'; " &
                                     "DELETE FROM velvatix_TMR WHERE DTB = 'TM1'; DELETE FROM velvatix_TMK WHERE DTB = 'TM1'; " &
                                     "DELETE FROM velvatix_UTD WHERE DTB = 'TM1'; DELETE FROM velvatix_UTE WHERE DTB = 'TM1'")
            TMDInfoList.InvalidateCache()
            TMLInfoList.InvalidateCache()
            TMRInfoList.InvalidateCache()
            UTDInfoList.InvalidateCache()
            UTEInfoList.InvalidateCache()
            Dim queries As New RFMSCRepository("QD")
            queries.SaveToRepository("TMSRC", "SELECT 1 AS ID, '4000' AS ACCOUNT, 100 AS AMOUNT, 'D1' AS DEPT UNION ALL " &
                                     "SELECT 2, '4000', 40, 'D2' UNION ALL SELECT 3, '4100', 0, 'D1' UNION ALL SELECT 4, '4000', 2, 'D1'")
            queries.SaveToRepository("TMSHARES", "SELECT 'D1' AS DEPT, 1 AS SHARE, 'CC1' AS CC UNION ALL " &
                                     "SELECT 'D1', 3, 'CC2' UNION ALL SELECT 'D2', 1, 'CC3'")
            SQLBuilder.QDInfoList.InvalidateCache()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Function SaveDefinition() As TMDInfo
            Dim definition = TMD.NewTMD("TMSALES")
            definition.Descriptn = "Sales to ledger"
            definition.QdId = "TMSRC"
            definition.KeyCols = "ID"
            definition.ExclusionRule = "AMOUNT = 0"
            definition.Save()
            Return TMDInfoList.GetTMDInfo("TMSALES")
        End Function

        Private Shared Function SaveLine(ByVal code As String, Optional ByVal ratio As String = "", Optional ByVal shrink As Boolean = False) As TMLInfo
            Dim line = TML.NewTML("TMSALES", code)
            line.AccntCode = "ACCOUNT"
            line.Dc = "C"
            line.Amount = "AMOUNT"
            line.Descriptn = "Sale [ID] of [DEPT]"
            line.SourceCondition = "AMOUNT > 5"
            line.Ratio = ratio
            line.RatioFilter = "DEPT"
            line.Shrink = shrink
            line.Save()
            Return TMLInfoList.GetTMLInfo("TMSALES", code)
        End Function

        <Fact>
        Public Sub TMD_TML_and_TMR_saved_fetched_changed_deleted_and_read_back()
            SaveDefinition()
            Dim definition = TMD.GetTMD("TMSALES")
            Assert.Equal("TMSRC", definition.MyQD.QdId)
            definition.PostingLedger = "A"
            definition.Save()
            Dim info As TMDInfo = Nothing
            Assert.True(TMDInfoList.ContainsCode("tmsales", info))
            Assert.Equal({"A", "Sales to ledger"}, {info.PostingLedger, info.Description})
            SaveLine("L1")
            Dim line = TML.GetTML("TMSALES", "L1")
            line.JrnalType = "SALES"
            line.Save()
            Assert.Equal("SALES", TMLInfoList.GetTMLInfo("TMSALES", "L1").JrnalType)
            Assert.Equal("TMSALES", TMLInfoList.GetTMLInfo("TMSALES", "L1").GetTMDInfo.TmdCode)
            Dim copy = line.CloneTML("TMSALES", "L9")
            copy.Save()
            Assert.True(TMLInfoList.ContainsCode("TMSALES", "L9"))
            TML.DeleteTML("TMSALES", "L9")
            Assert.False(TML.KeyDuplicated("TMSALES", "L9"))
            Dim ratio = TMR.NewTMR("TMSPLIT")
            ratio.QdId = "TMSHARES"
            ratio.Factor = "SHARE"
            ratio.Save()
            Dim fetched = TMR.GetTMR("TMSPLIT")
            fetched.AnalT0 = "CC"
            fetched.Save()
            Assert.Equal("TMSHARES", TMRInfoList.GetTMRInfo("TMSPLIT").MyQD.QdId)
            TMR.DeleteTMR("TMSPLIT")
            TMD.DeleteTMD("TMSALES")
            Assert.False(TMR.Exists("TMSPLIT"))
            Assert.False(TMD.Exists("TMSALES"))
            Dim bad = TMD.NewTMD("TMBAD")
            bad.QdId = "NOSUCHQUERY"
            Assert.Equal({"QdId"}, bad.BrokenRulesCollection.Select(Function(r) r.Property))
        End Sub

        <Fact>
        Public Sub Source_rows_are_offered_until_marked_and_marks_are_committed_cleared_and_undone()
            Dim definition = SaveDefinition()
            Assert.Equal({1, 2, 4}, definition.GetMyInterfaceable(Nothing).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
            Assert.False(TMK.HasOldMarker("TMSALES"))
            TMK.MarkKeysAsInterfaced("TMSALES", {"1", "2"}, "A")
            Assert.Equal({4}, definition.GetMyInterfaceable(Nothing).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
            Assert.ThrowsAny(Of Exception)(Sub() TMK.DetectPostingInProgress("TMSALES", {"4", "2"}))
            TMK.DetectPostingInProgress("TMSALES", {"4"})
            TMK.ClearTempMarking("TMSALES")
            Assert.Equal(3, definition.GetMyInterfaceable(Nothing).Rows.Count)
            TMK.MarkKeysAsInterfaced("TMSALES", {"1", "2"}, "A")
            TMK.CommitMarking("TMSALES", "A57")
            TMK.ClearTempMarking("TMSALES")
            Assert.Equal({1, 2}, definition.GetMyInterfaced().Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
            Assert.True(TMK.HasOldMarker("TMSALES"))
            Dim keys = TMKInfoList.GetTMKKeys({"'TMSALES'", "'OTHER'"})
            Assert.Equal({"1", "2"}, keys.Keys.OrderBy(Function(k) k))
            TMK.UnMarkKeysAsInterfaced("TMSALES", 1)
            Assert.Equal({1, 4}, definition.GetMyInterfaceable(Nothing).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
            TMK.ResetTMK("TMSALES")
            Assert.False(TMK.HasOldMarker("TMSALES"))
        End Sub

        <Fact>
        Public Sub A_transfer_line_makes_journal_lines_from_the_chosen_rows_shared_by_its_ratio_and_shrunk()
            SaveDefinition()
            Dim plain = SaveLine("L1")
            Dim source = plain.GetMyInterfaceable()
            Dim sji As New SJI
            plain.FillSJIWithRatio(sji, {"1", "2", "4"}, source)
            Assert.Equal({"4000", "4000"}, sji.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AccntCode"))))
            Assert.Equal({100D, 40D}, sji.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Amount"))))
            Assert.Equal({"Sale 1 of D1", "C", "1"}, {CStr(sji.Rows(0)("Descriptn")), CStr(sji.Rows(0)("D_C")), CStr(sji.Rows(0)("SourceKey"))})

            Dim ratio = TMR.NewTMR("TMSPLIT")
            ratio.QdId = "TMSHARES"
            ratio.Factor = "SHARE"
            ratio.AnalT0 = "CC"
            ratio.Save()
            Dim spread As New SJI
            SaveLine("L2", "TMSPLIT").FillSJIWithRatio(spread, {"1", "2"}, source)
            Assert.Equal({"CC1", "CC2", "CC3"}, spread.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AnalT0"))))
            Assert.Equal({25D, 75D, 40D}, spread.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Amount"))))
            Assert.Equal({100D, 100D, 40D}, spread.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("SourceAmount"))))

            Dim shrunk As New SJI
            Dim summing = TML.GetTML("TMSALES", "L1")
            summing.Descriptn = "Sales"
            summing.Shrink = True
            summing.Save()
            TMLInfoList.GetTMLInfo("TMSALES", "L1").FillSJIWithRatio(shrunk, {"1", "2"}, source)
            Assert.Equal(140D, CDec(shrunk.Rows.Cast(Of DataRow).Single()("Amount")))
            Dim journal = TMDInfoList.GetTMDInfo("TMSALES").CreateJI({"1", "2"}, source)
            Assert.Equal({140D, 25D, 75D, 40D}, journal.Select(Function(l) l.Amount))
            Assert.Equal({"C", "CC2"}, {journal(0).D_C, journal(2).AnalT0})
            Assert.Equal(Global.velvatix.BO.LA.LDInfo.CurrentPeriod.Text, journal(0).Period)
            Assert.Equal({1D, 3D}, TMRInfoList.GetTMRInfo("TMSPLIT").GetRatio().Where(Function(l) l.AnalT0 Like "CC[12]").Select(Function(l) l.Amount))
            Dim unknown = TML.GetTML("TMSALES", "L2")
            unknown.Ratio = "NOSUCH"
            unknown.Save()
            Assert.ThrowsAny(Of Exception)(Sub() TMLInfoList.GetTMLInfo("TMSALES", "L2").FillSJIWithRatio(New SJI, {"1"}, source))
        End Sub

        Private Shared Sub SaveTable()
            Dim table = UTD.NewUTD("TMRATES")
            table.Descriptn = "Rates"
            table.AllowInsert = True
            table.UtdSchema = "<UtdSchema><field fieldId=""Code"" caption=""Currency"" start=""1"" len=""3"" IsPK=""Y"" validationRegex=""^[A-Z]{3}$""/>" &
                              "<field fieldId=""Rate"" fieldType=""N"" start=""1"" len=""8"" IsPK=""""/>" &
                              "<field fieldId=""Note"" start=""9"" len=""10"" IsPK=""""/></UtdSchema>"
            table.Save()
        End Sub

        <Fact>
        Public Sub UTD_and_UTE_saved_fetched_changed_deleted_and_shown_as_a_table()
            SaveTable()
            Dim definition = UTD.GetUTD("TMRATES")
            definition.ImportQdId = "TMSHARES"
            definition.Save()
            Dim info = UTDInfoList.GetUTDInfo("TMRATES")
            Assert.Equal({"Code", "Rate", "Note"}, info.GetMyFields.Select(Function(f) f._fieldId))
            Assert.True(info.GetField("code").IsPK)
            Assert.Equal(3, info.GetExternalDataTable().Rows.Count)
            Dim grid = UTEInfoList.GetDataTable("TMRATES")
            Dim row = grid.NewRow()
            row("Code") = "EUR" : row("Rate") = "1.1" : row("Note") = "spot"
            Dim entry = UTE.NewUTE(info, row)
            Assert.Equal({"EUR", "1.1     spot"}, {entry.Keys, entry.Data})
            entry.Save()
            row("Rate") = "1.2"
            UTE.GetUTE(info, row).Save()
            Dim data As String = String.Empty
            info.SetSubData("Note", "fixed", data)
            Dim other = UTE.NewUTE("TMRATES", "USD")
            other.Data = data
            other.Save()
            grid = UTEInfoList.GetDataTable("TMRATES")
            Assert.Equal({"EUR", "1.2", "spot"}, grid.Rows(0).ItemArray.Cast(Of String))
            Assert.Equal({"USD", "", "fixed"}, grid.Rows(1).ItemArray.Cast(Of String))
            Assert.True(UTE.KeyDuplicated("TMRATES", "USD"))
            Assert.Equal({"Code:uni", "Rate:N", "Note:uni"}, SQLBuilder.QDAFields.Parse(info.MySchemaText("UT")).Select(Function(f) f.Name & ":" & f.Type))
            Dim viewed As New DataTable
            Using cn As New SqlClient.SqlConnection(Global.velvatix.Helper.Database.LanletecConnection)
                Dim cm As New SqlClient.SqlCommand(SQLBuilder.QDASources.Parse(info.MySourceText("UT")).Single.Lookup, cn)
                cm.Parameters.AddWithValue("@DTB", "TM1")
                cn.Open()
                viewed.Load(cm.ExecuteReader())
            End Using
            Assert.Equal({"EUR", "1.2", "spot"}, viewed.Rows(0).ItemArray.Cast(Of String))
            Dim file As String = IO.Path.Combine(IO.Path.GetTempPath, "tm1-rates.xml")
            Assert.Equal(2, UTEInfoList.GetUTEInfoList("TMRATES").TransferOut("", "я", file))
            Assert.Contains("Keys=""USD""", IO.File.ReadAllText(file))
            UTE.DeleteUTE("TMRATES", "USD")
            Assert.Single(UTEInfoList.GetUTEInfoList("TMRATES"))
            UTE.DropUTE("TMRATES")
            UTD.DeleteUTD("TMRATES")
            Assert.Empty(UTEInfoList.GetUTEInfoList("TMRATES"))
            Assert.False(UTDInfoList.ContainsCode("TMRATES"))
        End Sub

        <Fact>
        Public Sub User_table_entries_refuse_values_that_break_their_fields_and_tables_need_a_key()
            SaveTable()
            Dim info = UTDInfoList.GetUTDInfo("TMRATES")
            Dim row = UTEInfoList.GetDataTable("TMRATES").NewRow()
            row("Code") = "eur"
            Assert.ThrowsAny(Of Exception)(Function() UTE.NewUTE(info, row))
            row("Code") = "EUR" : row("Note") = "far too long a note"
            Assert.ThrowsAny(Of Exception)(Function() UTE.NewUTE(info, row))
            Dim data As String = String.Empty
            Assert.ThrowsAny(Of Exception)(Sub() info.SetSubData("Missing", "x", data))
            Dim keyless = UTD.NewUTD("TMNOKEY")
            keyless.UtdSchema = "<UtdSchema><field fieldId=""A"" start=""1"" len=""3"" IsPK=""""/></UtdSchema>"
            Assert.Equal({"UtdSchema"}, keyless.BrokenRulesCollection.Select(Function(r) r.Property))
            keyless.UtdSchema = "not xml"
            Assert.False(keyless.IsValid)
            Assert.ThrowsAny(Of Exception)(Function() UTD.NewUTD("TMRATES"))
        End Sub

    End Class
End Namespace
