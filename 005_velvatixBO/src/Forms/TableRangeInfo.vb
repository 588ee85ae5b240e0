Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.Helper

Namespace Forms
''' <summary>
''' A table of a form workbook shown as a grid: a block name whose first row holds the column
''' headers and whose rows under it the data (_data); a column's sample cell (its first data row)
''' decides its kind. A grid row counts from 0, its sheet row from the row under the headers.
''' </summary>
<Serializable()> _
Public Class TableRangeInfo
    Private ReadOnly _sheetIdx As Integer
    Private ReadOnly _top As Integer
    Private ReadOnly _bottom As Integer
    Private ReadOnly _columns As New List(Of ColumnInfo)

    ''' <summary>The name of the block.</summary>
    Public _nameRange As String = String.Empty
    ''' <summary>The rows of the table, a column a header.</summary>
    Public _data As New DataTable

    Friend Sub New(ByVal xls As XlsFile, ByVal range As TXlsNamedRange, ByVal isReadonly As Boolean)
        _nameRange = range.Name
        _sheetIdx = xls.ActiveSheet
        _top = range.Top
        _bottom = range.Bottom
        _data.TableName = range.Name
        For col As Integer = range.Left To range.Right
            Dim xf As Integer = 0
            Dim header As Object = xls.GetCellValue(_sheetIdx, _top, col, xf)
            If TypeOf header Is TFormula Then header = CType(header, TFormula).Result
            Dim name As String = Convert.ToString(header).Trim
            If name.Length = 0 OrElse _data.Columns.Contains(name) Then Continue For
            Dim sample As CellInfo = If(_bottom > _top, CellInfo.Read(xls, _top + 1, col, range.Top, range.Left, String.Empty, name, isReadonly), Nothing)
            _columns.Add(New ColumnInfo(name, col, sample))
            _data.Columns.Add(name, GetType(Object))
        Next
        For row As Integer = _top + 1 To _bottom
            Dim values As New List(Of Object)
            For Each column As ColumnInfo In _columns
                Dim xf As Integer = 0
                Dim value As Object = xls.GetCellValue(_sheetIdx, row, column.ExcelColIdx, xf)
                If TypeOf value Is TFormula Then value = CType(value, TFormula).Result
                values.Add(If(value, DBNull.Value))
            Next
            _data.Rows.Add(values.ToArray)
        Next
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return _nameRange
        End Get
    End Property

    Public ReadOnly Property SheetIdx() As Integer
        Get
            Return _sheetIdx
        End Get
    End Property

    Public ReadOnly Property Columns() As List(Of ColumnInfo)
        Get
            Return _columns
        End Get
    End Property

    ''' <summary>The columns by header.</summary>
    Public Function GetColumnInfoDic() As Dictionary(Of String, ColumnInfo)
        Return _columns.ToDictionary(Function(c) c.ColumnName)
    End Function

    ''' <summary>The sheet row of a grid row.</summary>
    Public Function GetExcelRowIndex(ByVal rowHandle As Integer) As Integer
        Return _top + 1 + rowHandle
    End Function

    ''' <summary>The sheet row new rows are copied from, the first data row; -1 when the table has none.</summary>
    Public Function GetExcelSampleRowIndex() As Integer
        Return If(_bottom > _top, _top + 1, -1)
    End Function

    ''' <summary>The table's rows are keyed by the key properties of the business object type whose rows it holds.</summary>
    Public Sub SetPrimaryKeys(ByVal objectType As String)
        Dim keys As List(Of String) = BOFactory.GetKeys(objectType)
        _data.PrimaryKey = (From c As DataColumn In _data.Columns Where keys.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase)).ToArray
    End Sub

    Public Overrides Function ToString() As String
        Return _nameRange
    End Function
End Class

''' <summary>A column of a table of a form workbook: its header, sheet column and sample cell.</summary>
<Serializable()> _
Public Class ColumnInfo
    Private ReadOnly _columnName As String
    Private ReadOnly _excelColIdx As Integer
    Private ReadOnly _sampleCellInfo As CellInfo

    ''' <summary>The column lies in an area the form lets the user edit.</summary>
    Public _editableV45 As Boolean

    Friend Sub New(ByVal columnName As String, ByVal excelColIdx As Integer, ByVal sample As CellInfo)
        _columnName = columnName
        _excelColIdx = excelColIdx
        _sampleCellInfo = sample
        _editableV45 = sample IsNot Nothing AndAlso Not sample.Locked
    End Sub

    Public ReadOnly Property ColumnName() As String
        Get
            Return _columnName
        End Get
    End Property

    Public ReadOnly Property ExcelColIdx() As Integer
        Get
            Return _excelColIdx
        End Get
    End Property

    ''' <summary>The cell of the first data row, Nothing for a table without rows.</summary>
    Public ReadOnly Property SampleCellInfo() As CellInfo
        Get
            Return _sampleCellInfo
        End Get
    End Property

    Public ReadOnly Property Editable() As Boolean
        Get
            Return _editableV45
        End Get
    End Property
End Class

''' <summary>A command a grid runs (select, delete, save a row): its link, the question asked first, whether it runs at once.</summary>
<Serializable()> _
Public Class URLCommand
    Public Property CommandText As String = String.Empty
    Public Property Confirmation As String = String.Empty
    Public Property RunImmediately As Boolean
    ''' <summary>The command text with the row's values put in its [name]s.</summary>
    Public Property DecoratedCommandText As String = String.Empty

    ''' <summary>The link to run: the decorated text once there is one.</summary>
    Public Function Command() As String
        Return If(String.IsNullOrEmpty(DecoratedCommandText), CommandText, DecoratedCommandText)
    End Function

    Public Function CreateCmdArgs() As velvatixCmdArgs
        Return velvatixCmdArgs.NewArgsFromURLLink(Command())
    End Function

    ''' <summary>The link's arguments with its confirmation suppressed (the user confirmed already).</summary>
    Public Function CreateSilentCmdArgs() As velvatixCmdArgs
        Return velvatixCmdArgs.NewArgsFromURLLink(velvatixCmdArgs.SuppressConfirmationText(Command()))
    End Function
End Class

''' <summary>
''' A button an editor shows beside its box that runs a link (UrlCommand), with its image; kept
''' in the editor's settings as &lt;UrlCommand Id Command Image/&gt; (the image in base 64).
''' </summary>
<Serializable()> _
Public Class ColumnURLCommand
    Public Property Id As Integer
    Public Property UrlCommand As String = String.Empty
    Public Property Image As System.Drawing.Image

    ''' <summary>The user may run the link's command.</summary>
    Public ReadOnly Property IsPermited() As Boolean
        Get
            If String.IsNullOrEmpty(UrlCommand) Then Return False
            Return UsrMan.Permission.isPermited(velvatixCmdArgs.NewArgsFromURLLink(UrlCommand).ShortCut)
        End Get
    End Property

    Public Shared Function RestoreCommandsFromXML(ByVal settingXML As XElement) As List(Of ColumnURLCommand)
        Dim result As New List(Of ColumnURLCommand)
        If settingXML Is Nothing Then Return result
        For Each e As XElement In settingXML.Descendants("UrlCommand")
            Dim item As New ColumnURLCommand With {.UrlCommand = If(e.@Command, String.Empty)}
            Integer.TryParse(e.@Id, item.Id)
            If Not String.IsNullOrEmpty(e.@Image) Then item.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(e.@Image)))
            result.Add(item)
        Next
        Return result
    End Function
End Class
End Namespace
