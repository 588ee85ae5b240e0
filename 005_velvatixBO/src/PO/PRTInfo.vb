Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' Read-only copy of one purchase requisition type, an item of PRTInfoList.
''' </summary>
<Serializable()> _
Public Class PRTInfo
    Inherits ReadOnlyBase(Of PRTInfo)

    Private _prType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _dag As String = String.Empty
    Private _docTemplate As String = String.Empty
    Private _prSequence As String = String.Empty
    Private _rfqSequence As String = String.Empty
    Private _prVal0 As String = String.Empty
    Private _prVal1 As String = String.Empty
    Private _prVal2 As String = String.Empty
    Private _prVal3 As String = String.Empty
    Private _prVal4 As String = String.Empty
    Private _prVal5 As String = String.Empty
    Private _prVal6 As String = String.Empty
    Private _prVal7 As String = String.Empty
    Private _prVal8 As String = String.Empty
    Private _prVal9 As String = String.Empty
    Private _vCriteria1 As String = String.Empty
    Private _vCriteria2 As String = String.Empty
    Private _vCriteria3 As String = String.Empty
    Private _vCriteria4 As String = String.Empty
    Private _vCriteria5 As String = String.Empty

    Public ReadOnly Property PrType() As String
        Get
            Return _prType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property DocTemplate() As String
        Get
            Return _docTemplate
        End Get
    End Property

    Public ReadOnly Property PrSequence() As String
        Get
            Return _prSequence
        End Get
    End Property

    Public ReadOnly Property RfqSequence() As String
        Get
            Return _rfqSequence
        End Get
    End Property

    Public ReadOnly Property PrVal0() As String
        Get
            Return _prVal0
        End Get
    End Property

    Public ReadOnly Property PrVal1() As String
        Get
            Return _prVal1
        End Get
    End Property

    Public ReadOnly Property PrVal2() As String
        Get
            Return _prVal2
        End Get
    End Property

    Public ReadOnly Property PrVal3() As String
        Get
            Return _prVal3
        End Get
    End Property

    Public ReadOnly Property PrVal4() As String
        Get
            Return _prVal4
        End Get
    End Property

    Public ReadOnly Property PrVal5() As String
        Get
            Return _prVal5
        End Get
    End Property

    Public ReadOnly Property PrVal6() As String
        Get
            Return _prVal6
        End Get
    End Property

    Public ReadOnly Property PrVal7() As String
        Get
            Return _prVal7
        End Get
    End Property

    Public ReadOnly Property PrVal8() As String
        Get
            Return _prVal8
        End Get
    End Property

    Public ReadOnly Property PrVal9() As String
        Get
            Return _prVal9
        End Get
    End Property

    Public ReadOnly Property VCriteria1() As String
        Get
            Return _vCriteria1
        End Get
    End Property

    Public ReadOnly Property VCriteria2() As String
        Get
            Return _vCriteria2
        End Get
    End Property

    Public ReadOnly Property VCriteria3() As String
        Get
            Return _vCriteria3
        End Get
    End Property

    Public ReadOnly Property VCriteria4() As String
        Get
            Return _vCriteria4
        End Get
    End Property

    Public ReadOnly Property VCriteria5() As String
        Get
            Return _vCriteria5
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _prType
    End Function

    Friend Shared Function GetPRTInfo(ByVal dr As SafeDataReader) As PRTInfo
        Return New PRTInfo(dr)
    End Function

    Friend Shared Function EmptyPRTInfo() As PRTInfo
        Return New PRTInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _prType = dr.GetString("PR_TYPE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _dag = dr.GetString("DAG").Trim
        _docTemplate = dr.GetString("DOC_TEMPLATE").Trim
        _prSequence = dr.GetString("PR_SEQUENCE").Trim
        _rfqSequence = dr.GetString("RFQ_SEQUENCE").Trim
        _prVal0 = dr.GetString("PR_VAL0").Trim
        _prVal1 = dr.GetString("PR_VAL1").Trim
        _prVal2 = dr.GetString("PR_VAL2").Trim
        _prVal3 = dr.GetString("PR_VAL3").Trim
        _prVal4 = dr.GetString("PR_VAL4").Trim
        _prVal5 = dr.GetString("PR_VAL5").Trim
        _prVal6 = dr.GetString("PR_VAL6").Trim
        _prVal7 = dr.GetString("PR_VAL7").Trim
        _prVal8 = dr.GetString("PR_VAL8").Trim
        _prVal9 = dr.GetString("PR_VAL9").Trim
        _vCriteria1 = dr.GetString("VCRITERIA1").Trim
        _vCriteria2 = dr.GetString("VCRITERIA2").Trim
        _vCriteria3 = dr.GetString("VCRITERIA3").Trim
        _vCriteria4 = dr.GetString("VCRITERIA4").Trim
        _vCriteria5 = dr.GetString("VCRITERIA5").Trim
    End Sub
End Class
End Namespace
