Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.XlsAdapter

Namespace SQLBuilder
''' <summary>
''' A workbook's sheet as an HTML form for a dashboard's Excel gadget: the form named after the
''' template holds a table of the range's cells; an unlocked cell is an input whose id gives its
''' place (s{sheet}_r{row}_c{col}) and whose name is the cell's one-cell range name, if any, so
''' that the gadget writes an edited value back to the workbook (Input_Update).
''' </summary>
Public Class Xls2Htm
    Private ReadOnly _xls As XlsFile
    Private ReadOnly _template As String

    Public Sub New(ByVal xls As XlsFile, ByVal template As String)
        _xls = xls
        _template = If(template, String.Empty)
    End Sub

    ''' <summary>The range (A1:F20, a range name, or empty for the used cells of the active sheet) as an HTML document.</summary>
    Public Function BuildHtmlForm(ByVal displayRange As String) As String
        Dim sheet As Integer = _xls.ActiveSheet
        Dim range As TXlsCellRange = Nothing
        Dim text As String = If(displayRange, String.Empty).Trim
        Dim m As Match = Regex.Match(text, "^\$?([A-Za-z]+)\$?(\d+)(?::\$?([A-Za-z]+)\$?(\d+))?$")
        If m.Success Then
            range = New TXlsCellRange(CInt(m.Groups(2).Value), ColumnIndex(m.Groups(1).Value),
                                      CInt(If(m.Groups(4).Success, m.Groups(4).Value, m.Groups(2).Value)), ColumnIndex(If(m.Groups(3).Success, m.Groups(3).Value, m.Groups(1).Value)))
        ElseIf text.Length > 0 Then
            Dim named As TXlsNamedRange = _xls.GetNamedRange(text, 0)
            If named IsNot Nothing Then
                range = named
                If named.SheetIndex > 0 Then sheet = named.SheetIndex
            End If
        End If
        If range Is Nothing Then range = New TXlsCellRange(1, 1, _xls.RowCount, _xls.ColCount)

        Dim names As New Dictionary(Of String, String)
        For i As Integer = 1 To _xls.NamedRangeCount
            Dim named As TXlsNamedRange = _xls.GetNamedRange(i)
            If named.IsOneCell AndAlso (named.SheetIndex = sheet OrElse named.SheetIndex = 0) Then names(named.Top & "_" & named.Left) = named.Name
        Next

        Dim html As New StringBuilder()
        html.Append("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=UTF-8"" /></head><body>")
        html.AppendFormat("<form id=""{0}"" name=""{0}""><table border=""0"" cellspacing=""0"" cellpadding=""2"">", WebUtility.HtmlEncode(_template))
        For row As Integer = range.Top To range.Bottom
            html.Append("<tr>")
            For col As Integer = range.Left To range.Right
                Dim xf As Integer = 0
                Dim value As Object = _xls.GetCellValue(sheet, row, col, xf)
                Dim format As TFlxFormat = _xls.GetFormat(xf)
                Dim shown As String = WebUtility.HtmlEncode(Forms.CellInfo.DisplayText(ResultOf(value), format.Format))
                Dim align As String = If(TypeOf ResultOf(value) Is Double, " align=""right""", String.Empty)
                If format.Locked Then
                    html.AppendFormat("<td{0}>{1}</td>", align, shown)
                Else
                    Dim id As String = String.Format("s{0}_r{1}_c{2}", sheet, row, col)
                    Dim name As String = Nothing
                    If Not names.TryGetValue(row & "_" & col, name) Then name = id
                    html.AppendFormat("<td><input type=""text"" id=""{0}"" name=""{1}"" value=""{2}"" onchange=""Input_Update(this.id)"" /></td>", id, WebUtility.HtmlEncode(name), shown)
                End If
            Next
            html.Append("</tr>")
        Next
        html.Append("</table></form></body></html>")
        Return html.ToString
    End Function

    ''' <summary>A column's number from its letters: A is 1, AA is 27.</summary>
    Private Shared Function ColumnIndex(ByVal letters As String) As Integer
        Dim result As Integer = 0
        For Each c As Char In letters.ToUpper
            result = result * 26 + (AscW(c) - AscW("A"c) + 1)
        Next
        Return result
    End Function

    Private Shared Function ResultOf(ByVal value As Object) As Object
        If TypeOf value Is TFormula Then Return CType(value, TFormula).Result
        Return value
    End Function

    ''' <summary>A cell's value as its number format shows it; a date format shows the date.</summary>
    Private Shared Function CellText(ByVal value As Object, ByVal format As String) As String
        value = ResultOf(value)
        If value Is Nothing Then Return String.Empty
        If Not TypeOf value Is Double OrElse String.IsNullOrEmpty(format) OrElse format.Equals("General", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToString(value)
        Dim number As Double = CDbl(value)
        If Regex.IsMatch(format, "[dy]", RegexOptions.IgnoreCase) Then Return DateTime.FromOADate(number).ToShortDateString
        Try
            Return number.ToString(format)
        Catch ex As FormatException
            Return number.ToString()
        End Try
    End Function
End Class
End Namespace
