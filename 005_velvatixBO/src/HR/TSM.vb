Imports velvatix.Helper

Namespace HR
''' <summary>
''' A line of an employee's monthly timesheet (TSMs): the timesheet entries of one timesheet line
''' (TsGroup, the codes Ts0 to Ts9) over the days of the period. Cell D01 is the first day of the
''' period, D31 the 31st. A cell holds the day's quantity, or an abbreviation (ABBR) that stands for
''' an entry; SD01 to SD31 are the days' quantities. The total line adds up the others.
''' </summary>
<Serializable()> _
Public Class TSM
    Inherits Csla.BusinessBase(Of TSM)

    Private _codes As String() = New String(9) {}
    Private _tsGroup As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _isTotalLine As Boolean
    ''' <summary>The cells; a change replaces the array, so that an undo puts the old one back.</summary>
    Private _cells As String() = Enumerable.Repeat(String.Empty, 31).ToArray
    Private _savedCells As String() = Enumerable.Repeat(String.Empty, 31).ToArray

#Region " Business Properties "

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property TsGroup() As String
        Get
            Return _tsGroup
        End Get
    End Property

    Public ReadOnly Property IsTotalLine() As Boolean
        Get
            Return _isTotalLine
        End Get
    End Property

    ''' <summary>
    ''' An information line (its abbreviation has no quantity) does not count in the totals, nor does
    ''' the total line, which holds them.
    ''' </summary>
    Public ReadOnly Property IsInformation() As Boolean
        Get
            If _isTotalLine Then Return True
            Dim abbreviation As ABBR = Nothing
            Return TSAbbreviation.GetReverseABBRDic.TryGetValue(_tsGroup, abbreviation) AndAlso abbreviation.Qty = 0
        End Get
    End Property

    Public Property D01() As String
        Get
            Return _cells(0)
        End Get
        Set(ByVal value As String)
            SetCell(1, value)
        End Set
    End Property

    Public Property D02() As String
        Get
            Return _cells(1)
        End Get
        Set(ByVal value As String)
            SetCell(2, value)
        End Set
    End Property

    Public Property D03() As String
        Get
            Return _cells(2)
        End Get
        Set(ByVal value As String)
            SetCell(3, value)
        End Set
    End Property

    Public Property D04() As String
        Get
            Return _cells(3)
        End Get
        Set(ByVal value As String)
            SetCell(4, value)
        End Set
    End Property

    Public Property D05() As String
        Get
            Return _cells(4)
        End Get
        Set(ByVal value As String)
            SetCell(5, value)
        End Set
    End Property

    Public Property D06() As String
        Get
            Return _cells(5)
        End Get
        Set(ByVal value As String)
            SetCell(6, value)
        End Set
    End Property

    Public Property D07() As String
        Get
            Return _cells(6)
        End Get
        Set(ByVal value As String)
            SetCell(7, value)
        End Set
    End Property

    Public Property D08() As String
        Get
            Return _cells(7)
        End Get
        Set(ByVal value As String)
            SetCell(8, value)
        End Set
    End Property

    Public Property D09() As String
        Get
            Return _cells(8)
        End Get
        Set(ByVal value As String)
            SetCell(9, value)
        End Set
    End Property

    Public Property D10() As String
        Get
            Return _cells(9)
        End Get
        Set(ByVal value As String)
            SetCell(10, value)
        End Set
    End Property

    Public Property D11() As String
        Get
            Return _cells(10)
        End Get
        Set(ByVal value As String)
            SetCell(11, value)
        End Set
    End Property

    Public Property D12() As String
        Get
            Return _cells(11)
        End Get
        Set(ByVal value As String)
            SetCell(12, value)
        End Set
    End Property

    Public Property D13() As String
        Get
            Return _cells(12)
        End Get
        Set(ByVal value As String)
            SetCell(13, value)
        End Set
    End Property

    Public Property D14() As String
        Get
            Return _cells(13)
        End Get
        Set(ByVal value As String)
            SetCell(14, value)
        End Set
    End Property

    Public Property D15() As String
        Get
            Return _cells(14)
        End Get
        Set(ByVal value As String)
            SetCell(15, value)
        End Set
    End Property

    Public Property D16() As String
        Get
            Return _cells(15)
        End Get
        Set(ByVal value As String)
            SetCell(16, value)
        End Set
    End Property

    Public Property D17() As String
        Get
            Return _cells(16)
        End Get
        Set(ByVal value As String)
            SetCell(17, value)
        End Set
    End Property

    Public Property D18() As String
        Get
            Return _cells(17)
        End Get
        Set(ByVal value As String)
            SetCell(18, value)
        End Set
    End Property

    Public Property D19() As String
        Get
            Return _cells(18)
        End Get
        Set(ByVal value As String)
            SetCell(19, value)
        End Set
    End Property

    Public Property D20() As String
        Get
            Return _cells(19)
        End Get
        Set(ByVal value As String)
            SetCell(20, value)
        End Set
    End Property

    Public Property D21() As String
        Get
            Return _cells(20)
        End Get
        Set(ByVal value As String)
            SetCell(21, value)
        End Set
    End Property

    Public Property D22() As String
        Get
            Return _cells(21)
        End Get
        Set(ByVal value As String)
            SetCell(22, value)
        End Set
    End Property

    Public Property D23() As String
        Get
            Return _cells(22)
        End Get
        Set(ByVal value As String)
            SetCell(23, value)
        End Set
    End Property

    Public Property D24() As String
        Get
            Return _cells(23)
        End Get
        Set(ByVal value As String)
            SetCell(24, value)
        End Set
    End Property

    Public Property D25() As String
        Get
            Return _cells(24)
        End Get
        Set(ByVal value As String)
            SetCell(25, value)
        End Set
    End Property

    Public Property D26() As String
        Get
            Return _cells(25)
        End Get
        Set(ByVal value As String)
            SetCell(26, value)
        End Set
    End Property

    Public Property D27() As String
        Get
            Return _cells(26)
        End Get
        Set(ByVal value As String)
            SetCell(27, value)
        End Set
    End Property

    Public Property D28() As String
        Get
            Return _cells(27)
        End Get
        Set(ByVal value As String)
            SetCell(28, value)
        End Set
    End Property

    Public Property D29() As String
        Get
            Return _cells(28)
        End Get
        Set(ByVal value As String)
            SetCell(29, value)
        End Set
    End Property

    Public Property D30() As String
        Get
            Return _cells(29)
        End Get
        Set(ByVal value As String)
            SetCell(30, value)
        End Set
    End Property

    Public Property D31() As String
        Get
            Return _cells(30)
        End Get
        Set(ByVal value As String)
            SetCell(31, value)
        End Set
    End Property

    Public ReadOnly Property SD01() As Decimal
        Get
            Return QuantityOf(1)
        End Get
    End Property

    Public ReadOnly Property SD02() As Decimal
        Get
            Return QuantityOf(2)
        End Get
    End Property

    Public ReadOnly Property SD03() As Decimal
        Get
            Return QuantityOf(3)
        End Get
    End Property

    Public ReadOnly Property SD04() As Decimal
        Get
            Return QuantityOf(4)
        End Get
    End Property

    Public ReadOnly Property SD05() As Decimal
        Get
            Return QuantityOf(5)
        End Get
    End Property

    Public ReadOnly Property SD06() As Decimal
        Get
            Return QuantityOf(6)
        End Get
    End Property

    Public ReadOnly Property SD07() As Decimal
        Get
            Return QuantityOf(7)
        End Get
    End Property

    Public ReadOnly Property SD08() As Decimal
        Get
            Return QuantityOf(8)
        End Get
    End Property

    Public ReadOnly Property SD09() As Decimal
        Get
            Return QuantityOf(9)
        End Get
    End Property

    Public ReadOnly Property SD10() As Decimal
        Get
            Return QuantityOf(10)
        End Get
    End Property

    Public ReadOnly Property SD11() As Decimal
        Get
            Return QuantityOf(11)
        End Get
    End Property

    Public ReadOnly Property SD12() As Decimal
        Get
            Return QuantityOf(12)
        End Get
    End Property

    Public ReadOnly Property SD13() As Decimal
        Get
            Return QuantityOf(13)
        End Get
    End Property

    Public ReadOnly Property SD14() As Decimal
        Get
            Return QuantityOf(14)
        End Get
    End Property

    Public ReadOnly Property SD15() As Decimal
        Get
            Return QuantityOf(15)
        End Get
    End Property

    Public ReadOnly Property SD16() As Decimal
        Get
            Return QuantityOf(16)
        End Get
    End Property

    Public ReadOnly Property SD17() As Decimal
        Get
            Return QuantityOf(17)
        End Get
    End Property

    Public ReadOnly Property SD18() As Decimal
        Get
            Return QuantityOf(18)
        End Get
    End Property

    Public ReadOnly Property SD19() As Decimal
        Get
            Return QuantityOf(19)
        End Get
    End Property

    Public ReadOnly Property SD20() As Decimal
        Get
            Return QuantityOf(20)
        End Get
    End Property

    Public ReadOnly Property SD21() As Decimal
        Get
            Return QuantityOf(21)
        End Get
    End Property

    Public ReadOnly Property SD22() As Decimal
        Get
            Return QuantityOf(22)
        End Get
    End Property

    Public ReadOnly Property SD23() As Decimal
        Get
            Return QuantityOf(23)
        End Get
    End Property

    Public ReadOnly Property SD24() As Decimal
        Get
            Return QuantityOf(24)
        End Get
    End Property

    Public ReadOnly Property SD25() As Decimal
        Get
            Return QuantityOf(25)
        End Get
    End Property

    Public ReadOnly Property SD26() As Decimal
        Get
            Return QuantityOf(26)
        End Get
    End Property

    Public ReadOnly Property SD27() As Decimal
        Get
            Return QuantityOf(27)
        End Get
    End Property

    Public ReadOnly Property SD28() As Decimal
        Get
            Return QuantityOf(28)
        End Get
    End Property

    Public ReadOnly Property SD29() As Decimal
        Get
            Return QuantityOf(29)
        End Get
    End Property

    Public ReadOnly Property SD30() As Decimal
        Get
            Return QuantityOf(30)
        End Get
    End Property

    Public ReadOnly Property SD31() As Decimal
        Get
            Return QuantityOf(31)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return If(_isTotalLine, "*", _tsGroup)
    End Function

#End Region

#Region " Business Methods "

    Public Function Codes() As String()
        Return CType(_codes.Clone, String())
    End Function

    ''' <summary>The key of the line's abbreviation in TSAbbreviation.GetReverseABBRDic.</summary>
    Public Function GetAbbrKey() As String
        Return _tsGroup
    End Function

    ''' <summary>On how many days of the period the line has an entry.</summary>
    Public Function GetFrequency() As Integer
        Return _cells.Count(Function(cell) cell.Length > 0)
    End Function

    ''' <summary>What a new cell of the line takes first: the line's abbreviation, else its first entry.</summary>
    Public Function GetDefaultEntry() As String
        Dim abbreviation As ABBR = Nothing
        If TSAbbreviation.GetReverseABBRDic.TryGetValue(_tsGroup, abbreviation) Then Return abbreviation.Code
        Return _cells.FirstOrDefault(Function(cell) cell.Length > 0)
    End Function

    ''' <summary>The quantity of a day: the number in the cell, or the quantity of the abbreviation it holds.</summary>
    Public Function QuantityOf(ByVal day As Integer) As Decimal
        Dim cell As String = _cells(day - 1)
        Dim quantity As Decimal
        If Decimal.TryParse(cell, quantity) Then Return quantity
        Dim abbreviation As ABBR = TSAbbreviation.GetAbbr(cell)
        Return If(abbreviation Is Nothing, 0D, abbreviation.Qty)
    End Function

    Private Sub SetCell(ByVal day As Integer, ByVal value As String)
        value = If(value, String.Empty).Trim
        If _cells(day - 1) = value Then Return
        Dim cells As String() = CType(_cells.Clone, String())
        cells(day - 1) = value
        _cells = cells
        PropertyHasChanged(String.Format("D{0:00}", day))
    End Sub

    ''' <summary>The days whose cell changed since the line was read.</summary>
    Friend Function ChangedDays() As List(Of Integer)
        Return (From day In Enumerable.Range(1, 31) Where _cells(day - 1) <> _savedCells(day - 1)).ToList
    End Function

    ''' <summary>The cells as they are now count as saved.</summary>
    Friend Sub MarkSaved()
        _savedCells = _cells
        MarkOld()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        MarkClean()
    End Sub

    ''' <summary>A line of the codes of a timesheet line, its cells as read (unchanged).</summary>
    Friend Shared Function NewLine(ByVal codes As IList(Of String), ByVal cells As String()) As TSM
        Dim line As New TSM
        For i As Integer = 0 To 9
            line._codes(i) = If(i < codes.Count, If(codes(i), String.Empty).Trim, String.Empty)
        Next
        line._tsGroup = Timesheets.TsGroup(line._codes)
        Dim abbreviation As ABBR = Nothing
        If TSAbbreviation.GetReverseABBRDic.TryGetValue(line._tsGroup, abbreviation) AndAlso abbreviation.Description.Length > 0 Then
            line._descriptn = abbreviation.Description
        Else
            line._descriptn = String.Join(" / ", line._codes.Where(Function(code) code.Length > 0).ToArray)
        End If
        line._cells = CType(cells.Clone, String())
        line._savedCells = CType(cells.Clone, String())
        line.MarkOld()
        Return line
    End Function

    ''' <summary>The total line of some lines: each day the sum of the quantities of the lines that count.</summary>
    Friend Shared Function NewTotalLine(ByVal lines As IEnumerable(Of TSM)) As TSM
        Dim line As New TSM
        line._isTotalLine = True
        line._descriptn = SatResourceProxy.ResStr("Total")
        Dim counted As List(Of TSM) = lines.Where(Function(l) Not l._isTotalLine AndAlso Not l.IsInformation).ToList
        For day As Integer = 1 To 31
            line._cells(day - 1) = Timesheets.QuantityText(counted.Sum(Function(l) l.QuantityOf(day)))
        Next
        line.MarkOld()
        Return line
    End Function

#End Region

End Class
End Namespace
