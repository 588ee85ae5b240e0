Imports System.IO
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.DM
Imports velvatix.Tests.Helper

Namespace DM
    ''' <summary>
    ''' velvatix.BO.DM on the database (the SQL Server stand-in, entity SQ1) and on files under
    ''' HOME: document settings, documents stored from files, their links to references.
    ''' </summary>
    Public Class DocumentTests
        Implements IDisposable

        Private Const Entity As String = "SQ1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        Private Shared ReadOnly Storage As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "SQ1-documents")
        Private Shared ReadOnly Incoming As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "SQ1-incoming")

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                For Each table In {"velvatix_DMD", "velvatix_DOC", "velvatix_DOL"}
                    Queries.QueryTests.Execute("DELETE FROM " & table & " WHERE DTB = @p0", Entity)
                Next
                DOCInfoList.InvalidateCache()
                DOLInfoList.InvalidateCache()
                If Directory.Exists(Storage) Then Directory.Delete(Storage, True)
                Directory.CreateDirectory(Incoming)
                Dim settings = DMD.NewDMD()
                settings.StorageLoc = Storage
                settings.ClearSource = True
                settings.Save()
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Function NewFile(ByVal name As String, ByVal text As String) As String
            Dim fileName = Path.Combine(Incoming, name)
            File.WriteAllText(fileName, text)
            Return fileName
        End Function

        Private Shared Function Link(ByVal docId As Integer, ByVal reference As String) As DOL
            Dim item = DOL.NewDOL(True)
            item.DocId = docId
            item.Reference = reference
            item.TransType = "JE"
            Return item.Save()
        End Function

        <Fact>
        Public Sub DMD_saved_fetched_and_changed_and_its_settings_in_force_follow()
            Assert.True(DMD.Exists())
            Dim settings = DMD.GetDMD()
            Assert.Equal(Storage, settings.StorageLoc)
            Assert.True(settings.ClearSource)
            settings.MonitoringLoc = Incoming
            settings.LAReference = "JE#[JrnalNo]"
            settings.Save()
            Assert.Equal({Incoming, "JE#[JrnalNo]"}, {DMD.GetDMDInfo().MonitoringLoc, DMD.GetDMD().LAReference})
            Using New ClientContextScope("DTB", "SQ0")
                Assert.False(DMD.Exists())
                Assert.EndsWith("Documents", DMD.GetDMDInfo().StorageLoc)
            End Using
        End Sub

        <Fact>
        Public Sub A_file_submitted_becomes_a_stored_document_linked_found_counted_and_unlinked()
            Dim source = NewFile("invoice.txt", "first")
            Dim id = DOC.SubmitFile(source, False, True)
            Assert.False(File.Exists(source))
            Dim document = DOC.GetDOC(id)
            Assert.False(document.IsNew)
            Assert.Equal(Path.Combine(Storage, "invoice.txt"), document.Url)
            document.Keywords = "tax"
            document.Save()
            Assert.Equal("tax", DOC.GetDOC(id).Keywords)
            Dim docLink = Link(id, "JE#1")
            Assert.True(docLink.Id > 0)
            Assert.Equal("TESTER", docLink.LinkedBy)
            Assert.True(DOL.Exists(id, "JE#1"))
            Assert.Equal(1, DOLs.GetNumberOfDOLs_ByReference("JE#1"))
            Dim listed = DOLs.GetDOLs("SELECT * FROM velvatix_DOL WHERE DTB = 'SQ1' AND REFERENCE = 'JE#1'")
            Assert.Equal(docLink.Id, DOLs.GetDOLs("SELECT * FROM velvatix_DOL WHERE DTB = @DTB AND REFERENCE = @REFERENCE", "JE#1").Single().Id)
            Assert.Equal("first", File.ReadAllText(listed.Single().GetDocURL))
            Assert.Equal(1, DOL.DeleteRange({docLink.Id}))
            Assert.Equal(0, DOLs.GetNumberOfDOLs_ByReference("JE#1"))
        End Sub

        <Fact>
        Public Sub A_file_of_a_stored_name_replaces_it_when_overwriting_and_is_kept_beside_it_otherwise()
            Dim first = DOC.SubmitFile(NewFile("report.txt", "v1"), False, False)
            Assert.Equal(first, DOC.SubmitFile(NewFile("report.txt", "v2"), True, False))
            Assert.Equal("v2", File.ReadAllText(DOC.GetDOC(first).Url))
            Dim second = DOC.SubmitFile(NewFile("report.txt", "v3"), False, False)
            Assert.NotEqual(first, second)
            Assert.Equal("v2", File.ReadAllText(DOC.GetDOC(first).Url))
            Assert.Equal("v3", File.ReadAllText(DOC.GetDOC(second).Url))
            Assert.True(File.Exists(Path.Combine(Incoming, "report.txt")))
        End Sub

        <Fact>
        Public Sub Files_uploaded_for_references_are_linked_to_each_once_and_repeated_links_are_cleared()
            Dim stored = DOC.SubmitFile(New Dictionary(Of String, String) From {{"JE", "JE#7"}, {"PO", "PO#3"}},
                                        New List(Of String) From {NewFile("a.txt", "a"), NewFile("b.txt", "b"), Path.Combine(Incoming, "missing.txt")})
            Assert.Equal(2, stored.Count)
            Assert.Equal(2, DOLs.GetNumberOfDOLs_ByReference("JE#7"))
            Assert.Equal(2, DOLs.GetNumberOfDOLs_ByReference("PO#3"))
            Dim docId = DOLs.GetDOLs("SELECT * FROM velvatix_DOL WHERE DTB = 'SQ1' AND REFERENCE = 'PO#3'")(0).DocId
            Link(docId, "PO#3")
            Dim removed As String = Nothing
            DOLs.ClearDuplicatedLink(removed)
            Assert.Equal("PO#3", removed)
            Assert.Equal(2, DOLs.GetNumberOfDOLs_ByReference("PO#3"))
            DOLs.ClearDuplicatedLink(removed)
            Assert.Equal("NoDub", removed)
        End Sub

        <Fact>
        Public Sub A_link_needs_a_reference_and_a_document()
            Dim item = DOL.NewDOL(False)
            Assert.Equal({"DocId", "Reference"}, item.BrokenRulesCollection.Select(Function(r) r.Property).OrderBy(Function(p) p))
            item.Reference = "JE#9"
            Assert.Throws(Of Csla.Validation.ValidationException)(Sub() item.Save())
            Assert.Equal(String.Empty, item.LinkedBy)
        End Sub

        <Fact>
        Public Sub A_data_table_is_described_as_stored_and_an_unknown_one_by_its_code()
            Call New RFMSCRepository("TBD").SaveToRepositoryWithLookup("RATES", "<x/>", False, "Exchange rates")
            TBDInfoList.InvalidateCache()
            Assert.Equal("Exchange rates", TBDInfoList.GetDescription("rates"))
            Assert.Equal("NOSUCH", TBDInfoList.GetDescription("NOSUCH"))
        End Sub
    End Class
End Namespace
