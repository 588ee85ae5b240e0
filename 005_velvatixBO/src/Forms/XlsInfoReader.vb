Imports System.Drawing
Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.Helper

Namespace Forms
''' <summary>
''' Reads what a form workbook defines through its names: each one-cell name a control
''' (CellInfo), names beginning panel_ the panels that group them, the blocks a pattern names
''' the tables shown as grids (TableRangeInfo), and the pictures of a sheet (ExcelUIInfo). Places
''' are counted from the top left cell of the range they are read in.
''' </summary>
Public Class XlsInfoReader
    Private Const PanelPrefix As String = "^panel_"
    Private ReadOnly _xls As XlsFile
    Private ReadOnly _isReadonly As Boolean

    Public Sub New(ByVal xls As XlsFile, ByVal isReadonly As Boolean)
        _xls = xls
        _isReadonly = isReadonly
    End Sub

    Private Function Names() As List(Of TXlsNamedRange)
        Return Enumerable.Range(1, _xls.NamedRangeCount).Select(Function(i) _xls.GetNamedRange(i)).ToList
    End Function

    Private Function SheetOf(ByVal range As TXlsNamedRange) As Integer
        Return If(range.SheetIndex > 0, range.SheetIndex, _xls.ActiveSheet)
    End Function

    ''' <summary>Runs the reading with the range's sheet active, then gives the sheet back.</summary>
    Private Function OnSheet(Of T)(ByVal sheet As Integer, ByVal read As Func(Of T)) As T
        Dim active As Integer = _xls.ActiveSheet
        _xls.ActiveSheet = sheet
        Try
            Return read()
        Finally
            _xls.ActiveSheet = active
        End Try
    End Function

    ''' <summary>The control of a one-cell name, placed from the sheet's first cell; Nothing for another name.</summary>
    Public Function ReadCellInfo(ByVal name As String) As CellInfo
        Dim range As TXlsNamedRange = _xls.GetNamedRange(name, 0)
        If range Is Nothing OrElse Not range.IsOneCell Then Return Nothing
        Return OnSheet(SheetOf(range), Function() CellInfo.Read(_xls, range.Top, range.Left, 1, 1, range.Name, String.Empty, _isReadonly))
    End Function

    ''' <summary>The control of a cell given by place (a cell of a table's rows), placed from the sheet's first cell.</summary>
    Public Function ReadCellInfo(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer) As CellInfo
        Return OnSheet(sheet, Function() CellInfo.Read(_xls, row, col, 1, 1, String.Empty, String.Empty, _isReadonly))
    End Function

    ''' <summary>The controls of the form within a range name (all of them for an empty one), by row and column.</summary>
    Public Function GetCellInfos(Optional ByVal rangeName As String = "") As List(Of CellInfo)
        Dim area As TXlsNamedRange = If(String.IsNullOrEmpty(rangeName), Nothing, _xls.GetNamedRange(rangeName, 0))
        Dim controls = New ExcelReader(_xls).GetNameInfos_FormControl().Select(Function(info) _xls.GetNamedRange(info.Code, 0))
        Dim result As New List(Of CellInfo)
        For Each range As TXlsNamedRange In controls.OrderBy(Function(r) SheetOf(r)).ThenBy(Function(r) r.Top).ThenBy(Function(r) r.Left)
            If area IsNot Nothing AndAlso (SheetOf(range) <> SheetOf(area) OrElse range.Top < area.Top OrElse range.Top > area.Bottom OrElse range.Left < area.Left OrElse range.Left > area.Right) Then Continue For
            Dim top As Integer = If(area Is Nothing, 1, area.Top)
            Dim left As Integer = If(area Is Nothing, 1, area.Left)
            result.Add(OnSheet(SheetOf(range), Function() CellInfo.Read(_xls, range.Top, range.Left, top, left, range.Name, String.Empty, _isReadonly)))
        Next
        Return result
    End Function

    ''' <summary>The panels of the form: the names beginning panel_.</summary>
    Public Function GetPanelInfos() As List(Of PanelInfo)
        Return (From range In Names() Where Regex.IsMatch(range.Name, PanelPrefix, RegexOptions.IgnoreCase) AndAlso Not range.IsOneCell
                Select New PanelInfo(range, GetCellInfos(range.Name))).ToList
    End Function

    ''' <summary>The tables of the blocks whose names match the pattern (case ignored), e.g. ^t_|^grid_.</summary>
    Public Function GetTableInfos(ByVal pattern As String) As List(Of TableRangeInfo)
        Return (From range In Names() Where Regex.IsMatch(range.Name, pattern, RegexOptions.IgnoreCase) AndAlso Not range.IsOneCell
                Select OnSheet(SheetOf(range), Function() New TableRangeInfo(_xls, range, _isReadonly))).ToList
    End Function

    ''' <summary>The pictures of the range's sheet whose top left corner lies in it (the active sheet's all for an empty range).</summary>
    Public Function ReadImages(ByVal rangeName As String) As List(Of ExcelUIInfo)
        Dim area As TXlsNamedRange = If(String.IsNullOrEmpty(rangeName), Nothing, _xls.GetNamedRange(rangeName, 0))
        Dim sheet As Integer = If(area Is Nothing, _xls.ActiveSheet, SheetOf(area))
        Return OnSheet(sheet,
            Function()
                Dim result As New List(Of ExcelUIInfo)
                For i As Integer = 1 To _xls.ImageCount
                    Dim anchor As TClientAnchor = _xls.GetImageProperties(i).Anchor
                    If area IsNot Nothing AndAlso (anchor.Row1 < area.Top OrElse anchor.Row1 > area.Bottom OrElse anchor.Col1 < area.Left OrElse anchor.Col1 > area.Right) Then Continue For
                    result.Add(New ExcelUIInfo(_xls, sheet, anchor, If(area Is Nothing, 1, area.Top), If(area Is Nothing, 1, area.Left), _xls.GetImage(i)))
                Next
                Return result
            End Function)
    End Function
End Class

''' <summary>A panel of a form workbook: a block name grouping the controls in it.</summary>
<Serializable()> _
Public Class PanelInfo
    Private ReadOnly _panelName As String
    Private ReadOnly _cellInfos As List(Of CellInfo)

    Friend Sub New(ByVal range As TXlsNamedRange, ByVal cellInfos As List(Of CellInfo))
        _panelName = range.Name
        _cellInfos = cellInfos
    End Sub

    ''' <summary>The controls of the panel, placed from its top left cell.</summary>
    Public ReadOnly Property CellInfos() As List(Of CellInfo)
        Get
            Return _cellInfos
        End Get
    End Property

    Public ReadOnly Property PanelName() As String
        Get
            Return _panelName
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return _panelName
    End Function
End Class

''' <summary>A picture of a form workbook: where it is, in pixels from the form's top left, and the image.</summary>
<Serializable()> _
Public Class ExcelUIInfo
    Private ReadOnly _sheet As Integer
    Private ReadOnly _row As Integer
    Private ReadOnly _col As Integer
    Private ReadOnly _x1 As Integer
    Private ReadOnly _y1 As Integer
    Private ReadOnly _width As Integer
    Private ReadOnly _height As Integer
    Private ReadOnly _data As Byte()

    Friend Sub New(ByVal xls As XlsFile, ByVal sheet As Integer, ByVal anchor As TClientAnchor, ByVal originRow As Integer, ByVal originCol As Integer, ByVal data As Byte())
        _sheet = sheet
        _row = anchor.Row1
        _col = anchor.Col1
        _x1 = Enumerable.Range(originCol, Math.Max(0, anchor.Col1 - originCol)).Sum(Function(c) CellInfo.ColumnPixels(xls, c))
        _y1 = Enumerable.Range(originRow, Math.Max(0, anchor.Row1 - originRow)).Sum(Function(r) CellInfo.RowPixels(xls, r))
        _width = Enumerable.Range(anchor.Col1, Math.Max(1, anchor.Col2 - anchor.Col1)).Sum(Function(c) CellInfo.ColumnPixels(xls, c))
        _height = Enumerable.Range(anchor.Row1, Math.Max(1, anchor.Row2 - anchor.Row1)).Sum(Function(r) CellInfo.RowPixels(xls, r))
        _data = data
    End Sub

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

    Public ReadOnly Property ControlType() As CtrlType
        Get
            Return CtrlType.ImageBox
        End Get
    End Property

    Public ReadOnly Property Image() As Image
        Get
            If _data Is Nothing OrElse _data.Length = 0 Then Return Nothing
            Return Image.FromStream(New IO.MemoryStream(_data))
        End Get
    End Property

    ''' <summary>The picture read from the workbook replaces any kept under its id.</summary>
    Public ReadOnly Property LatestImage() As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property BackColor() As Color
        Get
            Return Color.Transparent
        End Get
    End Property

    Public ReadOnly Property ForeColor() As Color
        Get
            Return Color.Black
        End Get
    End Property

    ''' <summary>The id the picture is kept under: its cell.</summary>
    Public Function GetImageId() As String
        Return String.Format("XlsImg_s{0}_r{1}_c{2}", _sheet, _row, _col)
    End Function

    Public Overrides Function ToString() As String
        Return GetImageId()
    End Function
End Class
End Namespace
