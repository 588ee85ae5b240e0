Imports System.IO
Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.DM
Imports velvatix.Tests.Helper
Imports velvatix.UI.DM

Namespace UI.Forms
    ''' <summary>
    ''' The document links opened by their code (entity UFM): a document uploaded and linked to a
    ''' reference listed on the reference's screen, ticked links deleted once confirmed, a link of
    ''' another reference refused.
    ''' </summary>
    Public Class DocumentScreenTests
        Implements IDisposable

        Private Const Entity As String = QueryScreenTests.Entity
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))
        Private Shared ReadOnly Folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "UFM-documents")

        Public Sub New()
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                For Each table In {"velvatix_DMD", "velvatix_DOC", "velvatix_DOL"}
                    QueryScreenTests.Execute("DELETE FROM " & table & " WHERE DTB = @p0", Entity)
                Next
                DOCInfoList.InvalidateCache()
                DOLInfoList.InvalidateCache()
                Directory.CreateDirectory(Folder)
                Dim settings = DMD.NewDMD()
                settings.StorageLoc = Path.Combine(Folder, "store")
                settings.Save()
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        Private Shared Function Upload(reference As String) As DOL
            Dim fileName = Path.Combine(Folder, reference.Replace("#", "-") & ".txt")
            File.WriteAllText(fileName, reference)
            Dim item = DOL.NewDOL(True)
            item.DocId = DOC.SubmitFile(fileName, False, False)
            item.Reference = reference
            item.TransType = "JE"
            Return item.Save()
        End Function

        <Fact>
        Public Sub A_references_documents_are_listed_and_ticked_links_deleted_once_confirmed()
            Dim first = Upload("UFM#1")
            Upload("UFM#2")
            Dim links = Screen.Open("DQUI", bo:=New DQ_ParamsBag With {.Reference = "UFM#1", .TransType = "JE"})
            Dim listed = DirectCast(links.Field(Of Object)("_List"), DOLs)
            Assert.Equal({first.Id}, listed.Select(Function(l) l.Id))
            Assert.Equal("Documents related to UFM#1", links.Part.ExtendedDescriptn)

            Dim view = links.Find(Of ListView)("ListView1")
            view.Items(0).Checked = True
            Screen.Answer(True)
            links.Run("Delete")
            Assert.False(DOL.Exists(first.DocId, "UFM#1"))
            Assert.Empty(DirectCast(links.Field(Of Object)("_List"), DOLs))
        End Sub

        <Fact>
        Public Sub The_first_link_ticked_is_told_as_any_other()
            Upload("UFM#5")
            Dim links = Screen.Open("DQUI", bo:=New DQ_ParamsBag With {.Reference = "UFM#5", .TransType = "JE"})
            Dim first = links.Find(Of ListView)("ListView1").Items(0)
            first.Checked = True
            Assert.Equal(first.Tag.ToString, links.Message)
        End Sub

        <Fact>
        Public Sub Every_link_of_the_entity_is_listed_without_a_reference_but_none_deleted_there()
            Dim other = Upload("UFM#3")
            Dim links = Screen.Open("DLUI")
            Assert.Contains(DirectCast(links.Field(Of Object)("_List"), DOLs), Function(l) l.Id = other.Id)
            Dim view = links.Find(Of ListView)("ListView1")
            For Each item As ListViewItem In view.Items
                item.Checked = True
            Next
            links.Run("Delete")
            Assert.True(DOL.Exists(other.DocId, "UFM#3"))
        End Sub

        <Fact>
        Public Sub The_document_settings_amended_through_their_screen_are_kept()
            Dim settings = Screen.Open("DMD")
            settings.Run("Amend")
            Dim box = settings.Find(Of TextBox)("MonitoringLocTextBox")
            box.Text = Path.Combine(Folder, "inbox")
            box.DataBindings(0).WriteValue()
            settings.Find(Of Button)("btnOK").Focus()
            settings.Find(Of Button)("btnOK").PerformClick()
            Assert.Equal(Path.Combine(Folder, "inbox"), DMD.GetDMD().MonitoringLoc)
        End Sub

        <Fact>
        Public Sub A_keyword_added_to_a_ticked_document_is_kept_beside_a_longer_one()
            Dim link = Upload("UFM#4")
            Dim document = DOC.GetDOC(link.DocId)
            document.Keywords = "taxes"
            document.Save()
            Dim links = Screen.Open("DQUI", bo:=New DQ_ParamsBag With {.Reference = "UFM#4", .TransType = "JE"})
            links.Find(Of ListView)("ListView1").Items(0).Checked = True
            DialogAnswer.Next(Of velvatix.UI.GetUserInputValue)(Sub(d)
                                                                    DialogAnswer.Find(Of TextBox)(d, "TextBox1").Text = "tax"
                                                                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                                                                End Sub)
            links.Run("AddKeyWord")
            Assert.Equal("taxes,tax", DOC.GetDOC(link.DocId).Keywords)
        End Sub

        ''' <summary>The links the list shows, by id.</summary>
        Private Shared Function Listed(links As Screen) As List(Of Integer)
            Return links.Find(Of ListView)("ListView1").Items.Cast(Of ListViewItem)().Select(Function(i) DirectCast(i.Tag, DOL).Id).ToList()
        End Function

        <Fact>
        Public Sub A_link_added_after_a_search_is_listed_once_the_search_is_cleared_after_a_refresh()
            Upload("UFM#6")
            Dim links = Screen.Open("DLUI")
            links.Find(Of SearchTextBox)("actTextBox").Text = "UFM#6"
            links.Run("Search")
            Dim added = Upload("UFM#7")
            links.Run("Refresh")
            links.Run("ClearSearch")
            Assert.Contains(added.Id, Listed(links))
        End Sub

        <Fact>
        Public Sub A_search_for_a_reference_with_a_bracket_lists_its_link()
            Dim link = Upload("UFM#8(")
            Dim links = Screen.Open("DLUI")
            links.Find(Of SearchTextBox)("actTextBox").Text = "UFM#8("
            links.Run("Search")
            Assert.Equal({link.Id}, Listed(links))
        End Sub
    End Class
End Namespace
