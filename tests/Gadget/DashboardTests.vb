Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.Gadget
Imports velvatix.Tests.Helper

Namespace Gadget
    ''' <summary>
    ''' velvatix.BO.Gadget on the database (the SQL Server stand-in, entity SQ1): dashboards and
    ''' their variables, who sees them, and the gadgets' settings.
    ''' </summary>
    Public Class DashboardTests
        Implements IDisposable

        Private Const Entity As String = "SQ1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            SetUser("TESTER")
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                Queries.QueryTests.Execute("DELETE FROM velvatix_DDB WHERE DTB = @p0 OR DTB = 'SQ2'", Entity)
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Sub SetUser(ByVal name As String)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity(name), {})
        End Sub

        Private Shared Function NewDashboard(ByVal description As String) As DDB
            Dim item = DDB.BlankDDB()
            item.Description = description
            Return item.Save()
        End Function

        <Fact>
        Public Sub DDB_saved_fetched_changed_deleted_and_read_back_through_its_info_list()
            Dim item = DDB.BlankDDB()
            Assert.Equal(String.Empty, item.DdbPage)
            item.Description = "Sales [P1]"
            item.P1 = "2024"
            item.P2IsLazy = True
            item.Settings = <Layout><Gadget id="7" gadgetType="velvatix.UI.Gadget.ExcelGadget"/></Layout>
            item = item.Save()
            Assert.Matches("^\d+$", item.DdbPage)
            Dim fetched = DDB.GetBO(item.ToString)
            Assert.False(fetched.IsNew)
            Assert.Equal({"Sales [P1]", "2024", "TESTER"}, {fetched.Description, fetched.P1, fetched.Owner})
            Assert.True(fetched.P2IsLazy)
            Assert.Equal("7", fetched.Clone().Settings.<Gadget>.@id)
            fetched.P3 = "EU"
            fetched.Save()
            Dim info As DDBInfo = Nothing
            Assert.True(DDBInfoList.ContainsCode(Entity, item.DdbPage, info))
            Assert.Equal("Sales [P1]", info.Description)
            Assert.Equal("EU", DDBInfoList.GetDDB_ByLinkText("sales [p1]", Entity).P3)
            Assert.True(DDB.ExistsID(item.DdbPage))
            DDB.DeleteDDB(item.DdbPage, Entity)
            Assert.False(DDB.Exists(Entity, item.DdbPage))
            Assert.Null(DDBInfoList.GetDDB_ByLinkText(item.DdbPage, Entity))
        End Sub

        <Fact>
        Public Sub Changed_variables_are_dirty_but_a_lazy_one_in_lazy_mode_waits_for_the_next_change()
            Dim item = DDB.BlankDDB()
            item.Description = "Region [P1] in [P2]"
            item.P2IsLazy = True
            item._dirtyVariables.Clear()
            item.UpdateVariables("p2", "2024", True)
            Assert.Empty(item._dirtyVariables)
            item.UpdateVariables("P1", "EU", False)
            Assert.Equal({"P1", "P2"}, item._dirtyVariables.Keys.OrderBy(Function(k) k))
            item._dirtyVariables.Clear()
            item.UpdateVariables("P1", "EU", False)
            item.UpdateVariables("X9", "?", False)
            Assert.Empty(item._dirtyVariables)
            item.UpdateVariables("P3", "x", True)
            Assert.Equal({"P3"}, item._dirtyVariables.Keys)
            Assert.Equal("Region EU in 2024", item.DecoratedDescription(item.GetDashboardVariables))
            Assert.False(item._parametersChanged)
            item.L1 = "A|B"
            Assert.True(item._parametersChanged)
        End Sub

        <Fact>
        Public Sub A_dashboard_is_listed_for_its_owner_when_shared_and_in_the_entities_it_is_offered_in_and_pages_are_numbered()
            Dim mine = NewDashboard("Mine")
            SetUser("OTHER")
            Dim hidden = NewDashboard("Hidden")
            Dim common = DDB.BlankDDB()
            common.Description = "Shared"
            common.Share = True
            common = common.Save()
            Assert.Equal(CInt(mine.DdbPage) + 2, CInt(common.DdbPage))
            Using New ClientContextScope("DTB", "SQ2")
                Dim offered = DDB.BlankDDB()
                offered.Description = "From SQ2"
                offered.Entities = "SQ3, SQ1"
                offered.Share = True
                offered.Save()
                NewDashboard("Only SQ2")
            End Using
            SetUser("TESTER")
            Dim seen = DDBInfoList.GetDDBInfoList().Select(Function(i) i.Description).ToList
            Assert.Contains("Mine", seen)
            Assert.Contains("Shared", seen)
            Assert.Contains("From SQ2", seen)
            Assert.DoesNotContain("Hidden", seen)
            Assert.DoesNotContain("Only SQ2", seen)
            Assert.True(mine.Equals(DDB.GetBO(mine.DdbPage)))
            Assert.True(mine.Equals(mine.DdbPage))
            Assert.True(DDBInfoList.GetDDBInfoList().First(Function(i) i.Description = "Mine").CompareTo(common) < 0)
        End Sub

        <Fact>
        Public Sub A_gadgets_settings_give_its_owner_type_and_header_and_an_unknown_one_has_no_owner()
            Dim repository As New RFMSCRepository("GAD")
            repository.SaveToRepositoryWithLookup("901", <Gadget id="901" gadgetType="velvatix.UI.Gadget.ChartGadget" header="Sales"/>.ToString, False, "TESTER")
            GadgetInfoList.InvalidateCache()
            Dim info = GadgetInfoList.GetGadgetInfo("901")
            Assert.Equal({"TESTER", "velvatix.UI.Gadget.ChartGadget", "Sales"}, {info.Owner, info.GadgetType, info.Description})
            Assert.Single(GadgetInfoList.GetGadgetInfoList().Where(Function(g) g.GadgetType.EndsWith("ChartGadget")))
            Assert.Equal(String.Empty, GadgetInfoList.GetGadgetInfo("902").Owner)
            Assert.Equal(1, GadgetInfoList.DeleteGadget("901"))
            Assert.False(GadgetInfoList.ContainsCode("901"))
            Assert.Equal(0, GadgetInfoList.DeleteGadget("901"))
        End Sub
    End Class
End Namespace
