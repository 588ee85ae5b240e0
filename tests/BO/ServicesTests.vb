Imports System.IO
Imports System.Security.Principal
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace BO
    ''' <summary>
    ''' velvatix.BO's shared services on the SQL Server stand-in (entity R1A): importing rows as
    ''' business objects, the insertupdate, delete and API links, lookup sources, field lengths,
    ''' the audit switch, query datasets and calculation workbooks.
    ''' </summary>
    Public Class ServicesTests
        Implements IDisposable

        Private Const Entity As String = "R1A"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Sub Remove(ByVal ParamArray categories() As String)
            For Each c In categories
                If CATEGORY.KeyDuplicated(c) Then CATEGORY.DeleteCATEGORY(c)
            Next
            CATEGORYInfoList.InvalidateCache()
        End Sub

        Private Shared Function Categories(ByVal ParamArray rows()() As Object) As DataTable
            Dim table As New DataTable()
            table.Columns.Add("LookupCategory")
            table.Columns.Add("DESCRIPTN")
            table.Columns.Add("InfoQdID")
            For Each r In rows
                table.Rows.Add(r)
            Next
            Return table
        End Function

        <Fact>
        Public Sub Import_saves_new_rows_and_changes_stored_ones_by_their_key()
            Remove("R1AI1", "R1AI2")
            Dim first = CATEGORY.NewCATEGORY("R1AI1")
            first.Descriptn = "Old"
            first.Save()

            Dim count = RefDataImporter.Import("velvatix.BO.CATEGORY", Categories({"R1AI1", "Regions"}, {"R1AI2", "Areas"}), New Dictionary(Of String, String))

            Assert.Equal(2, count)
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("R1AI1").Descriptn)
            Assert.Equal("Areas", CATEGORYInfoList.GetCATEGORYInfo("R1AI2").Description)
            Remove("R1AI1", "R1AI2")
        End Sub

        <Fact>
        Public Sub Import_options_leave_out_new_or_stored_keys_and_failed_objects_stay_listed()
            Remove("R1AI3", "R1AI4", "R1AI5")
            CATEGORY.NewCATEGORY("R1AI3").Save()
            Assert.Equal(0, RefDataImporter.Import("CATEGORY", Categories({"R1AI4", "New"}), New Dictionary(Of String, String) From {{"insert", "N"}}))
            Assert.False(CATEGORY.KeyDuplicated("R1AI4"))

            Dim importer As New RefDataImporter("CATEGORY") With {._update = False}
            Dim list = importer.ReadDataTable(Categories({"R1AI3", "Changed"}, {"R1AI4", "New"}, {"R1AI5", "Bad query", "NOSUCHQD"}))
            Assert.Equal(2, list.Count)
            Assert.Equal(1, importer.TransferIn(list))
            Assert.Equal("R1AI5", CType(list.Single(), CATEGORY).LookupCategory)
            Assert.Equal(String.Empty, CATEGORY.GetCATEGORY("R1AI3").Descriptn)
            Assert.ThrowsAny(Of Exception)(Sub() Call New RefDataImporter("NOSUCHTYPE").ToString())
            Remove("R1AI3", "R1AI4")
        End Sub

        <Fact>
        Public Sub Links_insert_update_call_an_API_and_delete_an_object()
            Remove("R1AL1")
            Assert.True(UpdateCmd.InsertUpdate(New velvatixCmdArgs("insertupdate?type=CATEGORY&lookupcategory=R1AL1&descriptn=Regions")))
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("R1AL1").Descriptn)

            Dim api As New velvatixCmdArgs("API/CATEGORY.KeyDuplicated?pLookupCategory=R1AL1")
            LanletecAPI.CallAPI(api)
            Assert.Equal("True", api.GetOutputVariable(Of String))

            DeleteCmd.Delete(New velvatixCmdArgs("delete?type=velvatix.BO.CATEGORY&id=R1AL1"))
            Assert.False(CATEGORY.KeyDuplicated("R1AL1"))

            Dim unknown As New velvatixCmdArgs("API/CATEGORY.NoSuchMethod")
            LanletecAPI.CallAPI(unknown)
            Assert.IsAssignableFrom(Of Exception)(unknown.GetOutputVariable(Of Exception))
            Dim wrongType As New velvatixCmdArgs("insertupdate?type=NOSUCH&id=1")
            Assert.False(UpdateCmd.InsertUpdate(wrongType))
            Assert.Contains("NOSUCH", wrongType.GetOutputVariable(Of String))
            Assert.ThrowsAny(Of Exception)(Sub() DeleteCmd.Delete("CATEGORY", New Dictionary(Of String, String) From {{"id", "R1AL1"}}))
        End Sub

        <Fact>
        Public Sub Business_object_types_keys_and_values_are_found_by_name()
            Assert.Equal(GetType(CATEGORY), BOFactory.GetBOType("VELVATIX.BO.CATEGORY"))
            Assert.Equal(GetType(velvatix.BO.LA.NC), BOFactory.GetBOType("LA.NC"))
            Assert.Equal(GetType(CATMAP), BOFactory.GetBOType("catmap"))
            Assert.Null(BOFactory.GetBOType("NOSUCH"))
            Assert.Equal({"Category", "Code"}, BOFactory.GetKeys("LA.NC"))
            Assert.Contains("LookupCategory", BOFactory.GetReadonlyProperties(GetType(CATEGORY)))

            Dim sample = CType(BOFactory.CreateSampleObj("CATEGORY"), CATEGORY)
            BOFactory.ApplyPreset(sample, New Dictionary(Of String, String) From {{"descriptn", "Preset"}, {"nosuch", "x"}})
            Assert.Equal("Preset", sample.Descriptn)
            Dim view = Categories({"K1", "D1"}).DefaultView(0)
            Assert.Equal("D1", BOFactory.Obj2Dictionary(view)("Descriptn"))
            Assert.Equal("Preset", BOFactory.Obj2Dictionary(sample)("DESCRIPTN"))
        End Sub

        <Fact>
        Public Sub Lookup_source_of_a_field_is_its_mapped_category_else_a_list_of_that_code()
            If LOOKUP.KeyDuplicated("R1S", "L1") Then LOOKUP.DeleteLOOKUP("R1S", "L1")
            Remove("R1S")
            Dim cat = CATEGORY.NewCATEGORY("R1S")
            cat.Descriptn = "Sources"
            cat.Save()
            Dim item = LOOKUP.NewLOOKUP("R1S", "L1")
            item.Descriptn = "First"
            item.Save()
            If CATMAP.Exists("R1AField") Then CATMAP.DeleteCATMAP("R1AField")
            Dim map = CATMAP.NewCATMAP("R1AField")
            map.LookupCategory = "R1S"
            map.Save()
            CATEGORYInfoList.InvalidateCache()
            CATMAPInfoList.InvalidateCache()
            LOOKUPInfoList.InvalidateCache()

            Assert.Equal("R1S", LinkSources.GetSourceCodeByKey("R1AField"))
            Dim items = LinkSources.DetectInfoListBySourceCode("R1S").Cast(Of IInfo)()
            Assert.Equal({"L1"}, items.Select(Function(i) i.Code.Trim()))
            Assert.Equal("ICON", LinkSources.GetSourceCodeByKey("ICON"))
            Assert.IsType(Of ICONInfoList)(LinkSources.DetectInfoListBySourceCode("ICON"))
            Assert.Empty(LinkSources.DetectInfoListBySourceCode("NOSUCH"))
            Assert.Contains(SimpleInfoLists.LookupAbleCodes(), Function(i) i.Code = "R1S")

            CATMAP.DeleteCATMAP("R1AField")
            LOOKUP.DeleteLOOKUP("R1S", "L1")
            Remove("R1S")
        End Sub

        <Fact>
        Public Sub Field_lengths_and_the_audit_switch_come_from_the_stored_settings()
            Dim settings As New RFMSCRepository()
            settings.SaveToRepository("LenDefinitions", "CA.AccntName=30;CA.Comments=20;Bad=x")
            Dim lengths = LenDefinitions.GetDic()
            ' The lengths serve every entity's screens: they go again before the other tests.
            settings.DeleteItem("LenDefinitions")
            Assert.Equal(30, lengths("CA.AccntName"))
            Assert.Equal(2, lengths.Count)
            Assert.Null(LenDefinitions.GetDic())

            settings.SaveToRepository("Auditing", Compressor.Compress("<Auditing><aud t=""VELVATIX.BO.CATEGORY"" a=""Y"" /></Auditing>"))
            Assert.True(AuditTrail.Audit(CATEGORY.BlankCATEGORY()))
            Assert.False(AuditTrail.Audit(CATMAP.BlankCATMAP()))
            Assert.False(AuditTrail.Audit(Nothing))
        End Sub

        <Fact>
        Public Sub Info_lists_are_read_from_tables_and_enumerations()
            Dim positional As New DataTable()
            positional.Columns.Add("A")
            positional.Columns.Add("B")
            positional.Rows.Add("X1  ", "First")
            Dim named As New DataTable()
            named.Columns.Add("Descriptn")
            named.Columns.Add("Code")
            named.Rows.Add("Second", "X2")
            Assert.Equal({"X1", "First"}, SimpleInfoLists.ReadInfoListFromDataTable(positional).Select(Function(i) {i.Code, i.Description}).Single())
            Assert.Equal({"X2", "Second"}, SimpleInfoLists.ReadInfoListFromDataTable(named).Select(Function(i) {i.Code, i.Description}).Single())
            Assert.Equal({"0", "1", "2"}, SimpleInfoLists.Enum2InfoList(Of TXlsSheetVisible)().Select(Function(i) i.Code))
        End Sub

        <Fact>
        Public Sub Query_dataset_names_the_rows_and_a_calculation_workbook_computes_from_an_object()
            Call New RFMSCRepository("QD").SaveToRepository("R1A.D", "SELECT KEY_FIELDS AS Code FROM velvatix_RFMSC WHERE VELVATIX_DB=@DB AND VELVATIX_TB='QD'")
            QDInfoList.InvalidateCache()
            Dim qd = FlexelReporter.Tag2QD("R1A.D?DB=R1A")
            Dim tables = DataSetFactory.GetALDataset(qd, "data")
            Assert.Equal({"data", "Parameters"}, tables.Select(Function(t) t.TableName))
            Assert.Contains(tables(0).Rows.Cast(Of DataRow), Function(r) CStr(r("Code")) = "R1A.D")

            Dim template As New XlsFile(True)
            template.SetCellValue(1, 1, 1, "<#data.Qty>")
            template.SetCellValue(1, 1, 2, New TFormula("=A1*2"))
            template.SetCellValue(1, 2, 1, "<#OrderNo>")
            Call New FlexcelRepository().SaveTemplate(template, "CAL_R1A")
            File.Delete(FlexcelRepository.GetTemplateName("CAL_R1A"))
            FlexelReporter.InvalidateTemplateCached("CAL_R1A")
            Dim result As New XlsFile()
            result.Open(FlexcelCalculation.CreateResultFile(New With {.Qty = 21, .Code = "X"}, "CAL_R1A", New Dictionary(Of String, String) From {{"OrderNo", "SO-9"}}))
            Assert.Equal(42.0, CType(result.GetCellValue(1, 1, 2, 0), TFormula).Result)
            Assert.Equal("SO-9", result.GetCellValue(1, 2, 1, 0))
        End Sub
    End Class
End Namespace
