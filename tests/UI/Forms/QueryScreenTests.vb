Imports System.Data.SqlClient
Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Tests.Helper
Imports velvatix.UI

Namespace UI.Forms
    ''' <summary>
    ''' The query and report screens opened by their codes (entity UFM): a query designed on a
    ''' schema of the item master, saved, listed, run to a grid and to a report preview; the
    ''' templates listed and searched; a report definition kept; a template stored in the
    ''' database listed and deleted.
    ''' </summary>
    Public Class QueryScreenTests
        Implements IDisposable

        Friend Const Entity As String = "UFM"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                Execute("DELETE FROM velvatix_PB_IR WHERE DTB = @p0", Entity)
                For Each item In {"U1", "U2", "V1"}
                    Execute("INSERT INTO velvatix_PB_IR (DTB, ITEM_CODE, DESCRIPTN) VALUES (@p0, @p1, @p2)", Entity, item, "Item " & item)
                Next
                If QDA.KeyDuplicated("UFMITM") Then QDA.DeleteQDA("UFMITM")
                Dim schema = QDA.NewQDA("UFMITM")
                Dim table As New DBTable(DBTable.GetTableInfos("").First(Function(t) t.Code.Equals("velvatix_PB_IR", StringComparison.OrdinalIgnoreCase)), "")
                schema.Descriptn = "Items"
                schema.FieldText = table.MySchemaText("UFMITM")
                schema.FromText = table.MySourceText("UFMITM")
                schema.Save()
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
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

        ''' <summary>A query of the item codes, those beginning with the filter's text.</summary>
        Friend Shared Function ItemQuery(ByVal id As String, ByVal filter As String) As QD
            If QD.KeyDuplicated(id) Then QD.DeleteQD(id)
            Dim query = QD.NewQD(id)
            query.AnalQ0 = "UFMITM"
            query.Descriptn = "Items " & filter
            Dim code = QDLocalizer.GetDecorateTableByCode("UFMITM").First(Function(f) f.MyCode = "UFMITM\ITEM_CODE")
            query.AddSelectedField(New SQLBuilder.Field("", code.MyCode, code.Description, code.FType))
            query.AddFilter(New SQLBuilder.Field("", code.MyCode, code.Description, code.FType)).FilterFrom = filter
            Return query.Save()
        End Function

        <Fact>
        Public Sub A_query_saved_is_listed_and_runs_to_a_grid_and_to_a_report_preview()
            ItemQuery("UFMQ1", "U*")
            QDInfoList.InvalidateCache()

            Dim list = Screen.Open("QDL")
            Assert.Contains(list.All(Of ListView)().Single().Items.Cast(Of ListViewItem), Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(c) c.Text = "UFMQ1"))

            Dim result = Screen.Open("QDEX", bo:=QD.GetQD("UFMQ1"))
            Dim rows = DirectCast(result.Find(Of DataGridView)("GridEx1").DataSource, DataTable)
            Assert.Equal({"U1", "U2"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim).OrderBy(Function(c) c))
            Assert.Equal("QD:UFMQ1", result.Part.GetIdValue())

            Dim preview = Screen.Open("DGUI", bo:=QD.GetQD("UFMQ1"))
            Assert.Equal("UFMQ1", preview.Part.ExtendedDescriptn)
            Assert.NotNull(preview.Field(Of FlexCel.XlsAdapter.XlsFile)("_xls"))
        End Sub

        <Fact>
        Public Sub The_selection_screen_asks_the_querys_filters_and_the_analyser_its_fields()
            ItemQuery("UFMQ2", "V*")
            Dim selection = Screen.Open("QDSUI", bo:=QD.GetQD("UFMQ2"))
            Assert.Equal("V*", selection.Field(Of QD)("_QD").Filters(0).FilterFrom)

            Dim analyser = Screen.Open("ANALYSERUI", bo:=QD.GetQD("UFMQ2"))
            Dim grid = analyser.Find(Of ListView)("GridEx1")
            Assert.Equal(1, DirectCast(grid.DataSource, DataTable).Rows.Count)
            Assert.StartsWith("UFMQ2@" & Entity, analyser.Part.ExtendedDescriptn)
        End Sub

        <Fact>
        Public Sub A_reset_of_a_query_written_in_SQL_asks_its_parameters_again()
            Dim query = QD.NewQD("UFMQ9")
            query.SQLText = "SELECT ITEM_CODE FROM velvatix_PB_IR WHERE DTB = @DTB AND ITEM_CODE >= @FROM"
            Dim selection = Screen.Open("QDSUI", bo:=query)
            selection.Run("Reset")
            Assert.Equal({"##\FROM"}, selection.Field(Of QD)("_QD").Filters.Select(Function(f) f.MyCode))
        End Sub

        <Fact>
        Public Sub A_query_picked_in_the_run_list_opens_its_selection_screen()
            ItemQuery("UFMQ4", "U*")
            QDInfoList.InvalidateCache()
            Dim list = Screen.Open("RQ")
            Dim grid = list.All(Of ListView)().Single()
            grid.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(c) c.Text = "UFMQ4")).Selected = True
            Dim asked As String = Nothing
            DialogAnswer.Next(Of PartHostingForm)(Sub(window)
                                                      asked = DirectCast(DialogAnswer.Find(Of Panel)(window, "WP").Controls(0), QDSUI).ExtendedDescriptn
                                                      window.Close()
                                                  End Sub, onlyNew:=True)
            list.Run("Extract")
            Assert.Equal("Items U*", asked)
        End Sub

        <Fact>
        Public Sub The_analysers_tree_ticks_the_querys_fields_and_a_field_ticked_adds_its_column()
            ItemQuery("UFMQ5", "U*")
            Dim analyser = Screen.Open("ANALYSERUI", bo:=QD.GetQD("UFMQ5"))
            Dim nodes = analyser.Find(Of TreeView)("TreeView1").Nodes.Cast(Of TreeNode).ToList()
            Dim node = Function(code As String) nodes.First(Function(n) DirectCast(n.Tag, SQLBuilder.Field).Code = code)
            Assert.True(node("ITEM_CODE").Checked)
            Assert.False(node("DESCRIPTN").Checked)
            node("DESCRIPTN").Checked = True
            Dim columns = DirectCast(analyser.Find(Of ListView)("GridEx1").DataSource, DataTable).Columns
            Assert.Equal({"ITEM_CODE", "DESCRIPTN"}, columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper))
        End Sub

        <Fact>
        Public Sub A_report_of_data_handed_over_is_previewed_with_its_template_and_one_without_data_shows_nothing()
            Dim table As New DataTable("Lines")
            table.Columns.Add("Item")
            table.Rows.Add("U1")
            Dim preview = Screen.Open("DGUI", bo:=New RD_ParamsBag With {.RdCode = "UFMRD", .Data = table})
            Assert.Equal("UFMRD", preview.Part.ExtendedDescriptn)
            Assert.NotNull(preview.Field(Of FlexCel.XlsAdapter.XlsFile)("_xls"))

            Dim empty = Screen.Open("DGUI", bo:=New RD_ParamsBag With {.RdCode = "UFMRD"})
            Assert.Null(empty.Field(Of FlexCel.XlsAdapter.XlsFile)("_xls"))
        End Sub

        <Fact>
        Public Sub The_templates_are_listed_and_a_search_narrows_them()
            Dim folder = FlexcelRepository.GetTemplateFolder()
            IO.Directory.CreateDirectory(folder)
            For Each name In {"UFMA", "UFMB"}
                Dim xls As New FlexCel.XlsAdapter.XlsFile(True)
                xls.Save(IO.Path.Combine(folder, name & ".template.xls"))
            Next
            Dim view = Screen.Open("TV")
            Assert.Contains(DirectCast(view.Field(Of Object)("_List"), TemplateInfoList), Function(f) f.Name = "UFMA.template.xls")
            Dim search As New GetUserInputValue With {.DialogResult = DialogResult.OK}
            DialogAnswer.Find(Of TextBox)(search, "TextBox1").Text = "UFMB"
            view.Part.DialogClosed(search, New FormClosingEventArgs(CloseReason.UserClosing, False))
            Assert.Equal({"UFMB.template.xls"}, DirectCast(view.Field(Of Object)("_List"), TemplateInfoList).Select(Function(f) f.Name))
        End Sub

        <Fact>
        Public Sub A_second_search_of_the_templates_looks_through_them_all()
            Dim folder = FlexcelRepository.GetTemplateFolder()
            IO.Directory.CreateDirectory(folder)
            For Each name In {"UFMC", "UFMD"}
                Call New FlexCel.XlsAdapter.XlsFile(True).Save(IO.Path.Combine(folder, name & ".template.xls"))
            Next
            Dim view = Screen.Open("TV")
            For Each wanted In {"UFMC", "UFMD"}
                Dim search As New GetUserInputValue With {.DialogResult = DialogResult.OK}
                DialogAnswer.Find(Of TextBox)(search, "TextBox1").Text = wanted
                view.Part.DialogClosed(search, New FormClosingEventArgs(CloseReason.UserClosing, False))
            Next
            Assert.Equal({"UFMD.template.xls"}, DirectCast(view.Field(Of Object)("_List"), TemplateInfoList).Select(Function(f) f.Name))
        End Sub

        <Fact>
        Public Sub A_report_definition_is_kept_through_its_screen()
            If RD.KeyDuplicated("UFMRDK") Then RD.DeleteRD("UFMRDK")
            Dim definition = Screen.Open("RD")
            definition.Run("Create")
            definition.Find(Of TextBox)("ReportDefinitionTextBox").Text = "UFMRDK"
            definition.Find(Of Button)("btnOK").Focus()
            definition.Find(Of Button)("btnOK").PerformClick()
            For Each entry In {({"DescriptnTextBox", "Invoice"}), ({"LayoutTypeTextBox", "SL"}), ({"OutputFormatTextBox1", "X"})}
                Dim box = definition.Find(Of TextBox)(entry(0))
                box.Text = entry(1)
                box.DataBindings(0).WriteValue()
            Next
            definition.Find(Of Button)("btnOK").Focus()
            definition.Find(Of Button)("btnOK").PerformClick()
            Dim kept = RD.GetRD("UFMRDK")
            Assert.Equal({"Invoice", "SL", "X"}, {kept.Descriptn, kept.LayoutType, kept.OutputFormat})
            Assert.Equal("SL", RDInfoList.GetRDInfo("UFMRDK").LayoutType)
        End Sub

        <Fact>
        Public Sub A_report_definitions_template_is_uploaded_and_downloaded_through_its_screen()
            If Not RD.KeyDuplicated("UFMRDT") Then RD.NewRD("UFMRDT").Save()
            Dim source = IO.Path.Combine(IO.Path.GetTempPath, "UFMRDT.xls")
            Dim sheet As New FlexCel.XlsAdapter.XlsFile(True)
            sheet.SetCellValue(1, 1, 1, "Uploaded")
            sheet.Save(source)
            Dim definition = Screen.Open("RD")
            definition.Run("Examine")
            definition.Find(Of TextBox)("ReportDefinitionTextBox").Text = "UFMRDT"
            definition.Find(Of Button)("btnOK").Focus()
            definition.Find(Of Button)("btnOK").PerformClick()
            Assert.Contains("Upload", definition.Find(Of ActionBar)("ActionBar1").Cmds)

            Dim template = FlexcelRepository.GetTemplateName("UFMRDT")
            IO.File.Delete(template)
            PartScreens.UploadNext(source)
            Screen.Answer(True)
            definition.Run("Upload")
            Assert.True(IO.File.Exists(template))

            Call New FlexcelRepository().UploadFile(template)
            Dim downloaded = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", "UFMRDT.xls")
            IO.File.Delete(downloaded)
            definition.Run("Download")
            Dim back As New FlexCel.XlsAdapter.XlsFile()
            back.Open(downloaded)
            Assert.Equal("Uploaded", back.GetCellValue(1, 1, 1, 0))
        End Sub

        <Fact>
        Public Sub A_query_amended_by_its_owner_in_the_designer_is_kept()
            ItemQuery("UFMQ3", "U*")
            Dim designer = Screen.Open("QD")
            designer.Run("Examine")
            designer.Find(Of TextBox)("QdIdTextBox").Text = "UFMQ3"
            designer.Find(Of Button)("btnOK").Focus()
            designer.Find(Of Button)("btnOK").PerformClick()
            designer.Run("Amend")
            Dim box = designer.Find(Of TextBox)("DescriptnTextBox")
            box.Text = "Items amended"
            box.DataBindings(0).WriteValue()
            designer.Find(Of Button)("btnOK").Focus()
            designer.Find(Of Button)("btnOK").PerformClick()
            Assert.Equal("Items amended", QD.GetQD("UFMQ3").Descriptn)
        End Sub

        <Fact>
        Public Sub The_expression_builders_help_button_shows_the_expression_syntax()
            ItemQuery("UFMQ6", "U*")
            Dim designer = Screen.Open("QD")
            designer.Run("Examine")
            designer.Find(Of TextBox)("QdIdTextBox").Text = "UFMQ6"
            designer.Find(Of Button)("btnOK").Focus()
            designer.Find(Of Button)("btnOK").PerformClick()
            designer.Run("Amend")
            Dim help As String = Nothing
            DialogAnswer.Next(Of ExpressionBuilder)(
                Sub(builder)
                    Dim helpButton = TryCast(DialogAnswer.Find(Of HeaderedPanel)(builder, "Expression").Header, Button)
                    If helpButton IsNot Nothing Then
                        DialogAnswer.Next(Of ConfirmDialog)(
                            Sub(d)
                                help = DialogAnswer.Find(Of TextBox)(d, "Caption").Text
                                DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                            End Sub)
                        helpButton.PerformClick()
                    End If
                    builder.Close()
                End Sub)
            designer.Find(Of Button)("btnUDO").PerformClick()
            Assert.Contains("If(condition,TrueValue,FalseValue)", help)
        End Sub

        <Fact>
        Public Sub A_query_schema_created_through_its_screen_is_kept()
            If QDA.KeyDuplicated("UFMQDA") Then QDA.DeleteQDA("UFMQDA")
            Dim schema = Screen.Open("QDADD")
            schema.Run("Create")
            schema.Find(Of TextBox)("SchemaIdKryptonTextBox").Text = "UFMQDA"
            schema.Find(Of Button)("btnOK").Focus()
            schema.Find(Of Button)("btnOK").PerformClick()
            Dim box = schema.Find(Of TextBox)("DescriptnKryptonTextBox")
            box.Text = "Items again"
            box.DataBindings(0).WriteValue()
            schema.Find(Of Button)("btnOK").Focus()
            schema.Find(Of Button)("btnOK").PerformClick()
            Assert.Equal("Items again", QDA.GetQDA("UFMQDA").Descriptn)
        End Sub

        <Fact>
        Public Sub The_report_templates_stored_are_listed_and_one_deleted_from_its_screen()
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath, "ufm-tvdb")
            IO.Directory.CreateDirectory(folder)
            Dim file = IO.Path.Combine(folder, "UFMTV.xls")
            Call New FlexCel.XlsAdapter.XlsFile(True).Save(file)
            Call New FlexcelRepository().UploadFile(file)

            Dim templates = Screen.Open("TVDB")
            Dim grid = templates.Find(Of DataGridView)("GridEX1")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) DirectCast(r.DataBoundItem, TMPLInfo).TemplateCode = "UFMTV")
            grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            templates.Run("Delete")
            Assert.False(New FlexcelRepository().DataExists("UFMTV"))
            Assert.DoesNotContain(DirectCast(templates.Field(Of Object)("_List"), TMPLInfoList), Function(t) t.TemplateCode = "UFMTV")
        End Sub

        <Fact>
        Public Sub A_word_template_stored_is_downloaded_from_the_templates_screen()
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath, "ufm-tvdb")
            IO.Directory.CreateDirectory(folder)
            Dim file = IO.Path.Combine(folder, "UFMTW.rtf")
            IO.File.WriteAllText(file, "{\rtf1\ansi Stored\par}")
            Call New RtfRepository().UploadFile(file)

            Dim templates = Screen.Open("TVDB")
            Dim grid = templates.Find(Of DataGridView)("GridEX1")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) DirectCast(r.DataBoundItem, TMPLInfo).TemplateCode = "UFMTW")
            grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            Dim downloaded = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", "UFMTW.rtf")
            IO.File.Delete(downloaded)
            templates.Run("Download")
            Assert.Equal("{\rtf1\ansi Stored\par}", IO.File.ReadAllText(downloaded))
        End Sub
    End Class
End Namespace
