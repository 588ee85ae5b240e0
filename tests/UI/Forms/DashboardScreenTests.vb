Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.Gadget
Imports velvatix.Tests.Helper
Imports velvatix.UI.Gadget

Namespace UI.Forms
    ''' <summary>
    ''' The dashboard opened by its code (entity UFM): a dashboard named by its link text with a
    ''' variable set from the link, a grid gadget listing its query under the dashboard's
    ''' variables, an unknown gadget shown as its error.
    ''' </summary>
    Public Class DashboardScreenTests
        Implements IDisposable

        Private Const Entity As String = QueryScreenTests.Entity
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            Using New QueryScreenTests()
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub A_dashboard_opens_by_its_name_and_a_grid_gadget_lists_its_query()
            QueryScreenTests.ItemQuery("UFMQ3", "U*")
            Dim board = DDB.BlankDDB()
            board.Description = "UFM items"
            board.Save()
            DDBInfoList.InvalidateCache()
            Dim dashboard = DirectCast(Screen.Open(New Global.velvatix.Helper.velvatixCmdArgs("lanletec://DDB?id=UFM items&p1=2024")).Part, DDBUI)
            Assert.Equal({"UFM items", "2024"}, {dashboard.MyDDB.Description, dashboard.MyDDB.P1})

            Dim gadget = GadgetLoader.CreateGadget(GetType(GridGadget).ToString, "9301", <Gadget header="Items"><QD>UFMQ3</QD></Gadget>)
            Assert.IsType(Of GridGadget)(gadget)
            gadget.RefreshUI()
            Dim rows = DirectCast(DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(DirectCast(gadget, GridGadget), "Grid").DataSource, DataTable)
            Assert.Equal(2, rows.Rows.Count)
            Assert.Equal("UFMQ3", GadgetInfoList.GetGadgetInfo("9301").Settings.<QD>.Value)
        End Sub

        <Fact>
        Public Sub Home_opens_on_a_new_entity_defined_or_not()
            Using session As New ClientContextScope()
                ' The keys that the change of entity sets, put back when the test ends.
                For Each key In {"DTBInfo", "DEC", "BDEC", "DF", "BUDGET", "CP", "MNP"}
                    session.Set(key, Csla.ApplicationContext.ClientContext(key))
                Next
                If Global.velvatix.BO.PS.DB.KeyDuplicated("UFN") Then Global.velvatix.BO.PS.DB.DeleteDB("UFN")
                Dim definition = Global.velvatix.BO.PS.DB.NewDB("UFN")
                definition.Description = "New entity"
                definition.Save()
                Dim log = Global.velvatix.Helper.TextLogger.GetToDayLogFileName()
                Dim logged = Function() If(IO.File.Exists(log), IO.File.ReadAllText(log), "")
                For Each code In {"UFN", "UFZ"}
                    CD.ChangeDB(code, False)
                    Global.velvatix.Helper.TextLogger.Flush()
                    Dim before = logged().Length
                    ' As the main form's Home opens it: the dashboard of the home page.
                    Dim home = Screen.Open("DDB", Global.velvatix.UI.Home.GetHomePage())
                    Global.velvatix.Helper.TextLogger.Flush()
                    Assert.Equal(Global.velvatix.Helper.SatResourceProxy.ResStr("Ready"), home.Message)
                    Assert.DoesNotContain("Error load layout", logged().Substring(before))
                Next
            End Using
        End Sub

        <Fact>
        Public Sub Two_grid_gadgets_added_to_a_dashboard_keep_their_own_queries()
            QueryScreenTests.ItemQuery("UFMQ3", "U*")
            QueryScreenTests.ItemQuery("UFMQ6", "V*")
            Dim board = Screen.Open("DDB")
            Menu(board.All(Of Cell)().Single(), "mnuAddVertical").PerformClick()
            Dim gadgets As New List(Of UIGadget)
            For Each pair In board.All(Of Cell)().Skip(1).Zip({"UFMQ3", "UFMQ6"}, Function(c, q) Tuple.Create(c, q))
                Menu(pair.Item1, "mnuGridGadget").PerformClick()
                DialogAnswer.Next(Of GridGadgetSettings)(Sub(d)
                                                             DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "QdIdTextBox").Text = pair.Item2
                                                             DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnSave").PerformClick()
                                                         End Sub)
                pair.Item1.MyGadget().RouteCommand("Settings")
                gadgets.Add(pair.Item1.MyGadget())
            Next
            Assert.Equal({"UFMQ3", "UFMQ6"}, gadgets.Select(Function(g) GadgetInfoList.GetGadgetInfo(g.GadgetID).Settings.<QD>.Value))
        End Sub

        ''' <summary>An item of the cell's menu, as the user picks it.</summary>
        Private Shared Function Menu(cell As Cell, name As String) As Gizmox.WebGUI.Forms.MenuItem
            Return DirectCast(GetType(Cell).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(cell), Gizmox.WebGUI.Forms.MenuItem)
        End Function

        <Fact>
        Public Sub A_gadget_of_an_unknown_id_is_shown_as_its_error()
            Dim gadget = GadgetLoader.LoadGadget(GetType(GridGadget).ToString, "UFM-none")
            Assert.IsType(Of ErrorGadget)(gadget)
            Assert.Null(GadgetLoader.LoadGadget("velvatix.UI.Gadget.NoSuchGadget", "1"))
        End Sub
    End Class
End Namespace
