Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.Base
    ''' <summary>
    ''' The lookup categories' screen (CATEGORYUI, code CAT) through the commands every record
    ''' screen offers (UIGenPart): a category created, found in the list, changed, the change
    ''' undone, deleted, copied, navigated to; exported (TODL) and read back by the import (TIDL).
    ''' </summary>
    Public Class CategoryScreenTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New("UB2")
            For Each code In {"UBC", "UBD"}
                If CATEGORY.KeyDuplicated(code) Then CATEGORY.DeleteCATEGORY(code)
            Next
            CATEGORYInfoList.InvalidateCache()
        End Sub

        Private Sub CreateRegions(part As UIPart)
            Command(part, "Create")
            Type(part, "LookupCategoryTextBox", "UBC")
            Commit(part)
            Type(part, "DescriptnKryptonTextBox", "Regions")
            Type(part, "HeaderKryptonTextBox", "Region")
            Commit(part)
        End Sub

        <Fact>
        Public Sub A_category_is_created_found_changed_and_deleted_through_its_screen()
            Dim part = Open("CAT")
            CreateRegions(part)
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("UBC").Descriptn)

            Dim other = Open("CAT")
            PickNext(Of ModalDialog.ValueSelector)("UBC")
            Command(other, "Query")
            Assert.Equal("Regions", Shown(other, "DescriptnKryptonTextBox"))

            Command(other, "Amend")
            Type(other, "DescriptnKryptonTextBox", "Areas")
            Commit(other)
            Assert.Equal("Areas", CATEGORY.GetCATEGORY("UBC").Descriptn)

            ConfirmNext()
            Command(other, "Delete")
            Type(other, "LookupCategoryTextBox", "UBC")
            Commit(other)
            Assert.False(CATEGORY.Exists("UBC"))
        End Sub

        <Fact>
        Public Sub A_category_exported_is_read_back_by_the_import()
            Dim part = Open("CAT")
            CreateRegions(part)
            DialogAnswer.Next(Of TODL)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "FromTextBox").Text = "UBC"
                    DialogAnswer.Find(Of TextBox)(d, "ToTextBox").Text = "UBC"
                    DialogAnswer.Find(Of Button)(d, "ExportButton").PerformClick()
                End Sub)
            Command(part, "TransferOut")
            Dim exported = Path.Combine(FileRepository.UserFolder, ".xml")
            Assert.Contains("UBC", File.ReadAllText(exported))

            CATEGORY.DeleteCATEGORY("UBC")
            DialogAnswer.Next(Of TIDL(Of CATEGORY))(
                Sub(d)
                    UploadNext(exported)
                    DialogAnswer.Find(Of Button)(d, "btnUploadFile").PerformClick()
                    DialogAnswer.Find(Of Button)(d, "btnImport").PerformClick()
                    d.Close()
                End Sub)
            Command(part, "TransferIn")
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("UBC").Descriptn)
        End Sub

        <Fact>
        Public Sub A_category_copied_under_a_new_key_is_reached_by_navigating_the_list()
            Dim part = Open("CAT")
            CreateRegions(part)
            Command(part, "Copy")
            Type(part, "LookupCategoryTextBox", "UBD")
            Commit(part)
            Type(part, "HeaderKryptonTextBox", "Area")
            Commit(part)
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("UBD").Descriptn)
            Assert.Equal("Region", CATEGORY.GetCATEGORY("UBC").Header)

            Command(part, "Previous")
            Assert.Equal("UBC", Shown(part, "LookupCategoryTextBox"))
            Command(part, "Next")
            Assert.Equal("Area", Shown(part, "HeaderKryptonTextBox"))
        End Sub

        <Fact>
        Public Sub A_category_without_a_code_is_refused()
            If CATEGORY.KeyDuplicated("") Then CATEGORY.DeleteCATEGORY("")
            Dim part = Open("CAT")
            Command(part, "Create")
            Commit(part)
            Type(part, "DescriptnKryptonTextBox", "Nameless")
            Commit(part)
            Assert.Equal(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CATEGORY")), Told(part))
            Assert.False(CATEGORY.KeyDuplicated(""))
        End Sub

        <Fact>
        Public Sub OK_and_Close_in_a_dialog_commits_the_category_once_and_hands_it_back()
            Dim part = DirectCast(UIPartFactory.GetPart("CAT", Nothing), CATEGORYUI)
            Dim commits = 0
            AddHandler part.onCommandCommit, Sub() commits += 1
            Dim host As PartHostingForm = Nothing
            Dim opened = InNext(Of CATEGORYUI)(
                Sub(dialog)
                    Command(dialog, "Create")
                    Type(dialog, "LookupCategoryTextBox", "UBC")
                    Commit(dialog)
                    Type(dialog, "DescriptnKryptonTextBox", "Regions")
                    commits = 0
                    host = DirectCast(dialog.Form, PartHostingForm)
                    Click(dialog, "btnOKAndClose")
                End Sub)
            PartHostingForm.ShowPartForm(part, True)
            Assert.True(opened())
            Assert.Equal(1, commits)
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("UBC").Descriptn)
            Assert.Equal("UBC", host._retObject.ToString())
        End Sub

        <Fact>
        Public Sub An_undone_change_leaves_the_category_as_saved()
            Dim part = Open("CAT")
            CreateRegions(part)
            Command(part, "Amend")
            Type(part, "DescriptnKryptonTextBox", "Areas")
            Command(part, "Escape")
            Assert.Equal("Regions", Shown(part, "DescriptnKryptonTextBox"))
            Assert.Equal("Regions", CATEGORY.GetCATEGORY("UBC").Descriptn)
        End Sub
    End Class
End Namespace
