Imports System.Globalization
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.UsrMan
Imports velvatix.UsrMan

Namespace PS
    ''' <summary>
    ''' The business entities and the user vocabulary on the SQL Server stand-in, in entity USR.
    ''' </summary>
    Public Class PSTests
        Implements IDisposable

        Private ReadOnly _context As New ClientContextScope("DTB", UsrManTests.Entity, "_Vocabulary_", Nothing)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        Private ReadOnly _culture As CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture

        Public Sub New()
            UsrManTests.SignIn("TESTER")
            DBO.VerifyAndRepair_CurrentEntity()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Threading.Thread.CurrentThread.CurrentUICulture = _culture
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub DB_saved_fetched_changed_cloned_and_deleted_and_listed()
            For Each code In {"UD1", "UD2"}
                If DB.KeyDuplicated(code) Then DB.DeleteDB(code)
            Next
            Dim entity = DB.NewDB("UD1")
            entity.Description = "Branch"
            entity.DecimalPlaces = 3
            entity.ReportServer = "http://reports.example.test/"
            entity.HomeDDB = "HOME1"
            entity.Save()
            Dim fetched = DB.GetDB("UD1")
            Assert.False(fetched.IsNew)
            Assert.Equal(3, fetched.DecimalPlaces)
            Assert.Equal(",", fetched.ThousandSeparator)
            Dim info = DBInfoList.GetDBInfo("UD1")
            Assert.Equal("http://reports.example.test/", info.ReportServer)
            Assert.Equal("HOME1", info.HomeDB)
            fetched.DateFormat = "dd/MM/yyyy"
            fetched.Save()
            Assert.Equal("dd/MM/yyyy", DBInfoList.GetDBInfo("UD1").DateFormat)
            DB.GetDB("UD1").CloneDB("UD2").Save()
            Assert.Equal("HOME1", DBInfoList.GetDBInfo("UD2").HomeDB)
            Assert.Throws(Of LanletecException)(Function() DB.NewDB("UD2"))
            DB.DeleteDB("UD2")
            DB.DeleteDB("UD1")
            Assert.False(DB.Exists("UD1"))
            Assert.False(DBInfoList.ContainsCode("UD2"))
        End Sub

        <Fact>
        Public Sub DBInfoList_shows_only_the_entities_the_users_group_may_see()
            UsrManTests.MakeUser("UU8", "UG9")
            If DA.KeyDuplicated("UDB") Then DA.DeleteDA("UDB")
            Dim group = DA.NewDA("UDB")
            group.AddDAOG("UG9")
            group.Save()
            If DB.KeyDuplicated("UD3") Then DB.DeleteDB("UD3")
            Dim entity = DB.NewDB("UD3")
            entity.DataAccessGroup = "NODAG"
            Assert.False(entity.IsValid)
            entity.DataAccessGroup = "UDB"
            entity.Save()
            UsrManTests.SignIn("UU8")
            Assert.True(DBInfoList.ContainsCode("UD3"))
            UsrManTests.SignIn("TESTER")
            Assert.False(DBInfoList.ContainsCode("UD3"))
            Assert.Equal(String.Empty, DBInfoList.GetDBInfo("UD3").ReportServer)
            DB.DeleteDB("UD3")
            DA.DeleteDA("UDB")
        End Sub

        Private Shared Sub RemoveVocas(ParamArray items As String())
            For Each item In items
                VOCA.DeleteVOCA(item)
            Next
        End Sub

        <Fact>
        Public Sub Vocabulary_of_the_UI_language_is_what_ResStr_shows()
            RemoveVocas("UTest.Save", "UTest.Empty")
            Dim list = VOCAs.GetVOCAs()
            list.AddTranslation("UTest.Save", "Save", "Lưu", "Сохранить", "", "")
            list.AddTranslation("UTest.Empty", "", "Trống", "", "", "")
            Assert.Contains(list, Function(item) item.VocaItem = "UTest.Save")
            Assert.Equal("Lưu", VOCAs.GetVOCAs().Single(Function(item) item.VocaItem = "UTest.Save").Vietnamese)

            Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            Dim english = VOCAs.GetVocabulary()
            Assert.Equal("Save", english("UTest.Save"))
            Assert.False(english.ContainsKey("UTest.Empty"))
            Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("ru-RU")
            Assert.Equal("Сохранить", VOCAs.GetVocabulary()("UTest.Save"))
            Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("vi-VN")
            Csla.ApplicationContext.ClientContext("_Vocabulary_") = VOCAs.GetVocabulary()
            Assert.Equal("Lưu", SatResourceProxy.ResStr("UTest.Save"))
            Assert.Equal("Trống", SatResourceProxy.ResStr("UTest.Empty"))

            VOCA.TranslateText("UTest.Save", "Ghi")
            Assert.Equal("Ghi", SatResourceProxy.ResStr("UTest.Save"))
            Dim stored = VOCAs.GetVOCAs().Single(Function(item) item.VocaItem = "UTest.Save")
            Assert.Equal("Ghi", stored.Vietnamese)
            Assert.Equal("Save", stored.English)
            RemoveVocas("UTest.Save", "UTest.Empty")
            Assert.DoesNotContain(VOCAs.GetVOCAs(), Function(item) item.VocaItem.StartsWith("UTest."))
        End Sub

        <Fact>
        Public Sub Vocabulary_goes_out_as_XML_and_comes_back_from_XML_or_a_table()
            RemoveVocas("UTest.A", "UTest.B")
            VOCAs.GetVOCAs().AddTranslation("UTest.A", "Add & go", "Thêm", "", "", "")
            Dim xml = VOCAs.GetVOCAs().ToXML()
            RemoveVocas("UTest.A")
            Assert.True(VOCAs.ReadVocas(xml) >= 1)
            Assert.Equal("Add & go", VOCAs.GetVOCAs().Single(Function(item) item.VocaItem = "UTest.A").English)

            Dim table As New DataTable
            table.Columns.Add("VOCAITEM")
            table.Columns.Add("Russian")
            table.Rows.Add("UTest.A", "Добавить")
            table.Rows.Add("UTest.B", "Б")
            table.Rows.Add("", "ignored")
            Assert.Equal(2, VOCAs.ReadVocas(table))
            Dim a = VOCAs.GetVOCAs().Single(Function(item) item.VocaItem = "UTest.A")
            Assert.Equal("Добавить", a.Russian)
            Assert.Equal("Thêm", a.Vietnamese)

            a.English = "Add"
            Assert.Equal(1, CInt(VOCAs.GetVOCAs().PostRevision()))
            Assert.Equal("Add", VOCAs.GetVOCAs().Single(Function(item) item.VocaItem = "UTest.A").English)

            table.Columns.Remove("VOCAITEM")
            Assert.Throws(Of LanletecException)(Function() VOCAs.ReadVocas(table))
            RemoveVocas("UTest.A", "UTest.B")
        End Sub
    End Class
End Namespace
