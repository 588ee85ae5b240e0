Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' A forecast adjustment as its list holds it.
''' </summary>
<Serializable()> _
Public Class FCAInfo
    Inherits ReadOnlyBase(Of FCAInfo)
    Implements IInfo

    Private _id As Integer
    Private _wbsId As String = String.Empty
    Private _referenceNo As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _period As String = String.Empty
    Private _effectiveDate As SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _analB0 As String = String.Empty
    Private _analB1 As String = String.Empty
    Private _analB2 As String = String.Empty
    Private _analB3 As String = String.Empty
    Private _analB4 As String = String.Empty
    Private _analB5 As String = String.Empty
    Private _analB6 As String = String.Empty
    Private _analB7 As String = String.Empty
    Private _analB8 As String = String.Empty
    Private _analB9 As String = String.Empty
    Private _apprStatus As String = String.Empty
    Private _apprBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _apprNotes As String = String.Empty

    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property WbsId() As String
        Get
            Return _wbsId
        End Get
    End Property

    Public ReadOnly Property ReferenceNo() As String
        Get
            Return _referenceNo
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

    Public ReadOnly Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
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

    Public ReadOnly Property AnalB0() As String
        Get
            Return _analB0
        End Get
    End Property

    Public ReadOnly Property AnalB1() As String
        Get
            Return _analB1
        End Get
    End Property

    Public ReadOnly Property AnalB2() As String
        Get
            Return _analB2
        End Get
    End Property

    Public ReadOnly Property AnalB3() As String
        Get
            Return _analB3
        End Get
    End Property

    Public ReadOnly Property AnalB4() As String
        Get
            Return _analB4
        End Get
    End Property

    Public ReadOnly Property AnalB5() As String
        Get
            Return _analB5
        End Get
    End Property

    Public ReadOnly Property AnalB6() As String
        Get
            Return _analB6
        End Get
    End Property

    Public ReadOnly Property AnalB7() As String
        Get
            Return _analB7
        End Get
    End Property

    Public ReadOnly Property AnalB8() As String
        Get
            Return _analB8
        End Get
    End Property

    Public ReadOnly Property AnalB9() As String
        Get
            Return _analB9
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
            Return _id.ToString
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
        FCAInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Friend Shared Function GetFCAInfo(ByVal dr As SafeDataReader) As FCAInfo
        Return New FCAInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyFCAInfo(ByVal pId As Integer) As FCAInfo
        Dim item As New FCAInfo
        item._id = pId
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _id = dr.GetInt32("ID")
        _wbsId = dr.GetString("WBS_ID").TrimEnd()
        _referenceNo = dr.GetString("REFERENCE_NO").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _period = dr.GetString("PERIOD").TrimEnd()
        _effectiveDate = New SmartDate(dr.GetDateTime("EFFECTIVE_DATE"))
        _amount = dr.GetDecimal("AMOUNT")
        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
        _convCode = dr.GetString("CONV_CODE").TrimEnd()
        _convRate = dr.GetDecimal("CONV_RATE")
        _value1 = dr.GetDecimal("VALUE1")
        _value2 = dr.GetDecimal("VALUE2")
        _value3 = dr.GetDecimal("VALUE3")
        _value4 = dr.GetDecimal("VALUE4")
        _value5 = dr.GetDecimal("VALUE5")
        _analB0 = dr.GetString("ANAL_B0").TrimEnd()
        _analB1 = dr.GetString("ANAL_B1").TrimEnd()
        _analB2 = dr.GetString("ANAL_B2").TrimEnd()
        _analB3 = dr.GetString("ANAL_B3").TrimEnd()
        _analB4 = dr.GetString("ANAL_B4").TrimEnd()
        _analB5 = dr.GetString("ANAL_B5").TrimEnd()
        _analB6 = dr.GetString("ANAL_B6").TrimEnd()
        _analB7 = dr.GetString("ANAL_B7").TrimEnd()
        _analB8 = dr.GetString("ANAL_B8").TrimEnd()
        _analB9 = dr.GetString("ANAL_B9").TrimEnd()
        _apprStatus = dr.GetString("APPR_STATUS").TrimEnd()
        _apprBy = dr.GetString("APPR_BY").TrimEnd()
        _apprDate = New SmartDate(dr.GetDateTime("APPR_DATE"))
        _apprNotes = dr.GetString("APPR_NOTES").TrimEnd()
    End Sub

End Class

End Namespace
