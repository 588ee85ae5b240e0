Imports System.Data.SqlClient
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace Queries
    ''' <summary>
    ''' velvatix.BO.SQLBuilder on the database (the SQL Server stand-in, entity SQ1): query schemas
    ''' over the item master (ITM, joined to the item balances BAL), queries built on them and
    ''' run, and the rules the query screens rest on.
    ''' </summary>
    Public Class QueryTests
        Implements IDisposable

        Friend Const Entity As String = "SQ1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                Execute("DELETE FROM velvatix_PB_IR WHERE DTB = @p0", Entity)
                Execute("DELETE FROM velvatix_PB_IB WHERE DTB = @p0", Entity)
                For Each item In {"A1", "A2", "B1"}
                    Execute("INSERT INTO velvatix_PB_IR (DTB, ITEM_CODE, DESCRIPTN) VALUES (@p0, @p1, @p2)", Entity, item, "Item " & item)
                Next
                For Each balance In {New Object() {"A1", "L1", 5D}, New Object() {"A1", "L2", 7D}, New Object() {"A2", "L1", 1D}, New Object() {"B1", "L1", 9D}}
                    Execute("INSERT INTO velvatix_PB_IB (DTB, ITEM_CODE, LOCATION, PHYSICAL) VALUES (@p0, @p1, @p2, @p3)", Entity, balance(0), balance(1), balance(2))
                Next
                SaveSchemas()
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Friend Shared Sub Execute(ByVal sql As String, ParamArray values() As Object)
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = sql
                    For i = 0 To values.Length - 1
                        cm.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>ITM: the items' columns and a link to BAL on ITEM_CODE; BAL: the balances' columns.</summary>
        Private Shared Sub SaveSchemas()
            For Each pair In {New String() {"ITM", "velvatix_PB_IR"}, New String() {"BAL", "velvatix_PB_IB"}}
                If QDA.KeyDuplicated(pair(0)) Then QDA.DeleteQDA(pair(0))
                Dim schema = QDA.NewQDA(pair(0))
                Dim table As New DBTable(DBTable.GetTableInfos("").First(Function(t) t.Code.Equals(pair(1), StringComparison.OrdinalIgnoreCase)), "")
                schema.Descriptn = pair(1)
                schema.FieldText = table.MySchemaText(pair(0))
                schema.FromText = table.MySourceText(pair(0))
                If pair(0) = "ITM" Then
                    Dim fields = QDAFields.Parse(schema.FieldText)
                    fields.Add(New QDAField("ITM") With {.Node = "BAL", .Name = "Balances", .Type = "S"})
                    schema.FieldText = fields.BuildXML.ToString
                    Dim sources = QDASources.Parse(schema.FromText)
                    sources.AddLookUpLink("ITM", "BAL", New Dictionary(Of String, String) From {{"ITEM_CODE", "ITEM_CODE"}})
                    schema.FromText = sources.BuildXML.ToString
                End If
                schema.Save()
            Next
        End Sub

        Private Shared Function Column(ByVal path As String, Optional ByVal agregate As String = "", Optional ByVal sort As String = "") As SQLBuilder.Field
            Dim f = QDLocalizer.GetDecorateTableByCode("ITM").First(Function(x) x.MyCode = path)
            Return New SQLBuilder.Field("", f.MyCode, f.Description, f.FType) With {.Agregate = agregate, .Sort = sort}
        End Function

        Private Shared Function NewQuery(ByVal id As String) As QD
            If QD.KeyDuplicated(id) Then QD.DeleteQD(id)
            Dim query = QD.NewQD(id)
            query.AnalQ0 = "ITM"
            Return query
        End Function

        Private Shared Function Rows(ByVal query As QD) As String()
            Return query.Extract("", "").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray
        End Function

        <Fact>
        Public Sub QD_saved_fetched_changed_deleted_and_read_back_through_its_info_list()
            Dim query = NewQuery("SQ1Q1")
            query.Descriptn = "Items"
            query.AnalQ1 = "STOCK"
            query.AddSelectedField(Column("ITM\ITEM_CODE"))
            query.AddFilter(Column("ITM\ITEM_CODE")).FilterFrom = "A*"
            query.Save()
            Dim fetched = QD.GetQD("SQ1Q1")
            Assert.False(fetched.IsNew)
            Assert.Equal("TESTER", fetched.Owner)
            Assert.Equal({"ITM\ITEM_CODE"}, fetched.Selected.Select(Function(f) f.MyCode))
            Assert.Equal("A*", fetched.Filters(0).FilterFrom)
            fetched.Share = True
            fetched.Filters(0).FilterFrom = "B*"
            Assert.True(fetched.IsDirty)
            fetched.Save()
            Dim info As QDinfo = Nothing
            Assert.True(QDInfoList.ContainsCode("SQ1Q1", info))
            Assert.Equal({"Items", "TESTER", "ITM", "STOCK"}, {info.Description, info.Owner, info.QuerySource, info.AnalQ1})
            Assert.True(info.Share)
            Assert.Equal({"B1"}, Rows(QD.GetQD("SQ1Q1")))
            QD.DeleteQD("SQ1Q1")
            Assert.False(QD.Exists("SQ1Q1"))
            Assert.True(QD.GetQD("SQ1Q1").IsNew)
        End Sub

        <Fact>
        Public Sub QDA_saved_fetched_changed_deleted_and_read_back_as_a_query_source()
            If QDA.KeyDuplicated("SQ1S") Then QDA.DeleteQDA("SQ1S")
            Dim schema = QDA.NewQDA("SQ1S")
            schema.Descriptn = "Balances"
            schema.FieldText = QDAFields.Parse(QDA.GetQDA("BAL").FieldText).BuildXML.ToString
            schema.FromText = "<sources><source code=""SQ1S"" lookup=""velvatix_PB_IB""/></sources>"
            schema.Save()
            Dim fetched = QDA.GetQDA("SQ1S")
            Assert.False(fetched.IsNew)
            Assert.True(fetched.SchemaStatus)
            Assert.Contains("LOCATION", QDAFields.Parse(fetched.FieldText).Select(Function(f) f.Node))
            Assert.True(TableInfoList.ContainsCode("SQ1S"))
            fetched.SchemaStatus = False
            fetched.Save()
            Dim info As QDAInfo = Nothing
            Assert.True(QDAInfoList.ContainsCode("SQ1S", info))
            Assert.Equal("Balances", info.Description)
            Assert.False(TableInfoList.ContainsCode("SQ1S"))
            QDA.DeleteQDA("SQ1S")
            Assert.False(QDA.Exists("SQ1S"))
        End Sub

        <Fact>
        Public Sub Query_built_on_a_schema_and_its_link_runs_on_the_database()
            Dim tree = QDLocalizer.GetDecorateTableByCode("ITM")
            Dim linked = tree.First(Function(f) f.MyCode = "ITM\BAL\PHYSICAL")
            Assert.Equal({"S", "BAL\PHYSICAL", "ITM\BAL"}, {linked.MyChild.FType, linked.MyChild.TreeCode, linked.MyChild.MyCode})
            Assert.Equal("ITM\BAL\PHYSICAL", linked.MyChild.MyChild.MyCode)
            Assert.False(linked.MyChild.MyChild.HasChild)
            Dim query = NewQuery("SQ1Q2")
            query.AddSelectedField(Column("ITM\ITEM_CODE", sort:="DESC"))
            query.AddSelectedField(Column("ITM\BAL\PHYSICAL", "SUM"))
            query.AddFilter(Column("ITM\ITEM_CODE")).FilterFrom = "A*"
            Assert.True(query.IsValidForSQL)
            Assert.Equal({"A2|1.0000", "A1|12.0000"}, Rows(query))
            Assert.Equal({"ITEM_CODE", "PHYSICAL"}, query.Extract("", "").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        End Sub

        <Fact>
        Public Sub Filters_take_ranges_patterns_and_values_OR_within_a_column_AND_across_and_none_for_ALL_or_a_question()
            Dim query = NewQuery("SQ1Q3")
            query.AddSelectedField(Column("ITM\ITEM_CODE", sort:="ASC"))
            Dim range = query.AddFilter(Column("ITM\ITEM_CODE"))
            range.FilterFrom = "A1"
            range.FilterTo = "A2"
            Assert.Equal({"A1", "A2"}, Rows(query))
            query.AddFilter(Column("ITM\ITEM_CODE")).FilterFrom = "B1"
            Assert.Equal({"A1", "A2", "B1"}, Rows(query))
            Dim forced = query.AddFilter(Column("ITM\ITEM_CODE"))
            forced.FilterTo = "A1"
            forced._forcedAND = True
            Assert.Equal({"A1"}, Rows(query))
            forced.FilterTo = SQLBuilder.Field.ALL
            range.FilterFrom = "!"
            range.FilterTo = String.Empty
            Assert.Equal({"B1"}, Rows(query))
        End Sub

        <Fact>
        Public Sub Expressions_sub_fields_and_user_defined_parameters_reach_the_SQL_with_their_values()
            Dim query = NewQuery("SQ1Q4")
            Dim part = Column("ITM\ITEM_CODE")
            part.SubFieldStart = 1
            part.SubFieldLen = 1
            part.DecorateDescriptn(part.Description)
            query.AddSelectedField(part)
            Dim parameter As New Field("", "#LO#\FACTOR", "Factor", "N", True) With {.FilterFrom = "10"}
            query.AddFilter(parameter)
            query.AddSelectedField(New Field("", "TIMES", "", "N") With {.Expression = "ITM\BAL\PHYSICAL * #LO#\FACTOR", .Agregate = "SUM"})
            query.Selected(1).Sort = "A"
            Assert.True(query.Filters(0).isUserDefinedParameter)
            Assert.Equal({"LO", "FACTOR"}, {query.Filters(0).UDLookup, query.Filters(0).Code})
            Assert.Equal("ITEM_CODE (1,1)", query.Selected(0).Description)
            Assert.Equal({"B|90.0000", "A|130.0000"}, Rows(query))
        End Sub

        <Fact>
        Public Sub A_query_whose_source_or_link_is_unknown_is_refused_with_the_reason()
            Dim query = NewQuery("SQ1Q5")
            query.AnalQ0 = String.Empty
            Assert.False(query.IsValidForSQL)
            Assert.Contains("SQ1Q5", query.GetBrokenRuleMessage)
            query.AnalQ0 = "NOSUCH"
            Assert.False(query.IsValid)
            Assert.Throws(Of Csla.Validation.ValidationException)(Sub() query.Save())
            query.AnalQ0 = "BAL"
            query.AddSelectedField(New Field("", "BAL\ITM\DESCRIPTN", "Item"))
            Assert.True(query.IsValid)
            Assert.False(query.IsValidForSQL)
            Assert.Contains("BAL", query.GetBrokenRuleMessage)
            query.Save()
            Assert.ThrowsAny(Of Exception)(Sub() QD.NewQD("SQ1Q5"))
        End Sub

        <Fact>
        Public Sub A_screens_dictionary_and_variables_set_filters_and_parameters_and_only_its_own_filters_stay()
            Dim query = NewQuery("SQ1Q6")
            query.AddFilter(Column("ITM\DESCRIPTN")).FilterFrom = "[P1]"
            Assert.True(query.HavingContextVariableInFilters)
            query.DecorateFilters(New Dictionary(Of String, String) From {{"P1", "Item A1"}, {"P2", "x"}})
            Assert.False(query.HavingContextVariableInFilters)
            Assert.Equal({"Item A1", "x"}, {query.Filters(0).FilterFrom, query.Parameters("P2")})
            query.AddFilterDictionary(New Dictionary(Of String, String) From {{"ItemCode", "A1"}, {"Descriptn", "Item A1"}, {"viewmode", "Y"}})
            Assert.Equal({"ITM\DESCRIPTN", "ITM\ITEM_CODE"}, query.Filters.Select(Function(f) f.MyCode))
            Assert.Equal("Y", query.Parameters("viewmode"))
            Assert.Equal(1, query.Extract("", "").Rows.Count)
            query.Filters(0)._IsFixFilter = True
            query.RemoveNoncriticalFilters()
            Assert.Equal({"ITM\DESCRIPTN"}, query.Filters.Select(Function(f) f.MyCode))
        End Sub

        <Fact>
        Public Sub A_query_written_in_SQL_asks_its_parameters_as_filters_and_binds_the_entity()
            Dim query = NewQuery("SQ1Q7")
            query.AnalQ0 = String.Empty
            query.SQLText = "SELECT ITEM_CODE FROM velvatix_PB_IB WHERE DTB = @DTB AND PHYSICAL > @MIN ORDER BY ITEM_CODE"
            query.InsertAdhocParameters()
            Assert.Equal({"##\MIN"}, query.Filters.Select(Function(f) f.MyCode))
            query.Filters(0).FilterFrom = "6"
            Assert.Equal({"A1", "B1"}, Rows(query))
            query.Parameters("MIN") = "8"
            Assert.Equal({"B1"}, Rows(query))
            query.SQLText = "SELECT ITEM_CODE FROM velvatix_PB_IR WHERE DTB = @DTB"
            query.InsertAdhocParameters()
            Assert.Empty(query.Filters)
        End Sub

        <Fact>
        Public Sub A_screens_query_saved_for_its_user_is_listed_for_its_owner_or_when_shared_and_reports_under_its_origin()
            Dim system = QDFactory.Movement.BuildItemListing()
            Assert.Equal({"IL01", QD.SYSTM, "_IR"}, {system.QdId, system.DAG, system.SchemaId})
            For Each old In QDInfoList.GetQDInfoList_Users.Where(Function(i) i.QdId.StartsWith("IL_")).ToList
                QD.DeleteQD(old.QdId)
            Next
            system.AddFilter("_IR\ITEM_CODE", "", "A1", "")
            Dim mine = system.SaveQD_As_SYSTM("My items")
            Assert.Equal({"IL_001", "IL01", "My items"}, {mine.QdId, mine._originalQdId, mine.Description})
            Assert.Equal({"A1"}, mine.Extract("", "").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ITEM_CODE")).Trim))
            Assert.Equal("IL_002", system.SaveQD_As_SYSTM("Again").QdId)
            Assert.Equal("IL01", mine.CloneOldQD(mine._originalQdId).QdId)
            Assert.Equal(1, mine.SetDefaultRDCode("ILRD"))
            Assert.Equal(0, system.SetDefaultRDCode("ILRD"))
            Assert.Equal("ILRD", QD.GetQD("IL_001").DefaultRdCode)
            Assert.Contains("IL_001", QDInfoList.GetQDInfoList_Users.Select(Function(i) i.QdId))
            Using New ClientContextScope("_Principal_", New GenericPrincipal(New GenericIdentity("OTHER"), {}))
                Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("OTHER"), {})
                Assert.DoesNotContain("IL_001", QDInfoList.GetQDInfoList_Users.Select(Function(i) i.QdId))
                Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            End Using
            Dim info As QDinfo = Nothing
            QDInfoList.ContainsCode("IL_001", info)
            info.MarkingShared(True)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("OTHER"), {})
            QDInfoList.InvalidateCache()
            Assert.Contains("IL_001", QDInfoList.GetQDInfoList_Users.Select(Function(i) i.QdId))
        End Sub

        <Fact>
        Public Sub Queries_go_out_to_a_file_and_come_back_and_a_screens_saved_query_is_loaded_by_its_key()
            Dim query = NewQuery("SQ1Q8")
            query.Descriptn = "Out"
            query.AddSelectedField(Column("ITM\ITEM_CODE"))
            query.AddFilter(Column("ITM\ITEM_CODE")).FilterFrom = "A1"
            query.Save()
            Dim file = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "SQ1_QD.xml")
            Assert.Equal(1, QDInfoList.TransferOut({"SQ1Q8", "NOSUCH"}, file))
            QD.DeleteQD("SQ1Q8")
            For Each q In QD.NewQDs(file)
                q.ApplyEdit()
                q.Save()
            Next
            Assert.Equal({"A1"}, Rows(QD.GetQD("SQ1Q8")))
            Assert.Equal("Out", QD.GetQD("SQ1Q8").Description)
            Call New RFMSCRepository().SaveToRepository("TESTER_SQ1", Compressor.Compress(query.ToXElement("", "").ToString), False)
            Dim loaded = QDFactory.Load_Query("TESTER_SQ1")
            Assert.Equal({"ITM\ITEM_CODE"}, loaded.Filters.Select(Function(f) f.MyCode))
            Assert.Null(QDFactory.Load_Query("NOSUCH_SQ1"))
        End Sub

        <Fact>
        Public Sub A_drill_down_takes_the_rows_behind_a_total_and_a_query_keeps_its_grid_layout_until_reset()
            Dim query = NewQuery("SQ1Q9")
            query.AddSelectedField(Column("ITM\ITEM_CODE"))
            query.AddSelectedField(Column("ITM\BAL\PHYSICAL", "SUM"))
            query.Layout = "<grid/>"
            query.Save()
            Dim detail = query.GetDrillDownQD(New Dictionary(Of String, String) From {{"ITEM_CODE", "A1"}, {"PHYSICAL", "12"}})
            Assert.Equal({"A1|5.0000", "A1|7.0000"}, Rows(detail).OrderBy(Function(r) r))
            Assert.True(detail.Filters.Single()._forcedAND)
            Assert.Equal("<grid/>", New IO.StreamReader(QD.GetQD("SQ1Q9").GridLayout()).ReadToEnd)
            query.ResetLayout()
            Assert.Null(QD.GetQD("SQ1Q9").GridLayout())
        End Sub

        <Fact>
        Public Sub A_schema_refuses_text_its_lists_can_not_read_and_a_link_can_not_be_tested()
            Dim schema = QDA.BlankQDA()
            schema.FieldText = "<fields><field"
            Assert.Contains("FieldText", schema.BrokenRulesCollection.Select(Function(r) r.Property))
            Assert.Contains("SchemaId", schema.BrokenRulesCollection.Select(Function(r) r.Property))
            Dim sources = QDASources.Parse(QDA.GetQDA("ITM").FromText)
            Assert.Equal(3, sources.Single(Function(s) Not s.IsLink).Test("").Rows.Count)
            Assert.ThrowsAny(Of Exception)(Sub() sources.Single(Function(s) s.IsLink).Test(""))
            Assert.ThrowsAny(Of Exception)(Sub() QDA.GetQDA("ITM").CloneQDA("BAL"))
        End Sub
        <Fact>
        Public Sub The_screens_queries_read_movements_forms_documents_leaves_order_lines_and_ledger_lines_of_the_current_ledger()
            Execute("DELETE FROM velvatix_PI_ME WHERE DTB = @p0", Entity)
            Execute("DELETE FROM velvatix_PFD WHERE DTB = @p0", Entity)
            For Each row In {New Object() {1, "A1", 2024003}, New Object() {2, "A1", 2024004}, New Object() {3, "B1", 2024004}}
                Execute("INSERT INTO velvatix_PI_ME (DTB, BATCH_NO, LINE_NO, ITEM_CODE, PERIOD) VALUES (@p0, 1, @p1, @p2, @p3)", Entity, row(0), row(1), row(2))
            Next
            Execute("INSERT INTO velvatix_PFD (DTB, PBF_CODE, REFERENCE) VALUES (@p0, 'LEAVE', 'L1'), (@p0, 'CLAIM', 'C1')", Entity)
            Dim byItem = QDFactory.Movement.BuildIAByItem("A1")
            Assert.True(byItem.Filters.Single()._IsFixFilter)
            Assert.Equal(2, velvatix.BO.PI.IAList.GetIAListByQD(byItem, Nothing).Count)
            Dim byDic = QDFactory.Movement.BuildIAByDic(New Dictionary(Of String, String) From {{"Period", "004/2024"}, {"mode", "x"}})
            Assert.Equal({"A1", "B1"}, byDic.Extract("", "").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ITEM_CODE"))).OrderBy(Function(c) c))
            byDic.RemoveNoncriticalFilters()
            Assert.Single(byDic.Filters)
            Dim forms = PFDInfoList.GetPFDInfoListByQd(QDFactory.BuildPFD_Inquiry("LEAVE"))
            Assert.Equal({"L1"}, forms.Select(Function(d) d.Reference))
            Execute("DELETE FROM velvatix_LA_LEDGER WHERE DTB = @p0", Entity)
            Execute("INSERT INTO velvatix_LA_LEDGER (DTB, LDG, JRNAL_NO, JRNAL_LINE, PERIOD, TREFERENCE) VALUES (@p0, 'A', 1, 1, 2024004, 'T1'), (@p0, 'A', 1, 2, 2024005, 'T1'), (@p0, 'B', 1, 1, 2024004, 'T1')", Entity)
            Execute("DELETE FROM velvatix_TSH WHERE DTB = @p0", Entity)
            Execute("INSERT INTO velvatix_TSH (DTB, EMPL_CODE, TS_STATUS) VALUES (@p0, 'E1', 'Leaves Request'), (@p0, 'E1', 'Approved.LR'), (@p0, 'E1', ''), (@p0, 'E2', 'Leaves Request')", Entity)
            Assert.Equal(2, QDFactory.BuildLeavesQD("E1", Nothing).Extract("", "").Rows.Count)
            Assert.Equal(3, QDFactory.BuildLeavesQD("MyStaff", Nothing).Extract("", "").Rows.Count)
            Assert.Equal(1, QDFactory.BuildTSH_QD_ByDic(New Dictionary(Of String, String) From {{"EmplCode", "E2"}}).Extract("", "").Rows.Count)
            Execute("DELETE FROM velvatix_SOD WHERE DTB = @p0", Entity)
            Execute("INSERT INTO velvatix_SOD (DTB, TRANS_REF, TRANS_LINE, ITEM_CODE) VALUES (@p0, 'S1', '1', 'A1'), (@p0, 'S1', '2', 'B1'), (@p0, 'S2', '1', 'B1')", Entity)
            Dim lines = QDFactory.BuildSOH_QD(True)
            lines.AddFilterDictionary(New Dictionary(Of String, String) From {{"ItemCode", "A1"}})
            Assert.Equal({"S1"}, lines.Extract("", "").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TRANS_REF"))))
            Using New ClientContextScope("LDG", "A")
                Assert.Single(velvatix.BO.LA.LQList.GetByQD(QDFactory.BuildLQByDic(New Dictionary(Of String, String) From {{"Period", "004/2024"}}), Nothing))
                Assert.Equal(2, velvatix.BO.LA.LQList.GetByQD(QDFactory.BuildLQByTReference("T1"), Nothing).Count)
            End Using
        End Sub

    End Class
End Namespace
