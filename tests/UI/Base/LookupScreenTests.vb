Imports System.IO
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.Base
    ''' <summary>
    ''' The lookup lists' screen (LOOKUPUI, code LKU) and the field mappings' (CATMAPUI, code CATM):
    ''' the category or code picked in a selector comes back to the screen through DialogClosed,
    ''' and the screen keeps its records under it; what the category's rules refuse is not saved;
    ''' a list goes out to an Excel file the user receives.
    ''' Category UBL (codes of at most 3 characters) is made for them.
    ''' </summary>
    Public Class LookupScreenTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New("UB2")
            If Not CATEGORY.Exists("UBL") Then
                Dim cat = CATEGORY.NewCATEGORY("UBL")
                cat.Descriptn = "Markets"
                cat.Len = "3"
                cat.Save()
                CATEGORYInfoList.InvalidateCache()
            End If
            For Each code In {"N1", "ABCD"}
                If LOOKUP.KeyDuplicated("UBL", code) Then LOOKUP.DeleteLOOKUP("UBL", code)
            Next
            LOOKUPInfoList.InvalidateCache()
            If CATMAP.KeyDuplicated("UBL") Then CATMAP.DeleteCATMAP("UBL")
            CATMAPInfoList.InvalidateCache()
        End Sub

        ''' <summary>What a record's screen says when its object refuses the save.</summary>
        Private Shared Function Refused(objectName As String) As String
            Return String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr(objectName))
        End Function

        <Fact>
        Public Sub The_category_picked_comes_back_to_the_lookup_screen_which_keeps_its_entries()
            Dim part = Open("LKU")
            PickNext(Of ValueSelector)("UBL")
            Click(part, "miniCategory")
            Command(part, "Create")
            Type(part, "CodeKryptonTextBox", "N1")
            Commit(part)
            Type(part, "LookupAltKryptonTextBox", "North")
            ' The focus landing on OK keeps nothing; the click does.
            DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(part, "btnOK").Focus()
            System.Windows.Forms.Application.DoEvents()
            Assert.False(LOOKUP.KeyDuplicated("UBL", "N1"))
            Commit(part)
            Assert.Equal("North", LOOKUP.GetLOOKUP("UBL", "N1").LookupAlt)
        End Sub

        <Fact>
        Public Sub Entries_wait_for_a_category_and_keep_to_its_length()
            Dim part = Open("LKU")
            Command(part, "Create")
            Assert.Equal("Please select a lookup category first.", Told(part))

            PickNext(Of ValueSelector)("UBL")
            Click(part, "miniCategory")
            Command(part, "Create")
            Type(part, "CodeKryptonTextBox", "ABCD")
            Commit(part)
            Commit(part)
            Assert.Equal(Refused("LOOKUP"), Told(part))
            Assert.Equal(String.Format(SatResourceProxy.ResStr("Maximum lenght is {0} characters"), 3), RuleOf(part, "CodeKryptonTextBox"))
            Assert.False(LOOKUP.KeyDuplicated("UBL", "ABCD"))
        End Sub

        <Fact>
        Public Sub The_categories_go_out_to_an_Excel_file_the_user_receives()
            Dim downloads = Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads"))
            Dim before = downloads.GetFiles().ToDictionary(Function(f) f.Name, Function(f) f.LastWriteTimeUtc)
            Dim part = Open("CAT")
            Command(part, "Excel")
            Dim received = downloads.GetFiles().Where(Function(f) Not before.ContainsKey(f.Name) OrElse before(f.Name) <> f.LastWriteTimeUtc).Single()
            Dim xls As New FlexCel.XlsAdapter.XlsFile()
            xls.Open(received.FullName)
            Dim cells = From r In Enumerable.Range(1, xls.RowCount) From c In Enumerable.Range(1, xls.ColCount) Select Convert.ToString(xls.GetCellValue(1, r, c, 0))
            Assert.Contains("Markets", cells)
        End Sub

        <Fact>
        Public Sub A_field_mapping_is_made_for_the_code_picked_and_needs_its_category()
            Dim part = Open("CATM")
            PickNext(Of ValueSelector)("UBL")
            Command(part, "Create")
            Assert.Equal("UBL", Shown(part, "FieldIdKryptonTextBox"))
            Commit(part)
            Assert.Equal(Refused("CATMAP"), Told(part))
            Assert.NotEmpty(RuleOf(part, "LookupCategoryKryptonTextBox"))
            Assert.False(CATMAP.KeyDuplicated("UBL"))

            Type(part, "LookupCategoryKryptonTextBox", "UBL")
            Type(part, "FieldHeaderKryptonTextBox", "Market")
            Commit(part)
            Assert.Equal("Market", CATMAP.GetCATMAP("UBL").FieldHeader)
        End Sub
    End Class
End Namespace
