Imports System.IO
Imports System.Security.Principal
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.BO.PI
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.PB
Imports velvatix.UsrMan

Namespace BO
    ''' <summary>
    ''' The jobs that join one namespace to another, on the SQL Server stand-in, entity XC1: the
    ''' movement, item and journal datasets of the reports, a journal imported from a workbook, the
    ''' ledger names of the journal screen, and the change of entity at the start.
    ''' </summary>
    Public Class CrossOwnerTests
        Implements IDisposable

        Private Const Entity As String = "XC1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "LDG", "A")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            ' Changing the entity or a ledger puts these into the session; they are put back too.
            For Each key In {"CP", "MNP", "DTBInfo", "DEC", "BDEC", "DF", "BUDGET"}
                _context.Set(key, Csla.ApplicationContext.ClientContext(key))
            Next
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Function Rows(ByVal tables As List(Of DataTable), ByVal name As String) As List(Of DataRow)
            Return tables.Single(Function(t) t.TableName = name).Rows.Cast(Of DataRow).ToList()
        End Function

        <Fact>
        Public Sub Movement_and_item_datasets_give_the_document_and_its_lines_to_the_report()
            MasterData.Ensure()
            For Each table In {"velvatix_PI_ME", "velvatix_PB_IB"}
                ItemMasterTests.Execute("DELETE FROM " & table & " WHERE DTB=@p0", Entity)
            Next
            Dim movement = M.NewM()
            movement.MvmntType = "RCV"
            movement.MvmntRef = "XC1-R1"
            movement.Period = "2024005"
            For Each item In {"PI-A", "PI-C"}
                Dim line = movement.Mlines.AddNew()
                line.ItemCode = item
                line.Location = "L1"
                line.Quantity = 4
                line.Cost = 2
            Next
            Dim entered = DataSetFactory.GetMQDataset(movement)
            Assert.Equal("XC1-R1", Rows(entered, "M").Single()("MvmntRef"))
            Assert.Equal({"PI-A", "PI-C"}, Rows(entered, "data").Select(Function(r) r("ItemCode")))
            movement.Post()

            Dim posted = DataSetFactory.GetMQDataset("XC1-R1", "")
            Assert.Equal("RCV", Rows(posted, "M").Single()("MvmntType"))
            Assert.Equal({4D, 4D}, Rows(posted, "data").Select(Function(r) r("Quantity")))
            Dim xls As XlsFile = Nothing
            FlexelReporter.CreateReportInMemory(xls, posted, "XC1MOVEMENT", Nothing)
            Dim xf As Integer
            Assert.Contains("XC1-R1", Enumerable.Range(1, posted(0).Columns.Count).Select(Function(c) Convert.ToString(xls.GetCellValue(1, 2, c, xf))))
            Assert.All(DataSetFactory.GetMQDataset("XC1-NONE"), Sub(t) Assert.Empty(t.Rows))

            Dim inquiry = DataSetFactory.GetIQDataset("PI-C", "")
            Assert.Equal("Item PI-C", Rows(inquiry, "IR").Single()("Descriptn"))
            Assert.Equal("XC1-R1", Rows(inquiry, "data").Single()("MvmntRef"))
            Assert.Empty(Rows(DataSetFactory.GetIQDataset("XC1-NONE", "items"), "IR"))
        End Sub

        <Fact>
        Public Sub Journal_datasets_and_import_from_a_workbook_and_the_ledger_names()
            velvatix.Tests.LA.Ledger.Define("A", "2024003")
            velvatix.Tests.LA.Ledger.Account("1111", "Cash")
            velvatix.Tests.LA.Ledger.Account("5111", "Sales")
            velvatix.Tests.LA.Ledger.JournalType("JM", "Imported")
            Dim definition = LD.GetLD()
            definition.DTBName = "Actuals"
            definition.Save()
            Assert.Equal("Actuals", BDInfoList.GetDescription("a"))
            Assert.Equal(SatResourceProxy.ResStr("No Description"), BDInfoList.GetDescription("Z"))

            ' The journal as a user's workbook holds it: a mapping name a column, the date a date cell.
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sheet = book.CreateSheet("Journal")
            Dim dated = book.CreateCellStyle()
            dated.DataFormat = book.CreateDataFormat().GetFormat("dd/mm/yyyy")
            Dim columns = {"ACCNT_CODE", "D_C", "Amount", "Treference", "JrnalType", "TransDate"}
            Dim lines = {({"1111", "D", CObj(30.0), "XC1-J1", "JM"}), ({"5111", "C", CObj(30.0), "XC1-J1", "JM"})}
            For r = 0 To 1
                Dim row = sheet.CreateRow(r + 1)
                For c = 0 To 4
                    If TypeOf lines(r)(c) Is Double Then row.CreateCell(c).SetCellValue(CDbl(lines(r)(c))) Else row.CreateCell(c).SetCellValue(CStr(lines(r)(c)))
                Next
                row.CreateCell(5).SetCellValue(New Date(2024, 3, 9))
                row.GetCell(5).CellStyle = dated
            Next
            For c = 0 To columns.Length - 1
                Dim mapping = book.CreateName()
                mapping.NameName = "map_" & columns(c)
                mapping.RefersToFormula = String.Format("Journal!${0}$2:${0}$3", ChrW(AscW("A"c) + c))
            Next
            Dim file = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xc1_journal.xls")
            Using stream = IO.File.Create(file)
                book.Write(stream)
            End Using
            Dim import = JI.ImportFromExcelFile(file, False)
            Assert.Equal({"D", "C"}, import.Select(Function(l) l.D_C))
            Assert.Equal(30D, import(1).Amount)
            Assert.Equal(New velvatix.Helper.SmartDate(New Date(2024, 3, 9)).Text, import(0).TransDate)
            Dim number = import.Post()
            Assert.ThrowsAny(Of Exception)(Function() JI.ImportFromExcelFile(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xc1_none.xls")))

            Dim journal = DataSetFactory.GetJQDataset(number)
            Assert.Equal(number, Rows(journal, "J").Single()("JrnalNo"))
            Assert.Equal({"1111", "5111"}, Rows(journal, "data").Select(Function(r) r("AccntCode")))
            Assert.Single(Rows(DataSetFactory.GetJQDataset(number, 1), "data"))
            Assert.Empty(Rows(DataSetFactory.GetJQDataset(number + 100, Integer.MaxValue), "data"))
            Dim entry = J.GetJ(number, "A"c)
            Assert.Equal(2, Rows(DataSetFactory.GetJQDataset(entry), "data").Count)
        End Sub

        <Fact>
        Public Sub ChangeDB_puts_the_entity_definition_into_the_session_and_the_group_gives_the_default()
            If DB.KeyDuplicated(Entity) Then DB.DeleteDB(Entity)
            Dim definition = DB.NewDB(Entity)
            definition.Description = "Cross"
            definition.DecimalPlaces = 3
            definition.PrimaryBudget = "B"
            definition.ReportServer = "http://reports.example.test/"
            definition.HomeDDB = "XC1HOME"
            definition.Save()
            Assert.Equal(String.Empty, CD.ChangeDB(Entity, False))
            Dim info = DirectCast(Context.velvatixContext.CurrentBusinessEntity, DBInfo)
            Assert.Equal("XC1HOME", info.HomeDB)
            Assert.Equal("http://reports.example.test/", info.ReportServer)
            Assert.Equal(3, Context.velvatixContext.DecimalPlaces)
            Assert.Equal("B", Context.velvatixContext.PrimaryBudgetCode)

            Assert.Contains("XC9", CD.ChangeDB("XC9", False))
            Assert.Equal("XC9", DirectCast(Context.velvatixContext.CurrentBusinessEntity, DBInfo).DbId)
            Assert.Equal(String.Empty, DirectCast(Context.velvatixContext.CurrentBusinessEntity, DBInfo).HomeDB)
            Assert.Equal(2, Context.velvatixContext.DecimalPlaces)
            Assert.Equal(String.Empty, Context.velvatixContext.PrimaryBudgetCode)
            CD.ChangeDB(Entity, False)
            DB.DeleteDB(Entity)

            velvatix.Tests.UsrMan.UsrManTests.MakeUser("XC1U", "XC1G")
            Dim group = OG.GetOG("XC1G")
            group.DefaultEntity = Entity
            group.Save()
            OGInfoList.InvalidateCache()
            ODInfoList.InvalidateCache()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("XC1U"), {})
            Dim kept As New INSTALRepository()
            kept.SaveToRepository("DefaultDB:XC1U", String.Empty)
            Assert.Equal(Entity, CD.GetMyDefaultDatabaseCode())
            CD.ChangeDB("XC2", True)
            Assert.Equal("XC2", CD.GetMyDefaultDatabaseCode())
            kept.SaveToRepository("DefaultDB:XC1U", String.Empty)
            OD.DeleteOD("XC1U")
            OG.DeleteOG("XC1G")
        End Sub
    End Class
End Namespace
