Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ADHInfoList: one of the employee advances.
''' </summary>
<Serializable()> _
Public Class ADHInfo
    Inherits ReadOnlyBase(Of ADHInfo)
    Implements IComparable

    Friend _advNo As String = String.Empty
    Friend _advDate As SmartDate
    Friend _emplCode As String = String.Empty
    Friend _period As Integer
    Friend _purpose As String = String.Empty
    Friend _receivedBy As String = String.Empty
    Friend _submitBy As String = String.Empty
    Friend _submitDate As SmartDate
    Friend _verifiedBy As String = String.Empty
    Friend _verifiedDate As SmartDate
    Friend _approvedBy As String = String.Empty
    Friend _approvedDate As SmartDate
    Friend _value1 As Decimal
    Friend _value2 As Decimal
    Friend _value3 As Decimal
    Friend _value4 As Decimal
    Friend _value5 As Decimal
    Friend _extDesc1 As String = String.Empty
    Friend _extDesc2 As String = String.Empty
    Friend _extDesc3 As String = String.Empty

    Public ReadOnly Property AdvNo() As String
        Get
            Return _advNo
        End Get
    End Property

    Public ReadOnly Property AdvDate() As String
        Get
            Return _advDate.Text
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
    End Property

    Public ReadOnly Property Purpose() As String
        Get
            Return _purpose
        End Get
    End Property

    Public ReadOnly Property ReceivedBy() As String
        Get
            Return _receivedBy
        End Get
    End Property

    Public ReadOnly Property SubmitBy() As String
        Get
            Return _submitBy
        End Get
    End Property

    Public ReadOnly Property SubmitDate() As String
        Get
            Return _submitDate.Text
        End Get
    End Property

    Public ReadOnly Property VerifiedBy() As String
        Get
            Return _verifiedBy
        End Get
    End Property

    Public ReadOnly Property VerifiedDate() As String
        Get
            Return _verifiedDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
    End Property

    Public ReadOnly Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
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

    Public ReadOnly Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
    End Property

    Public ReadOnly Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
    End Property

    Public ReadOnly Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
    End Property

    ''' <summary>Approved, Verified or Submitted as far as the advance went; empty before it is submitted.</summary>
    Public ReadOnly Property AdvStatus() As String
        Get
            Return ADH.StatusOf(_submitBy, _verifiedBy, _approvedBy)
        End Get
    End Property

    ''' <summary>The total of the advance's expense lines, in their transaction currency.</summary>
    Public ReadOnly Property TxnAmount() As Decimal
        Get
            Return ADEInfoList.GetADEInfoListByADH_No(_advNo).Sum(Function(line) line.TxnAmount)
        End Get
    End Property

    ''' <summary>Refuses to go on with an approved advance.</summary>
    Public Sub CheckStatusBeforeEditing()
        ADH.CheckStatus(_advNo, _approvedBy)
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _advNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing ADH: only its key is set.
    ''' </summary>
    Public Shared Function EmptyADHInfo(ByVal advNo As String) As ADHInfo
        Dim item As New ADHInfo
        item._advNo = If(advNo, String.Empty)
        Return item
    End Function

    Friend Shared Function GetADHInfo(ByVal dr As Csla.Data.SafeDataReader) As ADHInfo
        Dim item As New ADHInfo
        With item
            ._advNo = dr.GetString("ADV_NO").Trim
            ._advDate = New SmartDate(dr.GetSmartDate("ADV_DATE"))
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._period = dr.GetInt32("PERIOD")
            ._purpose = dr.GetString("PURPOSE").Trim
            ._receivedBy = dr.GetString("RECEIVED_BY").Trim
            ._submitBy = dr.GetString("SUBMIT_BY").Trim
            ._submitDate = New SmartDate(dr.GetSmartDate("SUBMIT_DATE"))
            ._verifiedBy = dr.GetString("VERIFIED_BY").Trim
            ._verifiedDate = New SmartDate(dr.GetSmartDate("VERIFIED_DATE"))
            ._approvedBy = dr.GetString("APPROVED_BY").Trim
            ._approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
            ._value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
            ._value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
            ._value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
            ._value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
            ._value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
            ._extDesc1 = dr.GetString("EXT_DESC1").Trim
            ._extDesc2 = dr.GetString("EXT_DESC2").Trim
            ._extDesc3 = dr.GetString("EXT_DESC3").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
