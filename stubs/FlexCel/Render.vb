' Stand-in for TMS FlexCel's FlexCel.Render (not a public package): the PDF export (drawn with
' PDFsharp), the HTML export (NPOI's ExcelToHtmlConverter) and the print document, with only
' the members the project calls. Sheets are laid out as plain grids: the used cells with their
' text, font, fill and borders, scaled to the width of an A4 page; pictures and charts of a
' workbook are not drawn.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports System.Xml
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports NPOI.SS.Converter
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace FlexCel.Render

    Public Enum THtmlSheetExport
        ActiveSheet
        AllSheetsInASingleFrame
    End Enum

    Public Class ImageLinkEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ImageLinkEventHandler(ByVal sender As Object, ByVal e As ImageLinkEventArgs)

    Public Class SaveImageEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub SaveImageEventHandler(ByVal sender As Object, ByVal e As SaveImageEventArgs)

    Public Class TPdfProperties
        Public Property Author As String = String.Empty
        Public Property Creator As String = String.Empty
        Public Property Title As String = String.Empty
    End Class

    ''' <summary>Writes the visible sheets of a workbook as PDF pages, between BeginExport and EndExport.</summary>
    Public Class FlexCelPdfExport
        Private _document As PdfDocument
        Private _stream As Stream

        Public Property Workbook As XlsFile
        Public Property AllowOverwritingFiles As Boolean
        Public Property Compress As Boolean
        Public ReadOnly Property Properties As New TPdfProperties

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New TFontFiles()
        End Sub

        Public Sub BeginExport(ByVal stream As Stream)
            _stream = stream
            _document = New PdfDocument()
        End Sub

        ''' <summary>Adds a page group for every visible sheet; bookmarkName marks the first page in the outline.</summary>
        Public Sub ExportAllVisibleSheets(ByVal resetPageNumber As Boolean, ByVal bookmarkName As String)
            Dim first As PdfPage = Nothing
            For Each boxes In TSheetLayout.Pages(Workbook)
                Dim page = _document.AddPage()
                page.Width = XUnit.FromPoint(TSheetLayout.PageWidth)
                page.Height = XUnit.FromPoint(TSheetLayout.PageHeight)
                Using g = XGraphics.FromPdfPage(page)
                    DrawPage(g, boxes)
                End Using
                If first Is Nothing Then first = page
            Next
            If Not String.IsNullOrEmpty(bookmarkName) Then _document.Outlines.Add(bookmarkName, first)
        End Sub

        Public Sub EndExport()
            _document.Info.Author = Properties.Author
            _document.Info.Creator = Properties.Creator
            _document.Info.Title = Properties.Title
            _document.Options.CompressContentStreams = Compress
            _document.Options.NoCompression = Not Compress
            _document.Save(_stream, False)
            _document = Nothing
        End Sub

        Private Shared Sub DrawPage(ByVal g As XGraphics, ByVal boxes As List(Of TCellBox))
            For Each box In boxes
                Dim rect As New XRect(box.X, box.Y, box.Width, box.Height)
                If box.Format.FillPattern.Pattern <> TFlxPatternStyle.None Then
                    g.DrawRectangle(New XSolidBrush(XColor.FromArgb(box.Format.FillPattern.FgColor.ToArgb())), rect)
                End If
                For Each line In box.BorderLines()
                    g.DrawLine(New XPen(XColors.Black, 0.5), line.Item1, line.Item2)
                Next
                If box.Text.Length = 0 Then Continue For
                Dim style As XFontStyleEx = XFontStyleEx.Regular
                If (box.Format.Font.Style And TFlxFontStyles.Bold) <> 0 Then style = style Or XFontStyleEx.Bold
                If (box.Format.Font.Style And TFlxFontStyles.Italic) <> 0 Then style = style Or XFontStyleEx.Italic
                If (box.Format.Font.Style And TFlxFontStyles.Underline) <> 0 Then style = style Or XFontStyleEx.Underline
                Dim font As New XFont(box.Format.Font.Name, box.FontSize, style)
                Dim brush As New XSolidBrush(XColor.FromArgb(box.Format.Font.Color.ToArgb()))
                Dim inner As New XRect(box.X + 2, box.Y, Math.Max(box.Width - 4, 1), box.Height)
                g.Save()
                g.IntersectClip(rect)
                If box.Format.WrapText Then
                    Dim formatter As New XTextFormatter(g)
                    formatter.Alignment = CType(box.Alignment, XParagraphAlignment)
                    formatter.DrawString(box.Text, font, brush, inner, XStringFormats.TopLeft)
                Else
                    Dim format = {XStringFormats.BottomLeft, XStringFormats.BottomCenter, XStringFormats.BottomRight}(box.Alignment - 1)
                    g.DrawString(box.Text, font, brush, inner, format)
                End If
                g.Restore()
            Next
        End Sub
    End Class

    ''' <summary>Writes the sheets of a workbook as HTML through NPOI's converter; no pictures are written.</summary>
    Public Class FlexCelHtmlExport
        Public Property Workbook As XlsFile
        Public Property AllowOverwritingFiles As Boolean
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias

        Public Sub New()
        End Sub

        Public Sub New(ByVal workbook As XlsFile, ByVal allowOverwritingFiles As Boolean)
            Me.Workbook = workbook
            Me.AllowOverwritingFiles = allowOverwritingFiles
        End Sub

        ''' <summary>Writes the active sheet as an HTML file; imagePath would hold its pictures.</summary>
        Public Sub Export(ByVal htmlFileName As String, ByVal imagePath As String)
            If File.Exists(htmlFileName) AndAlso Not AllowOverwritingFiles Then
                Throw New IOException(String.Format("File ""{0}"" already exists.", htmlFileName))
            End If
            File.WriteAllText(htmlFileName, ToHtml(THtmlSheetExport.ActiveSheet, String.Empty, True))
        End Sub

        ''' <summary>
        ''' The active sheet, or every visible sheet with the separator between them, as a whole
        ''' document or as the style and tables to put into a page.
        ''' </summary>
        Friend Function ToHtml(ByVal sheetExport As THtmlSheetExport, ByVal separator As String, ByVal wholeDocument As Boolean) As String
            Dim converter As New ExcelToHtmlConverter With {.OutputColumnHeaders = False, .OutputRowNumbers = False, .OutputHiddenColumns = False, .OutputHiddenRows = False}
            Dim links As New List(Of String)
            converter.ProcessWorkbook(MarkedCopy(links))
            ' A linked cell's text comes back marked with its link's number; it becomes a link.
            For Each node As XmlNode In converter.Document.SelectNodes("//text()")
                Dim m = Regex.Match(node.Value, ChrW(&HE000) & "(\d+)" & ChrW(&HE001) & "(.*)", RegexOptions.Singleline)
                If Not m.Success Then Continue For
                Dim anchor = converter.Document.CreateElement("a")
                anchor.SetAttribute("href", links(CInt(m.Groups(1).Value)))
                anchor.InnerText = m.Groups(2).Value
                node.ParentNode.ReplaceChild(anchor, node)
            Next
            ' The converter writes each sheet as a heading with its name, then its table.
            Dim tables As New Dictionary(Of String, String)
            Dim sheetName As String = String.Empty
            For Each node As XmlNode In converter.Document.GetElementsByTagName("body")(0).ChildNodes
                If node.Name = "h2" Then sheetName = node.InnerText
                If node.Name = "table" Then tables(sheetName) = node.OuterXml
            Next
            Dim parts As New List(Of String)
            For s As Integer = 1 To Workbook.SheetCount
                Dim name = Workbook.Book.GetSheetName(s - 1)
                Dim wanted = If(sheetExport = THtmlSheetExport.ActiveSheet, s = Workbook.ActiveSheet, Not Workbook.Book.IsSheetHidden(s - 1))
                If wanted AndAlso tables.ContainsKey(name) Then parts.Add(tables(name))
            Next
            Dim style = converter.Document.GetElementsByTagName("style")(0).OuterXml
            Dim body = String.Join(If(separator, String.Empty), parts)
            If Not wholeDocument Then Return style & body
            Return "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8"" />" & style & "</head><body>" & body & "</body></html>"
        End Function

        ''' <summary>A copy of the workbook whose linked cells hold their text behind the number of their link.</summary>
        Private Function MarkedCopy(ByVal links As List(Of String)) As IWorkbook
            Dim copy As IWorkbook
            Using ms As New MemoryStream()
                Workbook.Book.Write(ms, True)
                ms.Position = 0
                copy = WorkbookFactory.Create(ms)
            End Using
            For s As Integer = 0 To copy.NumberOfSheets - 1
                For Each row As IRow In copy.GetSheetAt(s)
                    For Each cell As ICell In row
                        If cell.Hyperlink Is Nothing OrElse String.IsNullOrEmpty(cell.Hyperlink.Address) Then Continue For
                        Dim text As String = Workbook.DisplayText(cell)
                        links.Add(cell.Hyperlink.Address)
                        If cell.CellType = CellType.Formula Then cell.SetBlank()
                        cell.SetCellValue(ChrW(&HE000) & (links.Count - 1) & ChrW(&HE001) & text)
                    Next
                Next
            Next
            Return copy
        End Function
    End Class

    ''' <summary>Prints the visible sheets of a workbook, one A4 page after another.</summary>
    Public Class FlexCelPrintDocument
        Inherits PrintDocument

        Private _pages As List(Of List(Of TCellBox))
        Private _page As Integer

        Public Property Workbook As XlsFile

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            _pages = TSheetLayout.Pages(Workbook)
            _page = 0
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim g = e.Graphics
            g.PageUnit = GraphicsUnit.Point
            For Each box In _pages(_page)
                Dim rect As New RectangleF(box.X, box.Y, box.Width, box.Height)
                If box.Format.FillPattern.Pattern <> TFlxPatternStyle.None Then
                    Using brush As New SolidBrush(box.Format.FillPattern.FgColor)
                        g.FillRectangle(brush, rect)
                    End Using
                End If
                For Each line In box.BorderLines()
                    g.DrawLine(Pens.Black, CSng(line.Item1.X), CSng(line.Item1.Y), CSng(line.Item2.X), CSng(line.Item2.Y))
                Next
                If box.Text.Length = 0 Then Continue For
                Using font As New Font(box.Format.Font.Name, box.FontSize, ExcelFont.ConvertFontStyle(box.Format.Font), GraphicsUnit.Point),
                      brush As New SolidBrush(box.Format.Font.Color),
                      format As New StringFormat()
                    format.Alignment = CType(box.Alignment - 1, StringAlignment)
                    format.LineAlignment = If(box.Format.WrapText, StringAlignment.Near, StringAlignment.Far)
                    If Not box.Format.WrapText Then format.FormatFlags = StringFormatFlags.NoWrap
                    g.DrawString(box.Text, font, brush, RectangleF.Inflate(rect, -2, 0), format)
                End Using
            Next
            _page += 1
            e.HasMorePages = _page < _pages.Count
        End Sub
    End Class

    ''' <summary>One cell as it stands on a page, in points.</summary>
    Friend Class TCellBox
        Public X, Y, Width, Height, FontSize As Single
        Public Text As String
        Public Format As TFlxFormat
        Public Numeric As Boolean

        ''' <summary>1 left, 2 centre, 3 right; general puts numbers right and text left.</summary>
        Public Function Alignment() As Integer
            Select Case Format.HAlignment
                Case THFlxAlignment.general
                    Return If(Numeric, 3, 1)
                Case THFlxAlignment.left, THFlxAlignment.fill, THFlxAlignment.justify
                    Return 1
                Case THFlxAlignment.right
                    Return 3
                Case Else
                    Return 2
            End Select
        End Function

        Public Iterator Function BorderLines() As IEnumerable(Of Tuple(Of XPoint, XPoint))
            With Format.Borders
                If .Top.Style <> TFlxBorderStyle.None Then Yield Tuple.Create(New XPoint(X, Y), New XPoint(X + Width, Y))
                If .Bottom.Style <> TFlxBorderStyle.None Then Yield Tuple.Create(New XPoint(X, Y + Height), New XPoint(X + Width, Y + Height))
                If .Left.Style <> TFlxBorderStyle.None Then Yield Tuple.Create(New XPoint(X, Y), New XPoint(X, Y + Height))
                If .Right.Style <> TFlxBorderStyle.None Then Yield Tuple.Create(New XPoint(X + Width, Y), New XPoint(X + Width, Y + Height))
            End With
        End Function
    End Class

    ''' <summary>Lays the visible sheets of a workbook out on A4 pages, each sheet scaled down to the page width.</summary>
    Friend NotInheritable Class TSheetLayout
        Public Const PageWidth As Single = 595, PageHeight As Single = 842, Margin As Single = 36

        Public Shared Function Pages(ByVal xls As XlsFile) As List(Of List(Of TCellBox))
            Dim result As New List(Of List(Of TCellBox))
            For s As Integer = 0 To xls.SheetCount - 1
                If Not xls.Book.IsSheetHidden(s) Then LayOut(xls, xls.Book.GetSheetAt(s), result)
            Next
            If result.Count = 0 Then result.Add(New List(Of TCellBox))
            Return result
        End Function

        Private Shared Sub LayOut(ByVal xls As XlsFile, ByVal sheet As ISheet, ByVal pages As List(Of List(Of TCellBox)))
            Dim columns = XlsFile.UsedColumns(sheet)
            Dim widths(columns) As Single
            For c As Integer = 0 To columns - 1
                If Not sheet.IsColumnHidden(c) Then widths(c) = sheet.GetColumnWidthInPixels(c) * 0.75F
            Next
            Dim scale As Single = Math.Min(1.0F, (PageWidth - 2 * Margin) / Math.Max(widths.Sum(), 1.0F))
            ' A merged block is drawn as its first cell, as wide and high as the block.
            Dim merged As New Dictionary(Of Long, CellRangeAddress)
            For Each region In sheet.MergedRegions
                For r As Integer = region.FirstRow To region.LastRow
                    For c As Integer = region.FirstColumn To region.LastColumn
                        merged(CLng(r) << 16 Or c) = region
                    Next
                Next
            Next
            Dim page As New List(Of TCellBox)
            Dim y As Single = Margin
            For r As Integer = 0 To sheet.LastRowNum
                Dim height = RowHeight(sheet, r) * scale
                If height = 0 Then Continue For
                If y + height > PageHeight - Margin AndAlso page.Count > 0 Then
                    pages.Add(page)
                    page = New List(Of TCellBox)
                    y = Margin
                End If
                Dim row = sheet.GetRow(r)
                Dim x As Single = Margin
                For c As Integer = 0 To columns - 1
                    Dim cell = row?.GetCell(c)
                    Dim region As CellRangeAddress = Nothing
                    merged.TryGetValue(CLng(r) << 16 Or c, region)
                    If cell IsNot Nothing AndAlso widths(c) > 0 AndAlso (region Is Nothing OrElse (region.FirstRow = r AndAlso region.FirstColumn = c)) Then
                        Dim box As New TCellBox With {.X = x, .Y = y, .Width = widths(c) * scale, .Height = height,
                            .Text = xls.DisplayText(cell), .Format = xls.GetFormat(cell.CellStyle.Index),
                            .Numeric = cell.CellType = CellType.Numeric OrElse (cell.CellType = CellType.Formula AndAlso cell.CachedFormulaResultType = CellType.Numeric)}
                        If region IsNot Nothing Then
                            box.Width = 0
                            For mc As Integer = region.FirstColumn To Math.Min(region.LastColumn, columns - 1)
                                box.Width += widths(mc) * scale
                            Next
                            box.Height = 0
                            For mr As Integer = region.FirstRow To region.LastRow
                                box.Height += RowHeight(sheet, mr) * scale
                            Next
                        End If
                        box.FontSize = box.Format.Font.Size20 / 20.0F * scale
                        page.Add(box)
                    End If
                    x += widths(c) * scale
                Next
                y += height
            Next
            pages.Add(page)
        End Sub

        Private Shared Function RowHeight(ByVal sheet As ISheet, ByVal r As Integer) As Single
            Dim row = sheet.GetRow(r)
            If row Is Nothing Then Return sheet.DefaultRowHeightInPoints
            If row.ZeroHeight Then Return 0
            Return row.HeightInPoints
        End Function
    End Class

    ''' <summary>
    ''' Finds the TrueType files of a font family for PDFsharp, which has none of its own off
    ''' Windows: the family's own files where installed, else DejaVu Sans or Liberation Sans.
    ''' </summary>
    Friend Class TFontFiles
        Implements IFontResolver

        Private Shared ReadOnly _files As Dictionary(Of String, String) = FindFiles()

        Private Shared Function FindFiles() As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each folder In {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts"}
                If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Continue For
                For Each file In Directory.GetFiles(folder, "*.ttf", SearchOption.AllDirectories)
                    Dim key = Path.GetFileNameWithoutExtension(file)
                    If Not result.ContainsKey(key) Then result.Add(key, file)
                Next
            Next
            Return result
        End Function

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim styled As String()
            If isBold AndAlso isItalic Then
                styled = {"-BoldItalic", "-BoldOblique", "bi", "z"}
            ElseIf isBold Then
                styled = {"-Bold", "bd", "b"}
            ElseIf isItalic Then
                styled = {"-Italic", "-Oblique", "i"}
            Else
                styled = {}
            End If
            For Each family In {familyName.Replace(" ", String.Empty), "DejaVuSans", "LiberationSans"}
                For Each suffix In styled
                    If _files.ContainsKey(family & suffix) Then Return New FontResolverInfo(_files(family & suffix))
                Next
                For Each suffix In {String.Empty, "-Regular"}
                    If _files.ContainsKey(family & suffix) Then Return New FontResolverInfo(_files(family & suffix), isBold, isItalic)
                Next
            Next
            If _files.Count = 0 Then Throw New InvalidOperationException("No TrueType font is installed for the PDF export.")
            Return New FontResolverInfo(_files.Values.First(), isBold, isItalic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(faceName)
        End Function
    End Class

End Namespace
