Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

''' <summary>
''' Fills the Word (RTF) report templates of RtfRepository with the data of a screen, with the
''' tags of the Excel templates: &lt;#name&gt; a variable, &lt;#table.field&gt; a field. A table row
''' of the document that holds a tag of a table is repeated once for each row of that table (and
''' left out when it has none); a tag elsewhere takes the table's first row. A template that is
''' neither on disk nor in the database is made from the data: a heading and a table for each.
''' </summary>
Public NotInheritable Class RtfReporter

    Private Shared ReadOnly _latin1 As Encoding = Encoding.GetEncoding(28591)
    Private Shared ReadOnly _tag As New Regex("<#([^<>{}\\]+)>")
    Private Shared ReadOnly _tableRow As New Regex("\\trowd(?:(?!\\trowd).)*?\\row(?![A-Za-z])", RegexOptions.Singleline)

    Private Sub New()
    End Sub

    ''' <summary>Writes the filled document (RtfRepository.GetReportFileName) and returns its path.</summary>
    Public Shared Function CreateReport(ByVal data As List(Of DataTable), ByVal template As String, Optional ByVal variables As Dictionary(Of String, String) = Nothing) As String
        If data Is Nothing Then data = New List(Of DataTable)
        Dim tables As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To data.Count - 1
            If data(i) IsNot Nothing Then tables(If(String.IsNullOrEmpty(data(i).TableName), "Table" & (i + 1), data(i).TableName)) = data(i)
        Next
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If variables IsNot Nothing Then
            For Each v As KeyValuePair(Of String, String) In variables
                values(v.Key) = v.Value
            Next
        End If

        Dim document As String = File.ReadAllText(TemplateFile(template, tables), _latin1)
        document = _tableRow.Replace(document, Function(m) RepeatRow(m.Value, tables, values))
        document = FillTags(document, tables, values, Nothing, Nothing)
        Dim fileName As String = RtfRepository.GetReportFileName(template)
        File.WriteAllText(fileName, document, _latin1)
        Return fileName
    End Function

    ''' <summary>The query's rows and parameters; without a template name the template is named after the query.</summary>
    Public Shared Function CreateReport(ByVal qd As QD, Optional ByVal template As String = Nothing, Optional ByVal variables As Dictionary(Of String, String) = Nothing) As String
        Dim data As New List(Of DataTable) From {FlexelReporter.QD2Datatable(qd), FlexelReporter.QD2Parameters(qd)}
        If String.IsNullOrEmpty(template) Then template = FlexelReporter.NormalizeTableName(qd.QdId)
        Return CreateReport(data, template, variables)
    End Function

    ''' <summary>The local template, else the database copy, else one made from the tables.</summary>
    Private Shared Function TemplateFile(ByVal template As String, ByVal tables As Dictionary(Of String, DataTable)) As String
        Dim fileName As String = RtfRepository.GetTemplateName(template)
        If File.Exists(fileName) Then Return fileName
        Dim repository As New RtfRepository()
        If repository.DataExists(template) Then
            repository.DownLoadTemplate(template)
            Return fileName
        End If
        Dim rtf As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0\fs20" & vbCrLf)
        For Each t As KeyValuePair(Of String, DataTable) In tables
            rtf.AppendFormat("{{\b {0}}}\par" & vbCrLf, Escape(t.Key))
            Dim columns = t.Value.Columns
            If columns.Count = 0 Then Continue For
            Dim width As Integer = 9000 \ columns.Count
            Dim cells As New StringBuilder("\trowd")
            For c As Integer = 1 To columns.Count
                cells.AppendFormat("\cellx{0}", c * width)
            Next
            rtf.Append(cells.ToString())
            For Each col As DataColumn In columns
                rtf.AppendFormat("\intbl {{\b {0}}}\cell", Escape(col.Caption))
            Next
            rtf.Append("\row" & vbCrLf).Append(cells.ToString())
            For Each col As DataColumn In columns
                rtf.AppendFormat("\intbl <#{0}.{1}>\cell", t.Key, col.ColumnName)
            Next
            rtf.Append("\row" & vbCrLf & "\pard\par" & vbCrLf)
        Next
        rtf.Append("}")
        File.WriteAllText(fileName, rtf.ToString(), _latin1)
        Return fileName
    End Function

    ''' <summary>A table row that holds a tag of a table, once for each row of it; other rows as they are.</summary>
    Private Shared Function RepeatRow(ByVal row As String, ByVal tables As Dictionary(Of String, DataTable), ByVal values As Dictionary(Of String, String)) As String
        For Each m As Match In _tag.Matches(row)
            Dim tag As String = m.Groups(1).Value.Trim()
            Dim dot As Integer = tag.IndexOf("."c)
            If dot < 0 OrElse values.ContainsKey(tag) OrElse Not tables.ContainsKey(tag.Substring(0, dot)) Then Continue For
            Dim table = tables(tag.Substring(0, dot))
            Dim result As New StringBuilder()
            For Each dr As DataRow In table.Rows
                result.Append(FillTags(row, tables, values, table, dr))
            Next
            Return result.ToString()
        Next
        Return row
    End Function

    Private Shared Function FillTags(ByVal text As String, ByVal tables As Dictionary(Of String, DataTable), ByVal values As Dictionary(Of String, String), ByVal rowTable As DataTable, ByVal row As DataRow) As String
        Return _tag.Replace(text, Function(m) Escape(ValueOf(m.Groups(1).Value.Trim(), tables, values, rowTable, row)))
    End Function

    ''' <summary>The text of a tag: a variable, or a field of the row given for its table, else of the table's first row.</summary>
    Private Shared Function ValueOf(ByVal tag As String, ByVal tables As Dictionary(Of String, DataTable), ByVal values As Dictionary(Of String, String), ByVal rowTable As DataTable, ByVal row As DataRow) As String
        If values.ContainsKey(tag) Then Return values(tag)
        Dim dot As Integer = tag.IndexOf("."c)
        If dot < 0 OrElse Not tables.ContainsKey(tag.Substring(0, dot)) Then Return String.Empty
        Dim table = tables(tag.Substring(0, dot))
        Dim field As String = tag.Substring(dot + 1)
        If table IsNot rowTable Then row = If(table.Rows.Count > 0, table.Rows(0), Nothing)
        If row Is Nothing OrElse Not table.Columns.Contains(field) Then Return String.Empty
        Dim value = row(field)
        If TypeOf value Is DBNull Then Return String.Empty
        If TypeOf value Is Date AndAlso CDate(value).TimeOfDay = TimeSpan.Zero Then Return CDate(value).ToString("d", CultureInfo.CurrentCulture)
        Return Convert.ToString(value, CultureInfo.CurrentCulture)
    End Function

    ''' <summary>Text as RTF: braces and backslashes escaped, line breaks as \line, other than ASCII as \u.</summary>
    Private Shared Function Escape(ByVal text As String) As String
        Dim result As New StringBuilder()
        For Each ch As Char In text.Replace(vbCrLf, vbLf)
            Select Case ch
                Case "\"c, "{"c, "}"c
                    result.Append("\"c).Append(ch)
                Case ControlChars.Lf
                    result.Append("\line ")
                Case Else
                    If AscW(ch) > 127 Then
                        result.AppendFormat("\u{0}?", CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)))
                    Else
                        result.Append(ch)
                    End If
            End Select
        Next
        Return result.ToString()
    End Function
End Class
