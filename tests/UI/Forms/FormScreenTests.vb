Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports NPOI.HSSF.UserModel
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Tests.Helper
Imports velvatix.UI.Forms

Namespace UI.Forms
    ''' <summary>
    ''' The user forms opened by their codes (entity UFM): form UFMF's workbook (cells Reference and
    ''' DocValue1 the user fills, Twice a formula the user may overwrite, a check refusing a
    ''' document without a reference) filled on
    ''' FORMUI and saved as a document, listed, opened again; the same form on FORMUC.
    ''' </summary>
    Public Class FormScreenTests
        Implements IDisposable

        Private Const Entity As String = QueryScreenTests.Entity
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then
                DBO.VerifyAndRepair_CurrentEntity()
                QueryScreenTests.Execute("DELETE FROM velvatix_PFD WHERE DTB = @p0", Entity)
                If PBF.KeyDuplicated("UFMF") Then PBF.DeletePBF("UFMF")
                Dim form = PBF.NewPBF("UFMF")
                form.Descriptn = "Expense claim"
                form.FormFormat = "X"
                form.ReportTemplate = "UFMF"
                form.ValidationRange = "Checks"
                form.Save()
                PBFInfoList.InvalidateCache()
                SaveTemplate()
                SaveLayout()
            End If
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        ''' <summary>B2 Reference, B3 DocValue1 and B4 Twice (=B3*2) open to the user; Checks (A5:B6) flags E while B2 is empty.</summary>
        Private Shared Sub SaveTemplate(Optional change As Action(Of HSSFWorkbook) = Nothing)
            Dim book As New HSSFWorkbook()
            Dim sheet = book.CreateSheet("Form")
            Dim open = book.CreateCellStyle()
            open.IsLocked = False
            For r = 0 To 6
                sheet.CreateRow(r).Height = 300
            Next
            sheet.GetRow(1).CreateCell(0).SetCellValue("Reference")
            sheet.GetRow(1).CreateCell(1).CellStyle = open
            sheet.GetRow(2).CreateCell(0).SetCellValue("Amount")
            sheet.GetRow(2).CreateCell(1).CellStyle = open
            sheet.GetRow(3).CreateCell(0).SetCellValue("Twice")
            sheet.GetRow(3).CreateCell(1).SetCellFormula("B3*2")
            sheet.GetRow(3).GetCell(1).CellStyle = open
            sheet.GetRow(4).CreateCell(0).SetCellValue("Flag")
            sheet.GetRow(4).CreateCell(1).SetCellValue("Message")
            sheet.GetRow(5).CreateCell(0).SetCellFormula("IF(B2="""",""E"","""")")
            sheet.GetRow(5).CreateCell(1).SetCellValue("A claim needs its reference")
            For Each name In {New String() {"Reference", "Form!$B$2"}, New String() {"DocValue1", "Form!$B$3"}, New String() {"Twice", "Form!$B$4"}, New String() {"Checks", "Form!$A$5:$B$6"}}
                Dim defined = book.CreateName()
                defined.NameName = name(0)
                defined.RefersToFormula = name(1)
            Next
            If change IsNot Nothing Then change(book)
            Dim folder = FlexcelRepository.GetTemplateFolder()
            IO.Directory.CreateDirectory(folder)
            Using fs As New IO.FileStream(IO.Path.Combine(folder, "UFMF.template.xls"), IO.FileMode.Create)
                book.Write(fs)
            End Using
            FlexelReporter.InvalidateTemplateCached("UFMF")
        End Sub

        ''' <summary>The layout the form's designer saves: the root group holding the Reference cell's editor.</summary>
        Private Shared Sub SaveLayout(Optional change As Action(Of XElement) = Nothing)
            Dim items = <XtraSerializer version="1.0" application="DataLayoutControl">
                            <property name="Items" iskey="true" value="2">
                                <property name="Item1" isnull="true" iskey="true">
                                    <property name="TypeName">LayoutGroup</property>
                                    <property name="Name">Root</property>
                                    <property name="Visibility">Always</property>
                                    <property name="Location">0, 0</property>
                                    <property name="Size">400, 60</property>
                                </property>
                                <property name="Item2" isnull="true" iskey="true">
                                    <property name="TypeName">LayoutControlItem</property>
                                    <property name="Name">lciReference</property>
                                    <property name="ParentName">Root</property>
                                    <property name="Visibility">Always</property>
                                    <property name="Location">0, 0</property>
                                    <property name="Size">400, 30</property>
                                    <property name="TextVisible">false</property>
                                </property>
                            </property>
                        </XtraSerializer>
            If change IsNot Nothing Then change(items)
            Dim layouts As New LayoutRepository()
            layouts.ResetLayout("PBF:UFMF")
            layouts.UploadLayout("PBF:UFMF", <layout><form_layout><%= items.ToString() %></form_layout></layout>.ToString())
        End Sub

        Private Shared Function Documents() As List(Of PFDInfo)
            Return PFDInfoList.GetPFDInfoListByQd(QDFactory.BuildPFD_Inquiry("UFMF")).Cast(Of PFDInfo).ToList
        End Function

        <Fact>
        Public Sub A_form_filled_on_its_workbook_is_saved_as_a_document_listed_and_opened_again()
            Dim form = Screen.Open("USERFORM", "UFMF")
            Screen.Type(form.Find(Of TextBox)("s1_r2_c2"), "UFM-R1")
            Screen.Type(form.Find(Of TextBox)("s1_r3_c2"), "42")
            Screen.Answer(True)
            form.Run("SaveForm")
            Dim saved = Documents().Single(Function(d) d.Reference = "UFM-R1")
            Assert.Equal(42D, saved.DocValue1)
            Assert.Equal(saved.FormDataId, form.Field(Of Integer)("_formDataId"))

            Dim list = Screen.Open("FORM:UFMF")
            Assert.Contains(DirectCast(list.Field(Of Object)("_List"), PFDInfoList).Cast(Of PFDInfo), Function(d) d.FormDataId = saved.FormDataId)

            Dim again = Screen.Open("FORM", CStr(saved.FormDataId))
            Assert.Equal("UFM-R1", again.Find(Of TextBox)("s1_r2_c2").Text)
            Assert.Equal("UFMF:" & saved.FormDataId, again.Part.ExtendedDescriptn)
        End Sub

        <Fact>
        Public Sub A_document_the_forms_checks_flag_as_an_error_is_not_saved()
            Dim before = Documents().Count
            Dim form = Screen.Open("PBSFORM", "UFMF")
            Screen.Type(form.Find(Of TextBox)("s1_r3_c2"), "7")
            form.Run("SaveForm")
            Assert.Equal(before, Documents().Count)
            Assert.Equal(0, form.Field(Of Integer)("_formDataId"))
            Assert.Contains("A claim needs its reference", form.Message)
        End Sub

        <Fact>
        Public Sub A_number_typed_into_a_blank_cell_reaches_the_workbook_as_a_number_and_a_text_as_text()
            Dim form = Screen.Open("USERFORM", "UFMF")
            Screen.Type(form.Find(Of TextBox)("s1_r3_c2"), "5")
            Screen.Type(form.Find(Of TextBox)("s1_r2_c2"), "UFM-R5")
            Dim book = DirectCast(CallByName(form.Field(Of Object)("_xlsModel"), "GetXls", CallType.Method), FlexCel.XlsAdapter.XlsFile)
            Assert.Equal({5.0, "UFM-R5"}, {book.GetCellValue(1, 3, 2, 0), book.GetCellValue(1, 2, 2, 0)})
        End Sub

        <Fact>
        Public Sub A_document_printed_from_its_form_is_saved_as_a_pdf_of_its_own_name()
            Dim form = Screen.Open("USERFORM", "UFMF")
            Screen.Type(form.Find(Of TextBox)("s1_r2_c2"), "UFM-R6")
            Screen.Answer(True)
            form.Run("SaveForm")
            Dim saved = Documents().Single(Function(d) d.Reference = "UFM-R6")
            Dim pdf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", "UFMF#" & saved.FormDataId & ".pdf")
            IO.File.Delete(pdf)
            Dim again = Screen.Open("FORM", CStr(saved.FormDataId))
            DialogAnswer.Next(Of Global.velvatix.UI.PartHostingForm)(Sub(window)
                                                      DialogAnswer.Find(Of Global.velvatix.UI.ActionBar)(window, "ActionBar1").RunCommand("SaveAsPdf")
                                                      window.Close()
                                                  End Sub, onlyNew:=True)
            again.Run("Print")
            Assert.True(IO.File.Exists(pdf))
        End Sub

        <Fact>
        Public Sub The_layout_form_shows_an_editor_for_each_named_cell()
            Dim form = Screen.Open("FORM45", "UFMF")
            Dim userForm = form.Field(Of UserForm)("_userform")
            Assert.IsType(Of XlsUserForm)(userForm)
            Assert.Contains(form.All(Of Control)().OfType(Of IpbsEditor)(), Function(e) e.GetValueID() = "Reference")
            Assert.Equal("FORM45:UFMF", form.Part.GetIdValue())
        End Sub

        <Fact>
        Public Sub A_formula_cell_the_user_clears_takes_its_formula_back()
            Try
                SaveLayout(Sub(items)
                               Dim list = items.Elements().Single(Function(p) p.@name = "Items")
                               list.@value = "4"
                               For Each cell In {"DocValue1", "Twice"}
                                   Dim item = New XElement(list.Elements().Single(Function(p) p.@name = "Item2"))
                                   item.@name = "Item" & (list.Elements().Count() + 1)
                                   item.Elements().Single(Function(p) p.@name = "Name").Value = "lci" & cell
                                   list.Add(item)
                               Next
                           End Sub)
                Dim form = Screen.Open("FORM45", "UFMF")
                Dim editors = form.All(Of velvatixButtonEdit)()
                editors.Single(Function(e) e.GetValueID() = "Twice").Text = String.Empty
                editors.Single(Function(e) e.GetValueID() = "DocValue1").Text = "4"
                Assert.Equal("8", Global.velvatix.UI.XlsExtensions.ReadCell(form.Field(Of XlsUserForm)("_userform").GetXLS(), 1, 2, 4))
            Finally
                SaveLayout()
            End Try
        End Sub

        <Fact>
        Public Sub A_combo_whose_lookup_tag_changes_shows_its_cells_value_in_the_list_it_loads()
            For Each q In {New String() {"UFMFL1", "SELECT 'B2' AS CODE"}, New String() {"UFMFL2", "SELECT 'B1' AS CODE UNION ALL SELECT 'B2'"}}
                If QD.KeyDuplicated(q(0)) Then QD.DeleteQD(q(0))
                Dim query = QD.NewQD(q(0))
                query.SQLText = q(1)
                query.Save()
            Next
            Try
                SaveTemplate(Sub(book)
                                 Dim sheet = book.GetSheet("Form")
                                 sheet.GetRow(6).CreateCell(1).SetCellValue("UFMFL1")
                                 sheet.CreateRow(7).CreateCell(1).SetCellValue("B2")
                                 Dim note = sheet.CreateDrawingPatriarch().CreateCellComment(New HSSFClientAnchor())
                                 note.String = New HSSFRichTextString("lanletec:ComboBox?tag=[Query]")
                                 sheet.GetRow(7).GetCell(1).CellComment = note
                                 For Each cell In {sheet.GetRow(6).GetCell(1), sheet.GetRow(7).GetCell(1)}
                                     cell.CellStyle = sheet.GetRow(1).GetCell(1).CellStyle
                                     Dim defined = book.CreateName()
                                     defined.NameName = If(cell.RowIndex = 6, "Query", "Account")
                                     defined.RefersToFormula = "Form!$B$" & (cell.RowIndex + 1)
                                 Next
                             End Sub)
                SaveLayout(Sub(items)
                               Dim list = items.Elements().Single(Function(p) p.@name = "Items")
                               list.@value = "4"
                               For Each cell In {"Query", "Account"}
                                   Dim item = New XElement(list.Elements().Single(Function(p) p.@name = "Item2"))
                                   item.@name = "Item" & (list.Elements().Count() + 1)
                                   item.Elements().Single(Function(p) p.@name = "Name").Value = "lci" & cell
                                   list.Add(item)
                               Next
                           End Sub)
                Dim form = Screen.Open("FORM45", "UFMF")
                form.All(Of velvatixButtonEdit)().Single(Function(e) e.GetValueID() = "Query").Text = "UFMFL2"
                Assert.Equal("B2", form.All(Of velvatixCombo)().Single().Value)
            Finally
                SaveTemplate()
                SaveLayout()
            End Try
        End Sub

        <Fact>
        Public Sub A_layout_saved_without_the_items_visibility_still_shows_their_editors()
            Try
                SaveLayout(Sub(items) items...<property>.Where(Function(p) p.@name = "Visibility").Remove())
                Dim form = Screen.Open("FORM45", "UFMF")
                Assert.Contains(form.All(Of Control)().OfType(Of IpbsEditor)(), Function(e) e.GetValueID() = "Reference")
            Finally
                SaveLayout()
            End Try
        End Sub

        <Fact>
        Public Sub A_captions_icon_takes_its_own_width_and_leaves_the_caption_beside_it()
            Dim icon As String
            Using bmp As New Drawing.Bitmap(16, 16), ms As New IO.MemoryStream()
                bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
                icon = Convert.ToBase64String(ms.ToArray())
            End Using
            Try
                SaveLayout(Sub(items)
                               Dim item = items...<property>.Single(Function(p) p.@name = "Item2")
                               item.Elements().Single(Function(p) p.@name = "TextVisible").Value = "true"
                               item.Add(<property name="Text">Reference</property>,
                                        <property name="Image"><%= icon %></property>, <property name="ImageToTextDistance">4</property>)
                           End Sub)
                Dim form = Screen.Open("FORM45", "UFMF")
                Dim image = form.Find(Of Label)("labelImage__lciReference")
                Dim caption = form.Find(Of Label)("label__lciReference")
                Assert.Equal(20, image.Width)
                Assert.True(image.Right <= caption.Left)
            Finally
                SaveLayout()
            End Try
        End Sub
    End Class
End Namespace
