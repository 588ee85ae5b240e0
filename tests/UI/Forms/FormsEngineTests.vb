Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Imports velvatix.UI
Imports velvatix.UI.Forms

Namespace UI.Forms
    ''' <summary>
    ''' The forms engine's rules on a workbook made here: what a user form reads and writes through
    ''' XlsExtensions, its validation range's flags, rows added after a sample and deleted; the
    ''' radio and progress editors' values.
    ''' </summary>
    Public Class FormsEngineTests

        ''' <summary>A2 Qty 3, B2 =A2*2 (named Total), a table A4:B6 whose row 5 is the sample, Checks D1:E4.</summary>
        Private Shared Function Workbook() As XlsFile
            Dim xls As New XlsFile(True)
            xls.SetCellValue(1, 2, 1, 3)
            xls.SetCellValue(1, 2, 2, New TFormula("=A2*2"))
            xls.SetCellValue(1, 5, 1, 1)
            xls.SetCellValue(1, 5, 2, New TFormula("=A5+1"))
            xls.SetCellValue(1, 6, 1, "end")

            xls.SetCellValue(1, 1, 4, "Flag") : xls.SetCellValue(1, 1, 5, "Message")
            xls.SetCellValue(1, 2, 4, "E") : xls.SetCellValue(1, 2, 5, "Total too small")
            xls.SetCellValue(1, 3, 4, "W") : xls.SetCellValue(1, 3, 5, "Check the quantity")
            xls.SetCellValue(1, 4, 4, "") : xls.SetCellValue(1, 4, 5, "Fine")
            xls.SetNamedRange(New TXlsNamedRange("Total", 1, 2, 2, 2, 2, "=Sheet1!$B$2"))
            xls.SetNamedRange(New TXlsNamedRange("Checks", 1, 1, 4, 4, 5, "=Sheet1!$D$1:$E$4"))
            xls.Recalc()
            Return xls
        End Function

        <Fact>
        Public Sub A_forms_one_cell_names_give_their_values_and_take_new_ones()
            Dim xls = Workbook()
            Assert.Equal("6", xls.GetSingleNameRange2Dic()("total"))
            Dim copy = xls.CloneXls()
            xls.WriteCellValue("Total", 9)
            xls.WriteCellValue("NoSuchName", 1)
            Assert.Equal({"9", "6"}, {xls.ReadCell(1, 2, 2), copy.ReadCell(1, 2, 2)})
            Assert.Equal({"Checks", "Total"}, xls.GetNames.OrderBy(Function(n) n))
        End Sub

        <Fact>
        Public Sub The_validation_range_gives_its_errors_and_warnings_and_no_range_gives_none()
            Dim rules = Workbook().ReadValidationRange("Checks")
            Assert.Equal({"Total too small", "Check the quantity"}, rules.Select(Function(r) r.Description))
            Assert.Equal(New Csla.Validation.RuleSeverity() {Csla.Validation.RuleSeverity.Error, Csla.Validation.RuleSeverity.Warning}, rules.Select(Function(r) r.Severity).ToArray())
            Assert.Empty(Workbook().ReadValidationRange(""))
            Assert.Empty(Workbook().ReadValidationRange("NoSuchRange"))
        End Sub

        <Fact>
        Public Sub A_row_added_copies_the_sample_rows_formula_and_a_row_deleted_moves_the_rest_up()
            Dim xls = Workbook()
            xls.InsertRows(5, 5)
            xls.SetCellValue(1, 6, 1, 10)
            xls.Recalc()
            Assert.Equal("11", xls.ReadCell(1, 2, 6))
            Assert.Equal("end", xls.ReadCell(1, 1, 7))
            xls.DeleteRows(6)
            Assert.Equal("end", xls.ReadCell(1, 1, 6))
        End Sub

        Private Shared Function Cell(ByVal text As String, ByVal kind As String) As CellInfo
            Dim xls As New XlsFile(True)
            xls.SetCellValue(1, 1, 1, text)
            xls.SetNamedRange(New TXlsNamedRange("Choice", 1, 1, 1, 1, 1, "=Sheet1!$A$1"))
            Dim info = New XlsInfoReader(xls, False).ReadCellInfo("Choice")
            info.GetType().GetField("_controlType", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(info, [Enum].Parse(GetType(CtrlType), kind))
            info._items = {New velvatix.BO.SimpleInfo With {._Code = "A", ._Description = "Alpha"}, New velvatix.BO.SimpleInfo With {._Code = "B", ._Description = "Beta"}}
            Return info
        End Function

        <Fact>
        Public Sub A_radio_editor_checks_the_option_of_its_value_and_an_unknown_value_none()
            Dim item = velvatixEditorFactory.BuildLayoutControlItem(Cell("B", "Radio"))
            Assert.IsType(Of velvatixRadioLayoutItem)(item)
            Dim radio = DirectCast(item.Control, velvatixRadio)
            Assert.Equal({"Alpha", "Beta"}, radio.Controls.Cast(Of RadioButton).Select(Function(r) r.Text))
            Assert.Equal("B", radio.Value)
            radio.Value = "a"
            Assert.Equal("A", radio.Value)
            radio.Value = "Z"
            Assert.Equal(String.Empty, radio.Value)
        End Sub

        <Fact>
        Public Sub A_progress_editor_shows_a_fraction_or_a_percentage_within_0_and_100()
            Dim bar = DirectCast(velvatixEditorFactory.BuildLayoutControlItem(Cell("0.4", "ProgressBar")).Control, velvatixProgress)
            Assert.Equal("40", bar.Value)
            bar.Value = "75%"
            Assert.Equal("75", bar.Value)
            bar.Value = "250"
            Assert.Equal("100", bar.Value)
            Assert.False(bar.Editable)
        End Sub
    End Class
End Namespace
