Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports velvatix.BO.Forms

Namespace UserForms
    ''' <summary>
    ''' velvatix.BO.Forms on a form workbook made here: a panel of three controls (a combo box its
    ''' comment defines, an amount, a locked note), a table of lines and a picture.
    ''' </summary>
    Public Class FormWorkbookTests

        Private Shared Function Workbook() As XlsFile
            Dim book As New HSSFWorkbook()
            Dim sheet = book.CreateSheet("Form")
            sheet.SetColumnWidth(0, 10 * 256)
            sheet.SetColumnWidth(1, 20 * 256)
            Dim open = book.CreateCellStyle()
            open.IsLocked = False
            Dim amount = book.CreateCellStyle()
            amount.IsLocked = False
            amount.DataFormat = book.CreateDataFormat().GetFormat("#,##0.00")
            Dim factory = book.GetCreationHelper()
            Dim drawing = sheet.CreateDrawingPatriarch()
            Dim comment As Action(Of ICell, String) =
                Sub(cell, text)
                    Dim note = drawing.CreateCellComment(factory.CreateClientAnchor())
                    note.String = factory.CreateRichTextString(text)
                    cell.CellComment = note
                End Sub
            For r = 0 To 9
                sheet.CreateRow(r).Height = 300
            Next
            Dim account = sheet.GetRow(1).CreateCell(1)
            account.SetCellValue("A")
            account.CellStyle = open
            comment(account, "lanletec:ComboBox?lookup=CA&items=A:Alpha|B:Beta&Caption=Account&tab=2&f_ANAL_A0=X&new=CA")
            Dim value = sheet.GetRow(2).CreateCell(1)
            value.SetCellValue(12.5)
            value.CellStyle = amount
            comment(value, "lanletec:TextBox?regex=^\d+(\.\d+)?$&errortitle=Amount")
            sheet.GetRow(3).CreateCell(1).SetCellValue("Hello")
            comment(sheet.GetRow(3).GetCell(1), "Ask the manager")
            sheet.GetRow(3).ZeroHeight = True
            For Each header In {"Item", "Qty", "Done"}.Select(Function(h, i) New With {h, i})
                sheet.GetRow(6).CreateCell(header.i).SetCellValue(header.h)
            Next
            sheet.GetRow(7).CreateCell(0).SetCellValue("X1")
            sheet.GetRow(7).GetCell(0).CellStyle = open
            sheet.GetRow(7).CreateCell(1).SetCellValue(2)
            sheet.GetRow(7).CreateCell(2).SetCellValue("Y")
            comment(sheet.GetRow(7).GetCell(2), "lanletec:CheckBox")
            sheet.GetRow(8).CreateCell(0).SetCellValue("X2")
            sheet.GetRow(8).CreateCell(1).SetCellValue(3)
            Using bitmap As New System.Drawing.Bitmap(4, 4), png As New IO.MemoryStream()
                bitmap.Save(png, System.Drawing.Imaging.ImageFormat.Png)
                drawing.CreatePicture(New HSSFClientAnchor(0, 0, 0, 0, 3, 1, 5, 3), book.AddPicture(png.ToArray, PictureType.PNG))
            End Using
            Dim xls As New XlsFile()
            Using ms As New IO.MemoryStream()
                book.Write(ms, True)
                ms.Position = 0
                xls.Open(ms)
            End Using
            xls.SetNamedRange(New TXlsNamedRange("Account", 1, 2, 2, 2, 2, "=Form!$B$2"))
            xls.SetNamedRange(New TXlsNamedRange("Amount", 1, 3, 2, 3, 2, "=Form!$B$3"))
            xls.SetNamedRange(New TXlsNamedRange("Note", 1, 4, 2, 4, 2, "=Form!$B$4"))
            xls.SetNamedRange(New TXlsNamedRange("panel_main", 1, 1, 1, 5, 3, "=Form!$A$1:$C$5"))
            xls.SetNamedRange(New TXlsNamedRange("t_lines", 1, 7, 1, 9, 3, "=Form!$A$7:$C$9"))
            Return xls
        End Function

        <Fact>
        Public Sub A_panels_named_cells_become_controls_as_their_comment_or_format_says_placed_in_pixels()
            Dim reader As New XlsInfoReader(Workbook(), False)
            Assert.Equal({"panel_main"}, reader.GetPanelInfos().Select(Function(p) p.PanelName))
            Assert.Equal({"Account", "Amount", "Note"}, reader.GetPanelInfos()(0).CellInfos.Select(Function(c) c.Name))
            Dim cells = reader.GetCellInfos("panel_main")
            Assert.Equal({"Account", "Amount", "Note"}, cells.Select(Function(c) c.Name))
            Dim account = cells(0)
            Assert.Equal({"ComboBox", "TextBox", "Label"}, cells.Select(Function(c) c.ControlType.ToString))
            Assert.Equal({"CA", "Account", "CA", "s1_r2_c2", "S1_R2_C2"}, {account.LookupCode, account.GetParamValue("caption"), account.GetShortCommandForNew(), account.ToString, account.CellCoordinate})
            Assert.Equal("Beta", account.ItemDic()("B").Description)
            Assert.Equal("X", account.GetFilterDictionary()("ANAL_A0"))
            Assert.Equal(2, account._tabGroup)
            Assert.Equal({75, 20, 145, 20}, {account.X1, account.Y1, account.Width, account.Height})
            Assert.Equal({"12.50", "Ask the manager"}, {cells(1).Text, cells(2).Notes})
            Assert.Equal(CellDataType.CELL_TYPE_CURRENCY, cells(1)._cellDataType)
            Assert.True(cells(2).Hidden)
            Assert.True(cells(2).Locked)
            Assert.Equal(String.Empty, account.Notes)
            Assert.Equal("Amount", reader.ReadCellInfo("Amount").Name)
            Assert.Equal({"12.50", "S1_R3_C2"}, {reader.ReadCellInfo(1, 3, 2).Text, reader.ReadCellInfo(1, 3, 2).CellCoordinate})
            Assert.Null(reader.ReadCellInfo("panel_main"))
        End Sub

        <Fact>
        Public Sub An_edited_value_is_dirty_goes_back_typed_and_is_checked_against_the_cells_rule()
            Dim amount = New XlsInfoReader(Workbook(), False).ReadCellInfo("Amount")
            Assert.False(amount.IsDirty)
            Assert.True(amount.IsValid)
            Assert.True(amount.ShowErrorMessage())
            Assert.False(amount.CheckCellValidation(Nothing, "12a"))
            Assert.True(amount.CheckCellValidation(Nothing, " 15 "))
            amount.Value = "15"
            Assert.True(amount.IsDirty)
            Assert.Equal(15.0, amount.CellValue())
            amount.Value = "=B2*2"
            Assert.Equal("=B2*2", amount.CellValue())
            amount.Value = "abc"
            Assert.False(amount.IsValid)
            Assert.Equal("Amount", amount.GetCellErrorMessageHeader)
            Dim blank = CellInfo.GetCellInfo(1, 3, 4, True)
            Assert.Equal({"s1_r3_c4", "True"}, {blank.CellAddress, blank.IsReadonly.ToString})
        End Sub

        <Fact>
        Public Sub A_tables_headers_give_its_columns_whose_sample_cells_decide_their_kind_and_rows_map_to_the_sheet()
            Dim table = New XlsInfoReader(Workbook(), False).GetTableInfos("^t_|^grid_").Single()
            Assert.Equal({"Item", "Qty", "Done"}, table.Columns.Select(Function(c) c.ColumnName))
            Assert.Equal({"ButtonEditColumn", "Labellable", "CheckBoxColumn"}, table.Columns.Select(Function(c) c.SampleCellInfo.ControlType.ToString))
            Assert.True(table.GetColumnInfoDic()("Item").Editable)
            Assert.Equal({8, 9, 8}, {table.GetExcelRowIndex(0), table.GetExcelRowIndex(1), table.GetExcelSampleRowIndex()})
            Assert.Equal(2, table._data.Rows.Count)
            Assert.Equal("X2", table._data.Rows(1)("Item"))
            Assert.Equal(3, table.GetColumnInfoDic()("Done").ExcelColIdx)
        End Sub

        <Fact>
        Public Sub A_sheets_picture_is_read_with_its_place()
            Dim images = New XlsInfoReader(Workbook(), False).ReadImages("")
            Dim picture = images.Single()
            Assert.Equal({281, 20, 122, 40}, {picture.X1, picture.Y1, picture.Width, picture.Height})
            Assert.Equal(4, picture.Image.Width)
            Assert.Equal("XlsImg_s1_r2_c4", picture.GetImageId())
            Assert.Empty(New XlsInfoReader(Workbook(), False).ReadImages("t_lines"))
        End Sub
        <Fact>
        Public Sub An_editors_link_buttons_come_back_from_its_settings()
            Dim png As String
            Using bitmap As New System.Drawing.Bitmap(2, 3), ms As New IO.MemoryStream()
                bitmap.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                png = Convert.ToBase64String(ms.ToArray)
            End Using
            Dim settings = <Editor><UrlCommands><UrlCommand Id="3" Command="lanletec://CA?id=1" Image=<%= png %>/><UrlCommand Id="4" Command="lanletec://NC"/></UrlCommands></Editor>
            Dim commands = ColumnURLCommand.RestoreCommandsFromXML(settings)
            Assert.Equal({3, 4}, commands.Select(Function(c) c.Id))
            Assert.Equal("lanletec://CA?id=1", commands(0).UrlCommand)
            Assert.Equal(3, commands(0).Image.Height)
            Assert.Null(commands(1).Image)
            Assert.Empty(ColumnURLCommand.RestoreCommandsFromXML(Nothing))
        End Sub

        <Fact>
        Public Sub A_grids_delete_command_runs_with_the_rows_values_and_silently_once_confirmed()
            Dim command As New URLCommand With {.CommandText = "lanletec://JE?id=[Ref]&confirmation=Sure"}
            Assert.Equal(command.CommandText, command.Command())
            command.DecoratedCommandText = "lanletec://JE?id=7&confirmation=Sure"
            Assert.Equal({"JE", "7", "Sure"}, {command.CreateCmdArgs().ShortCut, command.CreateCmdArgs().ID, command.CreateCmdArgs().GetConfirmationText})
            Assert.Equal(String.Empty, command.CreateSilentCmdArgs().GetConfirmationText)
        End Sub
    End Class
End Namespace
