' Stand-in for TMS FlexCel's XlsFile (FlexCel.XlsAdapter; not a public package): only the
' members the project calls, written from its callers. It hands the work on to NPOI, which
' reads, writes and recalculates .xls and .xlsx workbooks. Sheets, rows and columns count from
' 1, as the callers count them.
Imports System.Text
Imports FlexCel.Core
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Formula
Imports NPOI.SS.Formula.PTG
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace FlexCel.XlsAdapter

    Public Class XlsFile
        Private _book As IWorkbook
        Private _activeSheet As Integer = 1
        Private Shared ReadOnly _formatter As New DataFormatter()

        Public Property AllowOverwritingFiles As Boolean
        Public Property ActiveFileName As String = String.Empty
        Public Property FileFormatWhenOpened As TFileFormats = TFileFormats.Xls

        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>A new .xls workbook with one empty sheet.</summary>
        Public Sub New(ByVal allowOverwritingFiles As Boolean)
            Me.AllowOverwritingFiles = allowOverwritingFiles
            _book = New HSSFWorkbook()
            _book.CreateSheet("Sheet1")
        End Sub

        Friend ReadOnly Property Book As IWorkbook
            Get
                Return _book
            End Get
        End Property

#Region " Files "
        Public Sub Open(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Open(fs)
            End Using
            ActiveFileName = fileName
        End Sub

        ''' <summary>Reads an .xls or .xlsx workbook; NPOI tells the format from the content.</summary>
        Public Sub Open(ByVal stream As Stream)
            _book = WorkbookFactory.Create(stream)
            FileFormatWhenOpened = If(TypeOf _book Is XSSFWorkbook, TFileFormats.Xlsx, TFileFormats.Xls)
            _activeSheet = _book.ActiveSheetIndex + 1
            ActiveFileName = String.Empty
        End Sub

        Public Sub Save(ByVal fileName As String)
            Save(fileName, TFileFormats.Automatic)
        End Sub

        Public Sub Save(ByVal fileName As String, ByVal fileFormat As TFileFormats)
            Save(fileName, fileFormat, ControlChars.Tab)
        End Sub

        ''' <summary>
        ''' Automatic takes the format from the extension: .xlsx, .csv or .txt text, else .xls. An
        ''' existing file is replaced only when AllowOverwritingFiles is set.
        ''' </summary>
        Public Sub Save(ByVal fileName As String, ByVal fileFormat As TFileFormats, ByVal delimiter As Char)
            If File.Exists(fileName) AndAlso Not AllowOverwritingFiles Then
                Throw New IOException(String.Format("File ""{0}"" already exists.", fileName))
            End If
            If fileFormat = TFileFormats.Automatic Then fileFormat = FormatOfExtension(fileName)
            Using fs As New FileStream(fileName, FileMode.Create)
                Save(fs, fileFormat, delimiter)
            End Using
            ActiveFileName = fileName
        End Sub

        Public Sub Save(ByVal stream As Stream)
            Save(stream, TFileFormats.Automatic)
        End Sub

        Public Sub Save(ByVal stream As Stream, ByVal fileFormat As TFileFormats)
            Save(stream, fileFormat, ControlChars.Tab)
        End Sub

        ''' <summary>Automatic keeps the workbook's own format; Text writes the active sheet, one line a row.</summary>
        Public Sub Save(ByVal stream As Stream, ByVal fileFormat As TFileFormats, ByVal delimiter As Char)
            Select Case fileFormat
                Case TFileFormats.Text
                    WriteText(stream, delimiter)
                Case TFileFormats.Automatic
                    _book.Write(stream, True)
                Case Else
                    ConvertedTo(fileFormat = TFileFormats.Xlsx).Write(stream, True)
            End Select
        End Sub

        Private Shared Function FormatOfExtension(ByVal fileName As String) As TFileFormats
            Select Case Path.GetExtension(fileName).ToLowerInvariant()
                Case ".xlsx", ".xlsm", ".xltx"
                    Return TFileFormats.Xlsx
                Case ".csv", ".txt"
                    Return TFileFormats.Text
                Case Else
                    Return TFileFormats.Xls
            End Select
        End Function

        Private Sub WriteText(ByVal stream As Stream, ByVal delimiter As Char)
            Dim sheet = SheetAt(_activeSheet)
            Dim columns = UsedColumns(sheet)
            Using w As New StreamWriter(stream, New UTF8Encoding(False), 4096, True)
                For r As Integer = 0 To sheet.LastRowNum
                    Dim row = sheet.GetRow(r)
                    Dim fields As New List(Of String)
                    For c As Integer = 0 To columns - 1
                        Dim text = If(row Is Nothing, String.Empty, DisplayText(row.GetCell(c)))
                        If text.IndexOfAny(New Char() {delimiter, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                            text = """" & text.Replace("""", """""") & """"
                        End If
                        fields.Add(text)
                    Next
                    w.WriteLine(String.Join(delimiter.ToString(), fields))
                Next
            End Using
        End Sub
#End Region

#Region " Sheets "
        Public ReadOnly Property SheetCount As Integer
            Get
                Return _book.NumberOfSheets
            End Get
        End Property

        ''' <summary>The sheet that SheetName, SheetVisible and InsertAndCopyRange work on.</summary>
        Public Property ActiveSheet As Integer
            Get
                Return _activeSheet
            End Get
            Set(ByVal value As Integer)
                If value < 1 OrElse value > SheetCount Then Throw New ArgumentOutOfRangeException("ActiveSheet")
                _activeSheet = value
            End Set
        End Property

        Public Property SheetName As String
            Get
                Return _book.GetSheetName(_activeSheet - 1)
            End Get
            Set(ByVal value As String)
                _book.SetSheetName(_activeSheet - 1, value)
            End Set
        End Property

        ''' <summary>The last row of the active sheet that holds anything; 0 for an empty sheet.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Dim sheet = SheetAt(_activeSheet)
                Return If(sheet.PhysicalNumberOfRows = 0, 0, sheet.LastRowNum + 1)
            End Get
        End Property

        ''' <summary>The last column used on any row of the active sheet.</summary>
        Public ReadOnly Property ColCount As Integer
            Get
                Return UsedColumns(SheetAt(_activeSheet))
            End Get
        End Property

        Public Property SheetVisible As TXlsSheetVisible
            Get
                If _book.IsSheetVeryHidden(_activeSheet - 1) Then Return TXlsSheetVisible.VeryHidden
                If _book.IsSheetHidden(_activeSheet - 1) Then Return TXlsSheetVisible.Hidden
                Return TXlsSheetVisible.Visible
            End Get
            Set(ByVal value As TXlsSheetVisible)
                _book.SetSheetHidden(_activeSheet - 1, CType(CInt(value), SheetState))
            End Set
        End Property

        ''' <summary>
        ''' Inserts sheetCount sheets before sheet insertBefore (past the last one, at the end):
        ''' copies of sheet copyFrom, or empty sheets where copyFrom is 0.
        ''' </summary>
        Public Sub InsertAndCopySheets(ByVal copyFrom As Integer, ByVal insertBefore As Integer, ByVal sheetCount As Integer)
            For i As Integer = 0 To sheetCount - 1
                Dim sheet = If(copyFrom > 0, _book.CloneSheet(copyFrom - 1), _book.CreateSheet(NewSheetName()))
                _book.SetSheetOrder(sheet.SheetName, Math.Min(insertBefore - 1 + i, _book.NumberOfSheets - 1))
            Next
        End Sub

        Private Function NewSheetName() As String
            Dim n As Integer = _book.NumberOfSheets + 1
            While _book.GetSheetIndex("Sheet" & n) >= 0
                n += 1
            End While
            Return "Sheet" & n
        End Function

        Friend Function SheetAt(ByVal sheet As Integer) As ISheet
            Return _book.GetSheetAt(sheet - 1)
        End Function

        Friend Shared Function UsedColumns(ByVal sheet As ISheet) As Integer
            Dim result As Integer = 0
            For Each row As IRow In sheet
                result = Math.Max(result, CInt(row.LastCellNum))
            Next
            Return result
        End Function
#End Region

#Region " Cells "
        ''' <summary>
        ''' A number, text, Boolean, error text, or a TFormula holding the formula and its last
        ''' result; Nothing for an empty cell. XF gets the index of the cell's format (GetFormat).
        ''' </summary>
        Public Function GetCellValue(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer, ByRef XF As Integer) As Object
            Dim cell = SheetAt(sheet).GetRow(row - 1)?.GetCell(col - 1)
            If cell Is Nothing Then
                Dim columnStyle = SheetAt(sheet).GetColumnStyle(col - 1)
                XF = If(columnStyle Is Nothing, 0, CInt(columnStyle.Index))
                Return Nothing
            End If
            XF = cell.CellStyle.Index
            If cell.CellType = CellType.Formula Then Return New TFormula("=" & cell.CellFormula, ValueOf(cell, cell.CachedFormulaResultType))
            Return ValueOf(cell, cell.CellType)
        End Function

        Private Shared Function ValueOf(ByVal cell As ICell, ByVal type As CellType) As Object
            Select Case type
                Case CellType.Numeric
                    Return cell.NumericCellValue
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case CellType.Error
                    Return FormulaError.ForInt(cell.ErrorCellValue).String
                Case Else
                    Return Nothing
            End Select
        End Function

        Public Sub SetCellValue(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            SetCellValue(sheet, row, col, value, -1)
        End Sub

        ''' <summary>
        ''' Writes text, a number, a date, a Boolean or a TFormula; Nothing empties the cell. XF
        ''' gives the cell that format; -1 keeps the one it has.
        ''' </summary>
        Public Sub SetCellValue(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer, ByVal value As Object, ByVal XF As Integer)
            Dim target = SheetAt(sheet)
            Dim r = If(target.GetRow(row - 1), target.CreateRow(row - 1))
            Dim cell = If(r.GetCell(col - 1), r.CreateCell(col - 1))
            If XF >= 0 Then cell.CellStyle = _book.GetCellStyleAt(XF)
            ' A value written over a formula replaces it (NPOI would keep it and store the value as its result).
            If cell.CellType = CellType.Formula AndAlso Not TypeOf value Is TFormula Then cell.SetBlank()
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                cell.SetBlank()
            ElseIf TypeOf value Is TFormula Then
                Dim text As String = CType(value, TFormula).Text
                cell.SetCellFormula(If(text.StartsWith("="), text.Substring(1), text))
            ElseIf TypeOf value Is String Then
                cell.SetCellValue(CStr(value))
            ElseIf TypeOf value Is Boolean Then
                cell.SetCellValue(CBool(value))
            ElseIf TypeOf value Is Date Then
                cell.SetCellValue(CDate(value))
            ElseIf IsNumeric(value) Then
                cell.SetCellValue(CDbl(value))
            Else
                cell.SetCellValue(value.ToString())
            End If
        End Sub

        ''' <summary>A cell's value as shown: its number format applied, a formula's last result.</summary>
        Friend Function DisplayText(ByVal cell As ICell) As String
            If cell Is Nothing Then Return String.Empty
            Dim type = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
            If type = CellType.Numeric Then
                Return _formatter.FormatRawCellContents(cell.NumericCellValue, cell.CellStyle.DataFormat, cell.CellStyle.GetDataFormatString())
            End If
            Dim value = ValueOf(cell, type)
            If TypeOf value Is Boolean Then Return If(CBool(value), "TRUE", "FALSE")
            Return If(value Is Nothing, String.Empty, value.ToString())
        End Function

        Public Sub Recalc()
            Recalc(True)
        End Sub

        ''' <summary>
        ''' Evaluates every formula of the workbook again. A formula that NPOI can't evaluate (a
        ''' function it lacks) keeps its last result.
        ''' </summary>
        Public Sub Recalc(ByVal forced As Boolean)
            RecalcBook(_book)
        End Sub

        Private Shared Sub RecalcBook(ByVal book As IWorkbook)
            Dim evaluator = book.GetCreationHelper().CreateFormulaEvaluator()
            For s As Integer = 0 To book.NumberOfSheets - 1
                For Each row As IRow In book.GetSheetAt(s)
                    For Each cell As ICell In row
                        If cell.CellType <> CellType.Formula Then Continue For
                        Try
                            evaluator.EvaluateFormulaCell(cell)
                        Catch ex As Exception
                        End Try
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' Inserts destCount copies of the source block at destRow and destCol of the active
        ''' sheet. The rows from destRow down move down as whole rows, and NPOI moves the formulas
        ''' and names that point at them. The copies take the formulas, moved by the distance,
        ''' with the formats; All takes the values too.
        ''' </summary>
        Public Sub InsertAndCopyRange(ByVal sourceRange As TXlsCellRange, ByVal destRow As Integer, ByVal destCol As Integer, ByVal destCount As Integer, ByVal insertMode As TFlxInsertMode, ByVal copyMode As TRangeCopyMode, ByVal sourceWorkbook As XlsFile, ByVal sourceSheet As Integer)
            Dim dest = SheetAt(_activeSheet)
            Dim source = sourceWorkbook.SheetAt(sourceSheet)
            Dim height As Integer = sourceRange.Bottom - sourceRange.Top + 1
            Dim shift As Integer = height * destCount
            Dim sourceTop As Integer = sourceRange.Top
            If destRow - 1 <= dest.LastRowNum Then
                dest.ShiftRows(destRow - 1, dest.LastRowNum, shift, True, False)
                If source Is dest AndAlso sourceTop >= destRow Then sourceTop += shift
            End If
            For i As Integer = 0 To destCount - 1
                For r As Integer = 0 To height - 1
                    Dim fromRow = source.GetRow(sourceTop - 1 + r)
                    If fromRow Is Nothing Then Continue For
                    Dim toIndex As Integer = destRow - 1 + i * height + r
                    Dim toRow = If(dest.GetRow(toIndex), dest.CreateRow(toIndex))
                    For c As Integer = sourceRange.Left To sourceRange.Right
                        Dim fromCell = fromRow.GetCell(c - 1)
                        If fromCell Is Nothing Then Continue For
                        Dim toCell = toRow.CreateCell(destCol - 1 + c - sourceRange.Left)
                        If sourceWorkbook Is Me Then toCell.CellStyle = fromCell.CellStyle
                        If fromCell.CellType = CellType.Formula Then
                            toCell.SetCellFormula(MoveFormula(fromCell.CellFormula, toIndex - fromRow.RowNum, destCol - sourceRange.Left))
                        ElseIf copyMode = TRangeCopyMode.All Then
                            SetCellValue(_activeSheet, toIndex + 1, toCell.ColumnIndex + 1, ValueOf(fromCell, fromCell.CellType))
                        End If
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' Deletes the rows of the block from the active sheet; the rows under it move up as whole
        ''' rows (both insert modes, as the callers only delete whole rows).
        ''' </summary>
        Public Sub DeleteRange(ByVal range As TXlsCellRange, ByVal insertMode As TFlxInsertMode)
            Dim sheet = SheetAt(_activeSheet)
            For r As Integer = range.Top - 1 To range.Bottom - 1
                Dim row = sheet.GetRow(r)
                If row IsNot Nothing Then sheet.RemoveRow(row)
            Next
            If range.Bottom <= sheet.LastRowNum Then sheet.ShiftRows(range.Bottom, sheet.LastRowNum, range.Top - range.Bottom - 1, True, False)
        End Sub

        ''' <summary>A formula with its relative references moved by the given rows and columns.</summary>
        Private Function MoveFormula(ByVal formula As String, ByVal rows As Integer, ByVal cols As Integer) As String
            Dim evaluationBook As Object
            If TypeOf _book Is XSSFWorkbook Then
                evaluationBook = XSSFEvaluationWorkbook.Create(CType(_book, XSSFWorkbook))
            Else
                evaluationBook = HSSFEvaluationWorkbook.Create(CType(_book, HSSFWorkbook))
            End If
            Dim ptgs = FormulaParser.Parse(formula, CType(evaluationBook, IFormulaParsingWorkbook), FormulaType.Cell, _activeSheet - 1)
            For Each ptg In ptgs
                If TypeOf ptg Is RefPtgBase Then
                    Dim ref = CType(ptg, RefPtgBase)
                    If ref.IsRowRelative Then ref.Row += rows
                    If ref.IsColRelative Then ref.Column += cols
                ElseIf TypeOf ptg Is AreaPtgBase Then
                    Dim area = CType(ptg, AreaPtgBase)
                    If area.IsFirstRowRelative Then area.FirstRow += rows
                    If area.IsLastRowRelative Then area.LastRow += rows
                    If area.IsFirstColRelative Then area.FirstColumn += cols
                    If area.IsLastColRelative Then area.LastColumn += cols
                End If
            Next
            Return FormulaRenderer.ToFormulaString(CType(evaluationBook, IFormulaRenderingWorkbook), ptgs)
        End Function
#End Region

#Region " Names and formats "
        ''' <summary>
        ''' The block a defined name refers to. Sheet 0 looks for a workbook-wide name first, a
        ''' sheet number for that sheet's own name first; Nothing when there is no such name.
        ''' </summary>
        Public Function GetNamedRange(ByVal name As String, ByVal sheetIndex As Integer) As TXlsNamedRange
            Dim found As IName = Nothing
            For Each n As IName In _book.GetAllNames()
                If Not String.Equals(n.NameName, name, StringComparison.OrdinalIgnoreCase) Then Continue For
                If n.SheetIndex = sheetIndex - 1 Then Return ToNamedRange(n)
                If found Is Nothing OrElse n.SheetIndex < 0 Then found = n
            Next
            Return If(found Is Nothing, Nothing, ToNamedRange(found))
        End Function

        Public ReadOnly Property NamedRangeCount As Integer
            Get
                Return _book.NumberOfNames
            End Get
        End Property

        ''' <summary>The defined name at that position, counting from 1.</summary>
        Public Function GetNamedRange(ByVal index As Integer) As TXlsNamedRange
            Return ToNamedRange(_book.GetNameAt(index - 1))
        End Function

        ''' <summary>
        ''' Adds a workbook-wide name, or points an existing one elsewhere: at RangeFormula when it
        ''' is given, else at the block Top, Left, Bottom, Right of sheet SheetIndex.
        ''' </summary>
        Public Sub SetNamedRange(ByVal range As TXlsNamedRange)
            Dim target As IName = Nothing
            For Each n As IName In _book.GetAllNames()
                If n.SheetIndex < 0 AndAlso String.Equals(n.NameName, range.Name, StringComparison.OrdinalIgnoreCase) Then target = n
            Next
            If target Is Nothing Then
                target = _book.CreateName()
                target.NameName = range.Name
            End If
            If Not String.IsNullOrEmpty(range.RangeFormula) Then
                target.RefersToFormula = range.RangeFormula.TrimStart("="c)
            Else
                Dim first As New CellReference(range.Top - 1, range.Left - 1, True, True)
                Dim last As New CellReference(range.Bottom - 1, range.Right - 1, True, True)
                target.RefersToFormula = "'" & _book.GetSheetName(range.SheetIndex - 1).Replace("'", "''") & "'!" & first.FormatAsString() & ":" & last.FormatAsString()
            End If
        End Sub

        Private Function ToNamedRange(ByVal n As IName) As TXlsNamedRange
            Dim formula As String = n.RefersToFormula
            Dim sheet As Integer = If(n.SheetIndex >= 0, n.SheetIndex + 1, _activeSheet)
            Try
                If AreaReference.IsContiguous(formula) Then
                    Dim area As New AreaReference(formula, _book.SpreadsheetVersion)
                    If area.FirstCell.SheetName IsNot Nothing Then sheet = _book.GetSheetIndex(area.FirstCell.SheetName) + 1
                    Return New TXlsNamedRange(n.NameName, sheet, area.FirstCell.Row + 1, area.FirstCell.Col + 1, area.LastCell.Row + 1, area.LastCell.Col + 1, formula)
                End If
            Catch ex As Exception
                ' The name holds a constant, a formula or a broken reference rather than a block.
            End Try
            Return New TXlsNamedRange(n.NameName, sheet, 0, 0, 0, 0, formula)
        End Function

        ''' <summary>Gives every cell of the range on the active sheet a link to the address in link.Text.</summary>
        Public Sub AddHyperLink(ByVal range As TXlsCellRange, ByVal link As THyperLink)
            Dim sheet = SheetAt(_activeSheet)
            For r As Integer = range.Top To range.Bottom
                Dim row = If(sheet.GetRow(r - 1), sheet.CreateRow(r - 1))
                For c As Integer = range.Left To range.Right
                    Dim cell = If(row.GetCell(c - 1), row.CreateCell(c - 1))
                    Dim target = _book.GetCreationHelper().CreateHyperlink(HyperlinkType.Url)
                    target.Address = link.Text
                    target.Label = link.Description
                    cell.Hyperlink = target
                Next
            Next
        End Sub

        ''' <summary>The cell format with index XF, as GetCellValue gives it.</summary>
        Public Function GetFormat(ByVal XF As Integer) As TFlxFormat
            Dim style = _book.GetCellStyleAt(XF)
            Dim font = style.GetFont(_book)
            Dim result As New TFlxFormat With {
                .HAlignment = CType(CInt(style.Alignment), THFlxAlignment),
                .WrapText = style.WrapText,
                .Locked = style.IsLocked,
                .Format = style.GetDataFormatString()}
            result.Font.Name = font.FontName
            result.Font.Size20 = CInt(font.FontHeight)
            If font.IsBold Then result.Font.Style = result.Font.Style Or TFlxFontStyles.Bold
            If font.IsItalic Then result.Font.Style = result.Font.Style Or TFlxFontStyles.Italic
            If font.IsStrikeout Then result.Font.Style = result.Font.Style Or TFlxFontStyles.StrikeOut
            If font.Underline <> FontUnderlineType.None Then result.Font.Style = result.Font.Style Or TFlxFontStyles.Underline
            If TypeOf font Is XSSFFont Then
                result.Font.Color = ToColor(CType(font, XSSFFont).GetXSSFColor(), Color.Black)
            Else
                result.Font.Color = ToColor(CType(font, HSSFFont).GetHSSFColor(CType(_book, HSSFWorkbook)), Color.Black)
            End If
            result.FillPattern.Pattern = CType(CInt(style.FillPattern), TFlxPatternStyle)
            result.FillPattern.FgColor = ToColor(style.FillForegroundColorColor, Color.White)
            result.Borders.Top.Style = CType(CInt(style.BorderTop), TFlxBorderStyle)
            result.Borders.Bottom.Style = CType(CInt(style.BorderBottom), TFlxBorderStyle)
            result.Borders.Left.Style = CType(CInt(style.BorderLeft), TFlxBorderStyle)
            result.Borders.Right.Style = CType(CInt(style.BorderRight), TFlxBorderStyle)
            Return result
        End Function

        Private Shared Function ToColor(ByVal value As IColor, ByVal fallback As Color) As Color
            Dim rgb = value?.RGB
            If rgb Is Nothing OrElse rgb.Length < 3 Then Return fallback
            Dim o As Integer = rgb.Length - 3
            Return Color.FromArgb(rgb(o), rgb(o + 1), rgb(o + 2))
        End Function
#End Region

#Region " Comments, sizes and images "
        ''' <summary>The comment of a cell of the active sheet; empty when it has none.</summary>
        Public Function GetComment(ByVal row As Integer, ByVal col As Integer) As String
            Dim comment = SheetAt(_activeSheet).GetRow(row - 1)?.GetCell(col - 1)?.CellComment
            If comment Is Nothing OrElse comment.String Is Nothing Then Return String.Empty
            Return comment.String.String
        End Function

        ''' <summary>The width of a column of the active sheet, in 1/256 of a character; 0 when hidden.</summary>
        Public Function GetColWidth(ByVal col As Integer) As Integer
            Dim sheet = SheetAt(_activeSheet)
            If sheet.IsColumnHidden(col - 1) Then Return 0
            Return sheet.GetColumnWidth(col - 1)
        End Function

        ''' <summary>The height of a row of the active sheet, in 1/20 of a point; 0 when hidden.</summary>
        Public Function GetRowHeight(ByVal row As Integer) As Integer
            Dim sheet = SheetAt(_activeSheet)
            Dim r = sheet.GetRow(row - 1)
            If r Is Nothing Then Return sheet.DefaultRowHeight
            Return If(r.ZeroHeight, 0, r.Height)
        End Function

        Private Function Pictures() As List(Of IPicture)
            Dim result As New List(Of IPicture)
            Dim drawing = SheetAt(_activeSheet).DrawingPatriarch
            If TypeOf drawing Is HSSFPatriarch Then
                result.AddRange(CType(drawing, HSSFPatriarch).Children.OfType(Of HSSFPicture))
            ElseIf TypeOf drawing Is XSSFDrawing Then
                result.AddRange(CType(drawing, XSSFDrawing).GetShapes().OfType(Of XSSFPicture))
            End If
            Return result
        End Function

        ''' <summary>The number of pictures of the active sheet.</summary>
        Public ReadOnly Property ImageCount As Integer
            Get
                Return Pictures().Count
            End Get
        End Property

        ''' <summary>The data (png, jpeg...) of a picture of the active sheet, counted from 1.</summary>
        Public Function GetImage(ByVal imageIndex As Integer) As Byte()
            Return Pictures()(imageIndex - 1).PictureData.Data
        End Function

        ''' <summary>Where a picture of the active sheet is: the cells of its corners.</summary>
        Public Function GetImageProperties(ByVal imageIndex As Integer) As TImageProperties
            Dim anchor = CType(Pictures()(imageIndex - 1).ClientAnchor, IClientAnchor)
            Return New TImageProperties With {.Anchor = New TClientAnchor(anchor.Row1 + 1, anchor.Col1 + 1, anchor.Row2 + 1, anchor.Col2 + 1)}
        End Function
#End Region

#Region " Changing the file format "
        ''' <summary>
        ''' The workbook in the other file format where one is asked for: sheets, values, formulas,
        ''' formats (colours by their palette index), sizes, merged cells and names.
        ''' </summary>
        Private Function ConvertedTo(ByVal xlsx As Boolean) As IWorkbook
            If xlsx = (TypeOf _book Is XSSFWorkbook) Then Return _book
            Dim target As IWorkbook = If(xlsx, CType(New XSSFWorkbook(), IWorkbook), New HSSFWorkbook())
            Dim styles As New Dictionary(Of Short, ICellStyle)
            For s As Integer = 0 To _book.NumberOfSheets - 1
                Dim source = _book.GetSheetAt(s)
                Dim sheet = target.CreateSheet(source.SheetName)
                If _book.IsSheetHidden(s) Then target.SetSheetHidden(s, If(_book.IsSheetVeryHidden(s), SheetState.VeryHidden, SheetState.Hidden))
                For Each row As IRow In source
                    Dim newRow = sheet.CreateRow(row.RowNum)
                    newRow.Height = row.Height
                    For Each cell As ICell In row
                        Dim newCell = newRow.CreateCell(cell.ColumnIndex)
                        newCell.CellStyle = CopyStyle(cell.CellStyle, target, styles)
                        Select Case cell.CellType
                            Case CellType.Formula
                                newCell.SetCellFormula(cell.CellFormula)
                            Case CellType.Error
                                newCell.SetCellErrorValue(cell.ErrorCellValue)
                            Case CellType.Numeric, CellType.String, CellType.Boolean
                                SetValue(newCell, ValueOf(cell, cell.CellType))
                        End Select
                    Next
                Next
                For c As Integer = 0 To UsedColumns(source) - 1
                    sheet.SetColumnWidth(c, source.GetColumnWidth(c))
                    sheet.SetColumnHidden(c, source.IsColumnHidden(c))
                Next
                For Each region In source.MergedRegions
                    sheet.AddMergedRegion(region)
                Next
            Next
            For Each n As IName In _book.GetAllNames()
                Try
                    Dim copy = target.CreateName()
                    copy.NameName = n.NameName
                    copy.SheetIndex = n.SheetIndex
                    copy.RefersToFormula = n.RefersToFormula
                Catch ex As Exception
                    ' A built-in name (print area, filter) that the other format keeps elsewhere.
                End Try
            Next
            RecalcBook(target)
            Return target
        End Function

        Private Shared Sub SetValue(ByVal cell As ICell, ByVal value As Object)
            If TypeOf value Is Double Then
                cell.SetCellValue(CDbl(value))
            ElseIf TypeOf value Is Boolean Then
                cell.SetCellValue(CBool(value))
            Else
                cell.SetCellValue(CStr(value))
            End If
        End Sub

        Private Function CopyStyle(ByVal style As ICellStyle, ByVal target As IWorkbook, ByVal done As Dictionary(Of Short, ICellStyle)) As ICellStyle
            Dim result As ICellStyle = Nothing
            If done.TryGetValue(style.Index, result) Then Return result
            result = target.CreateCellStyle()
            result.Alignment = style.Alignment
            result.VerticalAlignment = style.VerticalAlignment
            result.WrapText = style.WrapText
            result.IsLocked = style.IsLocked
            result.BorderTop = style.BorderTop
            result.BorderBottom = style.BorderBottom
            result.BorderLeft = style.BorderLeft
            result.BorderRight = style.BorderRight
            result.FillPattern = style.FillPattern
            result.FillForegroundColor = style.FillForegroundColor
            result.DataFormat = target.CreateDataFormat().GetFormat(style.GetDataFormatString())
            Dim font = style.GetFont(_book)
            Dim newFont = target.CreateFont()
            newFont.FontName = font.FontName
            newFont.FontHeight = font.FontHeight
            newFont.IsBold = font.IsBold
            newFont.IsItalic = font.IsItalic
            newFont.IsStrikeout = font.IsStrikeout
            newFont.Underline = font.Underline
            newFont.Color = font.Color
            result.SetFont(newFont)
            done.Add(style.Index, result)
            Return result
        End Function
#End Region

    End Class

End Namespace
