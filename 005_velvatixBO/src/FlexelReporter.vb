Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.Render
Imports FlexCel.Report
Imports FlexCel.XlsAdapter
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

''' <summary>
''' Fills the Excel report templates (FlexcelRepository) with the data of a screen: each table
''' of the list by its name, the variables by theirs (see FlexCel.Report for the tags). A
''' template is read once and kept in memory for its entity until InvalidateTemplateCached.
''' A template that is neither on disk nor in the database is made from the data: a sheet a
''' table, its column names over one band row of tags.
''' </summary>
Public NotInheritable Class FlexelReporter

    Private Shared ReadOnly _templates As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly _lockObj As New Object
    ''' <summary>A call of the workbook functions XLB..., with or without the add-in's prefix before it.</summary>
    Private Shared ReadOnly _xlbCall As New Regex("(?<![A-Za-z0-9_.])XLB[A-Za-z0-9_]*\s*\((.*)\)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    ''' <summary>A navigation tag: the whole cell written as a link, &lt;a href="lanletec://EMP?id=7"&gt;Smith&lt;/a&gt;.</summary>
    Private Shared ReadOnly _navigationTag As New Regex("^\s*<a\s+href\s*=\s*[""']([^""']*)[""']\s*>(.*)</a>\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

    Private Sub New()
    End Sub

#Region " Reports "
    ''' <summary>
    ''' Fills the template with the tables and writes the report file (GetReportFileName of the
    ''' template); returns its path.
    ''' </summary>
    Public Shared Function CreateReport(ByVal data As List(Of DataTable), ByVal template As String, Optional ByVal variables As Dictionary(Of String, String) = Nothing) As String
        Dim xls As XlsFile = Nothing
        CreateReportInMemory(xls, data, template, variables)
        Dim fileName As String = FlexcelRepository.GetReportFileName(template)
        xls.AllowOverwritingFiles = True
        xls.Save(fileName)
        Return fileName
    End Function

    ''' <summary>
    ''' The query's rows and parameters (QD2Datatable, QD2Parameters); without a template name the
    ''' template is named after the query.
    ''' </summary>
    Public Shared Function CreateReport(ByVal qd As QD, Optional ByVal template As String = Nothing, Optional ByVal variables As Dictionary(Of String, String) = Nothing) As String
        Return CreateReport(QD2Tables(qd), TemplateOf(qd, template), variables)
    End Function

    ''' <summary>The filled template as a PDF file (GetReportPdfFileNameWithTimeStamp); returns its path.</summary>
    Public Shared Function CreatePDFReport(ByVal data As List(Of DataTable), ByVal template As String, Optional ByVal variables As Dictionary(Of String, String) = Nothing) As String
        Dim xls As XlsFile = Nothing
        CreateReportInMemory(xls, data, template, variables)
        Dim fileName As String = FlexcelRepository.GetReportPdfFileNameWithTimeStamp(template)
        Using stream As New FileStream(fileName, FileMode.Create)
            Dim pdf As New FlexCelPdfExport With {.Workbook = xls, .AllowOverwritingFiles = True}
            pdf.Properties.Title = template
            pdf.Properties.Author = Context.velvatixContext.CurrentUserCode
            pdf.BeginExport(stream)
            pdf.ExportAllVisibleSheets(False, template)
            pdf.EndExport()
        End Using
        Return fileName
    End Function

    ''' <summary>
    ''' Gives xls the template filled with the tables and variables, recalculated. A table
    ''' without a name is known as Table1, Table2... by its place in the list.
    ''' </summary>
    Public Shared Sub CreateReportInMemory(ByRef xls As XlsFile, ByVal data As List(Of DataTable), ByVal template As String, ByVal variables As Dictionary(Of String, String))
        xls = LoadTemplate(template, data)
        Dim report As New FlexCelReport()
        If data IsNot Nothing Then
            For i As Integer = 0 To data.Count - 1
                If data(i) IsNot Nothing Then report.AddTable(TableNameOf(data(i), i), data(i))
            Next
        End If
        If variables IsNot Nothing Then
            For Each v As KeyValuePair(Of String, String) In variables
                report.SetValue(v.Key, v.Value)
            Next
        End If
        report.Run(xls)
        xls.Recalc()
    End Sub

    Public Shared Sub CreateReportInMemory(ByRef xls As XlsFile, ByVal qd As QD, ByVal template As String, ByVal variables As Dictionary(Of String, String))
        CreateReportInMemory(xls, QD2Tables(qd), TemplateOf(qd, template), variables)
    End Sub

    ''' <summary>A template that takes variables only (a form's printout).</summary>
    Public Shared Sub CreateReportInMemory(ByRef xls As XlsFile, ByVal template As String, ByVal variables As Dictionary(Of String, String))
        CreateReportInMemory(xls, New List(Of DataTable), template, variables)
    End Sub

    Private Shared Function TableNameOf(ByVal table As DataTable, ByVal index As Integer) As String
        If String.IsNullOrEmpty(table.TableName) Then Return "Table" & (index + 1)
        Return table.TableName
    End Function
#End Region

#Region " Templates "
    ''' <summary>
    ''' Drops one template (or, without a name, every template) from memory. A template whose
    ''' database copy exists loses its local copy too, so the next report reads the database.
    ''' </summary>
    Public Shared Sub InvalidateTemplateCached(Optional ByVal templateID As String = "")
        SyncLock _lockObj
            If String.IsNullOrEmpty(templateID) Then
                _templates.Clear()
                Return
            End If
            _templates.Remove(CacheKey(templateID))
        End SyncLock
        Dim fileName As String = FlexcelRepository.GetTemplateName(templateID)
        If File.Exists(fileName) AndAlso New FlexcelRepository().DataExists(templateID) Then File.Delete(fileName)
    End Sub

    ''' <summary>
    ''' Makes sure the template file exists and returns its path: the local file, else the
    ''' database copy, else one made from the tables, else the built-in default.
    ''' </summary>
    Public Shared Function BuildDummyTemplateIfNotExists(ByVal template As String, Optional ByVal data As List(Of DataTable) = Nothing) As String
        Dim fileName As String = FlexcelRepository.GetTemplateName(template)
        If File.Exists(fileName) OrElse data Is Nothing OrElse data.Count = 0 OrElse New FlexcelRepository().DataExists(template) Then
            Return FlexcelRepository.CreateTemplateIfNotExists(template)
        End If
        Dim xls As New XlsFile(True)
        For i As Integer = 0 To data.Count - 1
            If i > 0 Then xls.InsertAndCopySheets(0, xls.SheetCount + 1, 1)
            xls.ActiveSheet = i + 1
            Dim name As String = TableNameOf(data(i), i)
            xls.SheetName = NormalizeTableName(name)
            Dim columns = data(i).Columns
            For c As Integer = 0 To columns.Count - 1
                xls.SetCellValue(i + 1, 1, c + 1, columns(c).Caption)
                xls.SetCellValue(i + 1, 2, c + 1, String.Format("<#{0}.{1}>", name, columns(c).ColumnName))
            Next
            xls.SetNamedRange(New TXlsNamedRange(String.Format("__{0}__", name), i + 1, 2, 1, 2, Math.Max(1, columns.Count), String.Empty))
        Next
        xls.ActiveSheet = 1
        xls.Save(fileName)
        Return fileName
    End Function

    Private Shared Function CacheKey(ByVal template As String) As String
        Return Context.velvatixContext.CurrentBECode & "|" & template
    End Function

    Private Shared Function LoadTemplate(ByVal template As String, ByVal data As List(Of DataTable)) As XlsFile
        Dim key As String = CacheKey(template)
        Dim content As Byte() = Nothing
        SyncLock _lockObj
            _templates.TryGetValue(key, content)
        End SyncLock
        If content Is Nothing Then
            content = File.ReadAllBytes(BuildDummyTemplateIfNotExists(template, data))
            SyncLock _lockObj
                _templates(key) = content
            End SyncLock
        End If
        Dim xls As New XlsFile(True)
        Using ms As New MemoryStream(content)
            xls.Open(ms)
        End Using
        Return xls
    End Function
#End Region

#Region " Queries "
    ''' <summary>A name that a template can use for a table: anything but letters, digits and _ becomes _.</summary>
    Public Shared Function NormalizeTableName(ByVal name As String) As String
        Return Regex.Replace(If(name, String.Empty), "[^A-Za-z0-9_]", "_")
    End Function

    ''' <summary>The rows of the query, as a table named after it.</summary>
    Public Shared Function QD2Datatable(ByVal qd As QD) As DataTable
        Return qd.Extract(String.Empty, NormalizeTableName(qd.QdId))
    End Function

    ''' <summary>Table Parameters: one row with the query's id and the value of each of its parameters.</summary>
    Public Shared Function QD2Parameters(ByVal qd As QD) As DataTable
        Dim table As New DataTable("Parameters")
        table.Columns.Add("QdId", GetType(String))
        For Each p As String In qd.Parameters.Keys
            If Not table.Columns.Contains(p) Then table.Columns.Add(p, GetType(String))
        Next
        Dim row = table.NewRow()
        row("QdId") = qd.QdId
        For Each p As KeyValuePair(Of String, String) In qd.Parameters
            row(p.Key) = p.Value
        Next
        table.Rows.Add(row)
        Return table
    End Function

    ''' <summary>
    ''' The query an XLB tag names, its parameters set: XLB("Q1","P1=2024") as a formula or a
    ''' cell's comment, or plainly Q1?P1=2024.
    ''' </summary>
    Public Shared Function Tag2QD(ByVal tag As String) As QD
        Dim id As String = String.Empty
        Dim parameters = ParseXlb(tag, id)
        Dim result = QD.GetQD(id)
        For Each p As KeyValuePair(Of String, String) In parameters
            result.Parameters(p.Key) = p.Value
        Next
        Return result
    End Function

    Private Shared Function QD2Tables(ByVal qd As QD) As List(Of DataTable)
        Return New List(Of DataTable) From {QD2Datatable(qd), QD2Parameters(qd)}
    End Function

    Private Shared Function TemplateOf(ByVal qd As QD, ByVal template As String) As String
        If String.IsNullOrEmpty(template) Then Return NormalizeTableName(qd.QdId)
        Return template
    End Function

    ''' <summary>The query id and the parameters of an XLB tag; the literal arguments only.</summary>
    Private Shared Function ParseXlb(ByVal tag As String, ByRef id As String) As Dictionary(Of String, String)
        Dim text As String = If(tag, String.Empty).Trim().TrimStart("="c)
        Dim args As New List(Of String)
        Dim m = _xlbCall.Match(text)
        If m.Success Then
            For Each a As Match In Regex.Matches(m.Groups(1).Value, """((?:[^""]|"""")*)""")
                args.Add(a.Groups(1).Value.Replace("""""", """"))
            Next
        Else
            args.Add(text)
        End If
        Dim first As String = If(args.Count > 0, args(0), String.Empty)
        Dim q As Integer = first.IndexOf("?"c)
        id = If(q < 0, first, first.Substring(0, q)).Trim()
        Dim rest As New List(Of String)
        If q >= 0 Then rest.Add(first.Substring(q + 1))
        rest.AddRange(args.Skip(1))
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each p In String.Join("&", rest).SplitToParaDic(False)
            If p.Key.Length > 0 Then result(p.Key) = p.Value
        Next
        Return result
    End Function

    ''' <summary>The arguments of an XLB call as a link's query string: id=Q1&amp;P1=2024.</summary>
    Friend Shared Function XlbArguments(ByVal formula As String) As String
        Dim id As String = String.Empty
        Dim parameters = ParseXlb(formula, id)
        Dim result As New StringBuilder("id=" & Uri.EscapeDataString(id))
        For Each p As KeyValuePair(Of String, String) In parameters
            result.AppendFormat("&{0}={1}", Uri.EscapeDataString(p.Key), Uri.EscapeDataString(p.Value))
        Next
        Return result.ToString()
    End Function

    Friend Shared Function IsXlbFormula(ByVal value As Object) As Boolean
        Return TypeOf value Is TFormula AndAlso _xlbCall.IsMatch(CType(value, TFormula).Text)
    End Function
#End Region

#Region " After filling "
    ''' <summary>Replaces every XLB formula by its last result, so the workbook opens without the add-in.</summary>
    Public Shared Sub ConvertXLBFormula2Value(ByVal xls As XlsFile)
        ForEachCell(xls, Sub(sheet, row, col, value)
                             If IsXlbFormula(value) Then xls.SetCellValue(sheet, row, col, CType(value, TFormula).Result)
                         End Sub)
    End Sub

    ''' <summary>Links every XLB formula cell to baseUrl with the call's arguments (XlbArguments).</summary>
    Public Shared Sub ConvertXLBFormular2Hyperlink(ByVal xls As XlsFile, ByVal baseUrl As String)
        ForEachCell(xls, Sub(sheet, row, col, value)
                             If Not IsXlbFormula(value) Then Return
                             Dim link = String.Format("{0}?{1}", baseUrl, XlbArguments(CType(value, TFormula).Text))
                             xls.AddHyperLink(New TXlsCellRange(row, col, row, col), New THyperLink(link, String.Empty))
                         End Sub)
    End Sub

    ''' <summary>Turns every navigation tag into its caption, linked to its address.</summary>
    Public Shared Sub ConvertNavigationTag2Hyperlink(ByVal xls As XlsFile)
        ForEachCell(xls, Sub(sheet, row, col, value)
                             If Not TypeOf value Is String Then Return
                             Dim m = _navigationTag.Match(CStr(value))
                             If Not m.Success Then Return
                             xls.SetCellValue(sheet, row, col, m.Groups(2).Value)
                             xls.AddHyperLink(New TXlsCellRange(row, col, row, col), New THyperLink(m.Groups(1).Value, m.Groups(2).Value))
                         End Sub)
    End Sub

    ''' <summary>Calls action for every used cell of every sheet, with the sheet as the active one.</summary>
    Friend Shared Sub ForEachCell(ByVal xls As XlsFile, ByVal action As Action(Of Integer, Integer, Integer, Object))
        Dim active As Integer = xls.ActiveSheet
        For s As Integer = 1 To xls.SheetCount
            xls.ActiveSheet = s
            Dim cols As Integer = xls.ColCount
            For r As Integer = 1 To xls.RowCount
                For c As Integer = 1 To cols
                    Dim value = xls.GetCellValue(s, r, c, 0)
                    If value IsNot Nothing Then action(s, r, c, value)
                Next
            Next
        Next
        xls.ActiveSheet = active
    End Sub
#End Region

End Class
