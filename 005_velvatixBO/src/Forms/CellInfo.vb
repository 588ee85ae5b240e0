Imports System.Drawing
Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.Helper

Namespace Forms
''' <summary>
''' A cell of a form workbook as a form shows it: its place (sheet, row, column; in pixels X1,
''' Y1, Width, Height from the top left of the form's range), value, text as displayed, format
''' and the control it becomes. A comment beginning lanletec: defines the control,
''' lanletec:ComboBox?lookup=CA&amp;Caption=Account&amp;items=A:Alpha|B:Beta: its kind (CtrlType)
''' and parameters (GetParamValue): lookup (LookupCode), tag (CurrentLookupTag, an XLB tag whose
''' [name]s take the values of those one-cell names), items, multi (IsMultiValues), icon
''' (IconName), new (GetShortCommandForNew), f_column (GetFilterDictionary), tab (its order),
''' regex and error, errortitle (its validation). Without one, the format decides: a locked cell
''' is a label, a wrapped one a memo, a date a date box, any other a text box; in a table, the
''' column kinds. Any other comment is a note for the user (Notes).
''' </summary>
<Serializable()> _
Public Class CellInfo
    Private Const DefinitionPrefix As String = "lanletec:"

    Private _sheet As Integer
    Private _row As Integer
    Private _col As Integer
    Private _name As String = String.Empty
    Private _mappedToField As String = String.Empty
    Private _value As String = String.Empty
    Private _originalValue As String = String.Empty
    Private _text As String = String.Empty
    Private _formula As String = String.Empty
    Private _templateFormula As String = String.Empty
    Private _notes As String = String.Empty
    Private _controlType As CtrlType = CtrlType.TextBox
    Private _params As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private _lookupTag As String = String.Empty
    Private _isReadonly As Boolean
    Private _hidden As Boolean
    <NonSerialized()> Private _format As New TFlxFormat
    Private _x1 As Integer
    Private _y1 As Integer
    Private _width As Integer
    Private _height As Integer

    ''' <summary>The fixed items of a list control (items=code:description|...), or the lookup's once read.</summary>
    Public _items As SimpleInfo()
    ''' <summary>The rule a value must follow (regex), Nothing when there is none.</summary>
    Public _validationInfo As Object
    ''' <summary>The order of the control among the form's (tab).</summary>
    Public _tabGroup As Integer
    Public _cellDataType As CellDataType = CellDataType.CELL_TYPE_STRING
    ''' <summary>The cell lies in an area the form lets the user edit.</summary>
    Public EditableV45 As Boolean

#Region " Place "

    Public ReadOnly Property Sheet() As Integer
        Get
            Return _sheet
        End Get
    End Property

    Public ReadOnly Property Row() As Integer
        Get
            Return _row
        End Get
    End Property

    Public ReadOnly Property Col() As Integer
        Get
            Return _col
        End Get
    End Property

    ''' <summary>The cell as the form's controls and formulas name it: s1_r5_c3.</summary>
    Public ReadOnly Property CellAddress() As String
        Get
            Return String.Format("s{0}_r{1}_c{2}", _sheet, _row, _col)
        End Get
    End Property

    ''' <summary>The cell as the editable areas list it: S1_R5_C3.</summary>
    Public ReadOnly Property CellCoordinate() As String
        Get
            Return String.Format("S{0}_R{1}_C{2}", _sheet, _row, _col)
        End Get
    End Property

    Public ReadOnly Property X1() As Integer
        Get
            Return _x1
        End Get
    End Property

    Public ReadOnly Property Y1() As Integer
        Get
            Return _y1
        End Get
    End Property

    Public ReadOnly Property Width() As Integer
        Get
            Return _width
        End Get
    End Property

    Public ReadOnly Property Height() As Integer
        Get
            Return _height
        End Get
    End Property

    ''' <summary>Its row or its column is hidden.</summary>
    Public ReadOnly Property Hidden() As Boolean
        Get
            Return _hidden
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return CellAddress
    End Function

#End Region

#Region " Value "

    ''' <summary>The one-cell name of the cell; empty when it has none.</summary>
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    ''' <summary>The field the cell fills: its name, or in a table its column's header.</summary>
    Public ReadOnly Property MappedToField() As String
        Get
            Return _mappedToField
        End Get
    End Property

    ''' <summary>The value as text; a value set that differs from the cell's makes it dirty.</summary>
    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal value As String)
            _value = If(value, String.Empty)
        End Set
    End Property

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return _value <> _originalValue
        End Get
    End Property

    ''' <summary>The value as the cell displays it (the value once changed); a list control sets the text of the item chosen.</summary>
    Public Property Text() As String
        Get
            Return If(IsDirty, _value, _text)
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property

    ''' <summary>The cell's formula; empty when it holds a value.</summary>
    Public ReadOnly Property Formula() As String
        Get
            Return _formula
        End Get
    End Property

    ''' <summary>The formula the cell takes back when its value is cleared; its own formula at first.</summary>
    Public Property TemplateFormula() As String
        Get
            Return _templateFormula
        End Get
        Set(ByVal value As String)
            _templateFormula = If(value, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' The value to write back to the workbook: a formula as its text, a number or a date as
    ''' such when the cell holds one, a number typed into a blank or General cell (not a text
    ''' cell, @) as a number, else the text.
    ''' </summary>
    Public Function CellValue() As Object
        If _value.StartsWith("=") OrElse _value.Length = 0 Then Return _value
        Select Case _cellDataType
            Case CellDataType.CELL_TYPE_NUMBER, CellDataType.CELL_TYPE_CURRENCY
                Dim number As Double
                If Double.TryParse(_value, number) Then Return number
            Case CellDataType.CELL_TYPE_STRING
                Dim number As Double
                Dim general As Boolean = Format.Format.Length = 0 OrElse Format.Format.Equals("General", StringComparison.OrdinalIgnoreCase)
                If Format.Format <> "@" AndAlso (general OrElse _originalValue.Length = 0) AndAlso Double.TryParse(_value, number) Then Return number
            Case CellDataType.CELL_TYPE_DATE
                Dim day As Date
                If Date.TryParse(_value, day) Then Return day
        End Select
        Return _value
    End Function

    ''' <summary>The comment of the cell, unless it defines the control.</summary>
    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

#End Region

#Region " Format "

    Public ReadOnly Property Format() As TFlxFormat
        Get
            If _format Is Nothing Then _format = New TFlxFormat
            Return _format
        End Get
    End Property

    ''' <summary>The cell may not be changed; an editable area of the form may unlock it.</summary>
    Public Property Locked() As Boolean
        Get
            Return Format.Locked
        End Get
        Set(ByVal value As Boolean)
            Format.Locked = value
        End Set
    End Property

    ''' <summary>The form is shown read-only.</summary>
    Public ReadOnly Property IsReadonly() As Boolean
        Get
            Return _isReadonly
        End Get
    End Property

    Public ReadOnly Property ForeColor() As Color
        Get
            Return Format.Font.Color
        End Get
    End Property

    Public ReadOnly Property BackColor() As Color
        Get
            If Format.FillPattern.Pattern = TFlxPatternStyle.None Then Return Color.White
            Return Format.FillPattern.FgColor
        End Get
    End Property

    ''' <summary>Black when the cell has a border, else none.</summary>
    Public ReadOnly Property BorderColor() As Color
        Get
            With Format.Borders
                If {.Top, .Bottom, .Left, .Right}.Any(Function(b) b.Style <> TFlxBorderStyle.None) Then Return Color.Black
            End With
            Return Color.Empty
        End Get
    End Property

    ''' <summary>The cell has no fill and an automatic (black) font: the control keeps the theme's colours.</summary>
    Public ReadOnly Property UseSystemTheme() As Boolean
        Get
            Return Format.FillPattern.Pattern = TFlxPatternStyle.None AndAlso Format.Font.Color.ToArgb = Color.Black.ToArgb
        End Get
    End Property

    ''' <summary>The cell's own colours are to be shown on its control.</summary>
    Public ReadOnly Property HavingNewConditionalFormat() As Boolean
        Get
            Return Not UseSystemTheme
        End Get
    End Property

    ''' <summary>The cell's horizontal alignment on the middle line; numbers to the right when general.</summary>
    Public Function HAligment() As ContentAlignment
        Select Case Format.HAlignment
            Case THFlxAlignment.center, THFlxAlignment.center_across_selection : Return ContentAlignment.MiddleCenter
            Case THFlxAlignment.right : Return ContentAlignment.MiddleRight
            Case THFlxAlignment.general
                If _cellDataType <> CellDataType.CELL_TYPE_STRING AndAlso _cellDataType <> CellDataType.CELL_TYPE_BOOLEAN Then Return ContentAlignment.MiddleRight
        End Select
        Return ContentAlignment.MiddleLeft
    End Function

    ''' <summary>As HAligment, on the top line for wrapped text.</summary>
    Public Function ContentAlignment() As ContentAlignment
        Dim middle As ContentAlignment = HAligment()
        If Not Format.WrapText Then Return middle
        Return CType(CInt(middle) \ 16, ContentAlignment)
    End Function

#End Region

#Region " Control "

    Public ReadOnly Property ControlType() As CtrlType
        Get
            Return _controlType
        End Get
    End Property

    ''' <summary>A parameter of the control's definition; empty when it has none.</summary>
    Public Function GetParamValue(ByVal key As String) As String
        Dim value As String = Nothing
        If _params.TryGetValue(If(key, String.Empty), value) Then Return value
        Return String.Empty
    End Function

    Public ReadOnly Property LookupCode() As String
        Get
            Return GetParamValue("lookup")
        End Get
    End Property

    Public ReadOnly Property CurrentLookupTag() As String
        Get
            Return _lookupTag
        End Get
    End Property

    Public ReadOnly Property IconName() As String
        Get
            Return GetParamValue("icon")
        End Get
    End Property

    Public ReadOnly Property IsMultiValues() As Boolean
        Get
            Return GetParamValue("multi").MatchesRegExp("^(Y|1|True)$", True)
        End Get
    End Property

    Public ReadOnly Property Items() As SimpleInfo()
        Get
            Return _items
        End Get
    End Property

    ''' <summary>The items by code; Nothing when the control has none.</summary>
    Public Function ItemDic() As Dictionary(Of String, SimpleInfo)
        If _items Is Nothing Then Return Nothing
        Dim result As New Dictionary(Of String, SimpleInfo)
        For Each item As SimpleInfo In _items
            If Not result.ContainsKey(item.Code) Then result.Add(item.Code, item)
        Next
        Return result
    End Function

    ''' <summary>The filters of the lookup: the parameters f_column, by column.</summary>
    Public Function GetFilterDictionary() As Dictionary(Of String, String)
        Return _params.Where(Function(p) p.Key.StartsWith("f_", StringComparison.OrdinalIgnoreCase)).ToDictionary(Function(p) p.Key.Substring(2), Function(p) p.Value)
    End Function

    ''' <summary>The command that creates a new item of the lookup.</summary>
    Public Function GetShortCommandForNew() As String
        Return GetParamValue("new")
    End Function

#End Region

#Region " Validation "

    ''' <summary>The cell's value is a number where it holds numbers and follows its pattern.</summary>
    Public Function IsValid() As Boolean
        Return Follows(Text)
    End Function

    Private Function Follows(ByVal text As String) As Boolean
        If String.IsNullOrEmpty(text) OrElse text.StartsWith("=") Then Return True
        If (_cellDataType = CellDataType.CELL_TYPE_NUMBER OrElse _cellDataType = CellDataType.CELL_TYPE_CURRENCY) AndAlso Not IsNumeric(text) Then Return False
        Dim pattern As Regex = TryCast(_validationInfo, Regex)
        Return pattern Is Nothing OrElse pattern.IsMatch(text)
    End Function

    ''' <summary>Whether a new value may be entered in the cell.</summary>
    Public Function CheckCellValidation(ByVal xls As XlsFile, ByVal newValue As String) As Boolean
        Return Follows(If(newValue, String.Empty).Trim)
    End Function

    ''' <summary>The cell has a rule whose breach is told to the user.</summary>
    Public Function ShowErrorMessage() As Boolean
        Return _validationInfo IsNot Nothing OrElse _cellDataType = CellDataType.CELL_TYPE_NUMBER OrElse _cellDataType = CellDataType.CELL_TYPE_CURRENCY
    End Function

    Public Function GetCellErrorMessage() As String
        Return StrUtilities.Nz(GetParamValue("error"), String.Format(SatResourceProxy.ResStr("Value {0} is not valid"), Text))
    End Function

    Public Function GetCellErrorMessageHeader() As String
        Return StrUtilities.Nz(GetParamValue("errortitle"), StrUtilities.Nz(_mappedToField, CellAddress))
    End Function

#End Region

#Region " Factory "

    Private Sub New()
    End Sub

    ''' <summary>A cell of those coordinates with no workbook: no value, a text box.</summary>
    Public Shared Function GetCellInfo(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer, ByVal isReadonly As Boolean) As CellInfo
        Return New CellInfo With {._sheet = sheet, ._row = row, ._col = col, ._isReadonly = isReadonly}
    End Function

    ''' <summary>
    ''' The cell of the workbook (its sheet active) as a form shows it, placed from the origin
    ''' (top row, left column); in a table (columnName given) as a grid's column.
    ''' </summary>
    Friend Shared Function Read(ByVal xls As XlsFile, ByVal row As Integer, ByVal col As Integer, ByVal originRow As Integer, ByVal originCol As Integer,
                                ByVal name As String, ByVal columnName As String, ByVal isReadonly As Boolean) As CellInfo
        Dim item As New CellInfo With {._sheet = xls.ActiveSheet, ._row = row, ._col = col, ._name = If(name, String.Empty), ._isReadonly = isReadonly}
        item._mappedToField = If(String.IsNullOrEmpty(columnName), item._name, columnName)
        Dim xf As Integer = 0
        Dim raw As Object = xls.GetCellValue(item._sheet, row, col, xf)
        item._format = xls.GetFormat(xf)
        If TypeOf raw Is TFormula Then
            item._formula = CType(raw, TFormula).Text
            raw = CType(raw, TFormula).Result
        End If
        item._templateFormula = item._formula
        item._value = If(raw Is Nothing, String.Empty, Convert.ToString(raw))
        item._originalValue = item._value
        item._text = DisplayText(raw, item._format.Format)
        item._cellDataType = DataType(raw, item._format.Format)
        For c As Integer = originCol To col - 1
            item._x1 += ColumnPixels(xls, c)
        Next
        For r As Integer = originRow To row - 1
            item._y1 += RowPixels(xls, r)
        Next
        item._width = ColumnPixels(xls, col)
        item._height = RowPixels(xls, row)
        item._hidden = item._width = 0 OrElse item._height = 0
        item.ReadDefinition(xls, xls.GetComment(row, col), Not String.IsNullOrEmpty(columnName))
        Return item
    End Function

    Private Sub ReadDefinition(ByVal xls As XlsFile, ByVal comment As String, ByVal inTable As Boolean)
        Dim kind As String = String.Empty
        If comment.StartsWith(DefinitionPrefix, StringComparison.OrdinalIgnoreCase) Then
            Dim definition As String = comment.Substring(DefinitionPrefix.Length).TrimStart("/"c).Trim
            Dim q As Integer = definition.IndexOf("?"c)
            kind = If(q < 0, definition, definition.Substring(0, q)).Trim
            If q >= 0 Then _params = New Dictionary(Of String, String)(definition.Substring(q + 1).SplitToParaDic(False), StringComparer.OrdinalIgnoreCase)
        Else
            _notes = comment
        End If
        Dim parsed As CtrlType
        If [Enum].TryParse(kind, True, parsed) AndAlso parsed <> CtrlType.None Then
            _controlType = parsed
        ElseIf Format.Locked Then
            _controlType = CtrlType.Label
        ElseIf Format.WrapText Then
            _controlType = CtrlType.Memo
        ElseIf _cellDataType = CellDataType.CELL_TYPE_DATE Then
            _controlType = CtrlType.DateTime
        Else
            _controlType = CtrlType.TextBox
        End If
        If inTable Then _controlType = ColumnKind(_controlType, Format.Locked)
        Dim items As String = GetParamValue("items")
        If items.Length > 0 Then
            _items = (From part In items.Split("|"c) Let pair = part.Split(":"c)
                      Select New SimpleInfo With {._Code = pair(0).Trim, ._Description = If(pair.Length > 1, pair(1).Trim, pair(0).Trim)}).ToArray
        End If
        Dim regexText As String = GetParamValue("regex")
        If regexText.Length > 0 Then _validationInfo = New Regex(regexText)
        Integer.TryParse(GetParamValue("tab"), _tabGroup)
        _lookupTag = Regex.Replace(GetParamValue("tag"), "\[(\w+)\]",
            Function(m)
                Dim named As TXlsNamedRange = xls.GetNamedRange(m.Groups(1).Value, 0)
                If named Is Nothing OrElse Not named.IsOneCell Then Return m.Value
                Dim xf As Integer = 0
                Dim value As Object = xls.GetCellValue(If(named.SheetIndex > 0, named.SheetIndex, xls.ActiveSheet), named.Top, named.Left, xf)
                If TypeOf value Is TFormula Then value = CType(value, TFormula).Result
                Return Convert.ToString(value)
            End Function)
    End Sub

    ''' <summary>The grid column a control becomes in a table.</summary>
    Private Shared Function ColumnKind(ByVal kind As CtrlType, ByVal locked As Boolean) As CtrlType
        Select Case kind
            Case CtrlType.CheckBox, CtrlType.CheckBoxColumn : Return CtrlType.CheckBoxColumn
            Case CtrlType.ComboBox, CtrlType.ComboboxColumn : Return CtrlType.ComboboxColumn
            Case CtrlType.Button, CtrlType.ButtonColumn : Return CtrlType.ButtonColumn
            Case CtrlType.LinkLabel, CtrlType.LinkColumn : Return CtrlType.LinkColumn
            Case CtrlType.ImageBox, CtrlType.ImageColumn : Return CtrlType.ImageColumn
            Case CtrlType.Label, CtrlType.Labellable, CtrlType.Text, CtrlType.ReadonlyBox : Return CtrlType.Labellable
            Case CtrlType.TextBoxcolumn : Return CtrlType.TextBoxcolumn
            Case Else : Return If(locked, CtrlType.Labellable, CtrlType.ButtonEditColumn)
        End Select
    End Function

    Private Shared Function DataType(ByVal value As Object, ByVal format As String) As CellDataType
        If TypeOf value Is Boolean Then Return CellDataType.CELL_TYPE_BOOLEAN
        If Not TypeOf value Is Double Then Return CellDataType.CELL_TYPE_STRING
        If IsDateFormat(format) Then Return CellDataType.CELL_TYPE_DATE
        If Regex.IsMatch(If(format, String.Empty), "[$€£¥₫]|#,##0\.00") Then Return CellDataType.CELL_TYPE_CURRENCY
        Return CellDataType.CELL_TYPE_NUMBER
    End Function

    Private Shared Function IsDateFormat(ByVal format As String) As Boolean
        Return Regex.IsMatch(Regex.Replace(If(format, String.Empty), """[^""]*""|\[[^\]]*\]", String.Empty), "[dy]", RegexOptions.IgnoreCase)
    End Function

    ''' <summary>A value as its number format shows it: a date format shows the date.</summary>
    Friend Shared Function DisplayText(ByVal value As Object, ByVal format As String) As String
        If value Is Nothing Then Return String.Empty
        If Not TypeOf value Is Double OrElse String.IsNullOrEmpty(format) OrElse format.Equals("General", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToString(value)
        Dim number As Double = CDbl(value)
        If IsDateFormat(format) Then Return DateTime.FromOADate(number).ToShortDateString
        Try
            Return number.ToString(format)
        Catch ex As FormatException
            Return number.ToString()
        End Try
    End Function

    ''' <summary>A column's width in pixels (a character 7 pixels, and 5 of padding); 0 when hidden.</summary>
    Friend Shared Function ColumnPixels(ByVal xls As XlsFile, ByVal col As Integer) As Integer
        Dim width As Integer = xls.GetColWidth(col)
        If width = 0 Then Return 0
        Return CInt(width / 256.0 * 7 + 5)
    End Function

    ''' <summary>A row's height in pixels (96 to the inch); 0 when hidden.</summary>
    Friend Shared Function RowPixels(ByVal xls As XlsFile, ByVal row As Integer) As Integer
        Return CInt(xls.GetRowHeight(row) / 20.0 * 96 / 72)
    End Function

#End Region

End Class
End Namespace
