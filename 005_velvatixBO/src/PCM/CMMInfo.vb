Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' A commitment line as its list holds it (its current version).
''' </summary>
<Serializable()> _
Public Class CMMInfo
    Inherits ReadOnlyBase(Of CMMInfo)
    Implements IInfo

    Private _poNo As String = String.Empty
    Private _poLine As Integer
    Private _version As Integer
    Private _budgetCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _analN0 As String = String.Empty
    Private _analN1 As String = String.Empty
    Private _analN2 As String = String.Empty
    Private _analN3 As String = String.Empty
    Private _analN4 As String = String.Empty
    Private _analN5 As String = String.Empty
    Private _analN6 As String = String.Empty
    Private _analN7 As String = String.Empty
    Private _analN8 As String = String.Empty
    Private _analN9 As String = String.Empty
    Private _apprStatus As String = String.Empty
    Private _apprBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _apprNotes As String = String.Empty

    Public ReadOnly Property PoNo() As String
        Get
            Return _poNo
        End Get
    End Property

    Public ReadOnly Property PoLine() As Integer
        Get
            Return _poLine
        End Get
    End Property

    Public ReadOnly Property Version() As Integer
        Get
            Return _version
        End Get
    End Property

    Public ReadOnly Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period
        End Get
    End Property

    Public ReadOnly Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property TransAmount() As Decimal
        Get
            Return _transAmount
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
    End Property

    Public ReadOnly Property Value1() As Decimal
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As Decimal
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As Decimal
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As Decimal
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As Decimal
        Get
            Return _value5
        End Get
    End Property

    Public ReadOnly Property AnalN0() As String
        Get
            Return _analN0
        End Get
    End Property

    Public ReadOnly Property AnalN1() As String
        Get
            Return _analN1
        End Get
    End Property

    Public ReadOnly Property AnalN2() As String
        Get
            Return _analN2
        End Get
    End Property

    Public ReadOnly Property AnalN3() As String
        Get
            Return _analN3
        End Get
    End Property

    Public ReadOnly Property AnalN4() As String
        Get
            Return _analN4
        End Get
    End Property

    Public ReadOnly Property AnalN5() As String
        Get
            Return _analN5
        End Get
    End Property

    Public ReadOnly Property AnalN6() As String
        Get
            Return _analN6
        End Get
    End Property

    Public ReadOnly Property AnalN7() As String
        Get
            Return _analN7
        End Get
    End Property

    Public ReadOnly Property AnalN8() As String
        Get
            Return _analN8
        End Get
    End Property

    Public ReadOnly Property AnalN9() As String
        Get
            Return _analN9
        End Get
    End Property

    Public ReadOnly Property ApprStatus() As String
        Get
            Return _apprStatus
        End Get
    End Property

    Public ReadOnly Property ApprBy() As String
        Get
            Return _apprBy
        End Get
    End Property

    Public ReadOnly Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprNotes() As String
        Get
            Return _apprNotes
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _poNo
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CMMInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _poNo, _poLine)
    End Function

    Friend Shared Function GetCMMInfo(ByVal dr As SafeDataReader) As CMMInfo
        Return New CMMInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyCMMInfo(ByVal pPoNo As String, ByVal pPoLine As Integer) As CMMInfo
        Dim item As New CMMInfo
        item._poNo = pPoNo
        item._poLine = pPoLine
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _poNo = dr.GetString("PO_NO").TrimEnd()
        _poLine = dr.GetInt32("PO_LINE")
        _version = dr.GetInt32("VERSION")
        _budgetCode = dr.GetString("BUDGET_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _period = dr.GetString("PERIOD").TrimEnd()
        _transDate = New SmartDate(dr.GetDateTime("TRANS_DATE"))
        _amount = dr.GetDecimal("AMOUNT")
        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
        _convCode = dr.GetString("CONV_CODE").TrimEnd()
        _convRate = dr.GetDecimal("CONV_RATE")
        _value1 = dr.GetDecimal("VALUE1")
        _value2 = dr.GetDecimal("VALUE2")
        _value3 = dr.GetDecimal("VALUE3")
        _value4 = dr.GetDecimal("VALUE4")
        _value5 = dr.GetDecimal("VALUE5")
        _analN0 = dr.GetString("ANAL_N0").TrimEnd()
        _analN1 = dr.GetString("ANAL_N1").TrimEnd()
        _analN2 = dr.GetString("ANAL_N2").TrimEnd()
        _analN3 = dr.GetString("ANAL_N3").TrimEnd()
        _analN4 = dr.GetString("ANAL_N4").TrimEnd()
        _analN5 = dr.GetString("ANAL_N5").TrimEnd()
        _analN6 = dr.GetString("ANAL_N6").TrimEnd()
        _analN7 = dr.GetString("ANAL_N7").TrimEnd()
        _analN8 = dr.GetString("ANAL_N8").TrimEnd()
        _analN9 = dr.GetString("ANAL_N9").TrimEnd()
        _apprStatus = dr.GetString("APPR_STATUS").TrimEnd()
        _apprBy = dr.GetString("APPR_BY").TrimEnd()
        _apprDate = New SmartDate(dr.GetDateTime("APPR_DATE"))
        _apprNotes = dr.GetString("APPR_NOTES").TrimEnd()
    End Sub

End Class

End Namespace
