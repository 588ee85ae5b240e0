Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' Read-only copy of one purchase requisition, an item of PRHInfoList.
''' </summary>
<Serializable()> _
Public Class PRHInfo
    Inherits ReadOnlyBase(Of PRHInfo)
    Implements IInfo

    Private _prNo As String = String.Empty
    Private _reqType As String = String.Empty
    Private _dateRequest As SmartDate
    Private _dateRequired As SmartDate
    Private _requestedBy As String = String.Empty
    Private _requestedFor As String = String.Empty
    Private _depCharged As String = String.Empty
    Private _deliverTo As String = String.Empty
    Private _telephone As String = String.Empty
    Private _budgetCode As String = String.Empty
    Private _ctrAwardNo As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _fund As String = String.Empty
    Private _afeNo As String = String.Empty
    Private _vendorCriteria1 As String = String.Empty
    Private _vendorCriteria2 As String = String.Empty
    Private _vendorCriteria3 As String = String.Empty
    Private _vendorCriteria4 As String = String.Empty
    Private _vendorCriteria5 As String = String.Empty
    Private _ncPr0 As String = String.Empty
    Private _ncPr1 As String = String.Empty
    Private _ncPr2 As String = String.Empty
    Private _ncPr3 As String = String.Empty
    Private _ncPr4 As String = String.Empty
    Private _ncPr5 As String = String.Empty
    Private _ncPr6 As String = String.Empty
    Private _ncPr7 As String = String.Empty
    Private _ncPr8 As String = String.Empty
    Private _ncPr9 As String = String.Empty
    Private _reqDate1 As SmartDate
    Private _reqDate2 As SmartDate
    Private _reqDate3 As SmartDate
    Private _reqDate4 As SmartDate

    Public ReadOnly Property PrNo() As String
        Get
            Return _prNo
        End Get
    End Property

    Public ReadOnly Property ReqType() As String
        Get
            Return _reqType
        End Get
    End Property

    Public ReadOnly Property DateRequest() As String
        Get
            Return _dateRequest.Text
        End Get
    End Property

    Public ReadOnly Property DateRequired() As String
        Get
            Return _dateRequired.Text
        End Get
    End Property

    Public ReadOnly Property RequestedBy() As String
        Get
            Return _requestedBy
        End Get
    End Property

    Public ReadOnly Property RequestedFor() As String
        Get
            Return _requestedFor
        End Get
    End Property

    Public ReadOnly Property DepCharged() As String
        Get
            Return _depCharged
        End Get
    End Property

    Public ReadOnly Property DeliverTo() As String
        Get
            Return _deliverTo
        End Get
    End Property

    Public ReadOnly Property Telephone() As String
        Get
            Return _telephone
        End Get
    End Property

    Public ReadOnly Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
    End Property

    Public ReadOnly Property CtrAwardNo() As String
        Get
            Return _ctrAwardNo
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property Fund() As String
        Get
            Return _fund
        End Get
    End Property

    Public ReadOnly Property AfeNo() As String
        Get
            Return _afeNo
        End Get
    End Property

    Public ReadOnly Property VendorCriteria1() As String
        Get
            Return _vendorCriteria1
        End Get
    End Property

    Public ReadOnly Property VendorCriteria2() As String
        Get
            Return _vendorCriteria2
        End Get
    End Property

    Public ReadOnly Property VendorCriteria3() As String
        Get
            Return _vendorCriteria3
        End Get
    End Property

    Public ReadOnly Property VendorCriteria4() As String
        Get
            Return _vendorCriteria4
        End Get
    End Property

    Public ReadOnly Property VendorCriteria5() As String
        Get
            Return _vendorCriteria5
        End Get
    End Property

    Public ReadOnly Property NcPr0() As String
        Get
            Return _ncPr0
        End Get
    End Property

    Public ReadOnly Property NcPr1() As String
        Get
            Return _ncPr1
        End Get
    End Property

    Public ReadOnly Property NcPr2() As String
        Get
            Return _ncPr2
        End Get
    End Property

    Public ReadOnly Property NcPr3() As String
        Get
            Return _ncPr3
        End Get
    End Property

    Public ReadOnly Property NcPr4() As String
        Get
            Return _ncPr4
        End Get
    End Property

    Public ReadOnly Property NcPr5() As String
        Get
            Return _ncPr5
        End Get
    End Property

    Public ReadOnly Property NcPr6() As String
        Get
            Return _ncPr6
        End Get
    End Property

    Public ReadOnly Property NcPr7() As String
        Get
            Return _ncPr7
        End Get
    End Property

    Public ReadOnly Property NcPr8() As String
        Get
            Return _ncPr8
        End Get
    End Property

    Public ReadOnly Property NcPr9() As String
        Get
            Return _ncPr9
        End Get
    End Property

    Public ReadOnly Property ReqDate1() As String
        Get
            Return _reqDate1.Text
        End Get
    End Property

    Public ReadOnly Property ReqDate2() As String
        Get
            Return _reqDate2.Text
        End Get
    End Property

    Public ReadOnly Property ReqDate3() As String
        Get
            Return _reqDate3.Text
        End Get
    End Property

    Public ReadOnly Property ReqDate4() As String
        Get
            Return _reqDate4.Text
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _prNo
        End Get
    End Property

    ''' <summary>Whom the requisition is for, as the pickers show it.</summary>
    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _requestedFor
        End Get
    End Property

    Private ReadOnly Property LookUp() As String = String.Empty Implements IInfo.LookUp

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        PRHInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _prNo
    End Function

    Friend Shared Function GetPRHInfo(ByVal dr As SafeDataReader) As PRHInfo
        Return New PRHInfo(dr)
    End Function

    Friend Shared Function EmptyPRHInfo() As PRHInfo
        Return New PRHInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _prNo = dr.GetString("PR_NO").Trim
        _reqType = dr.GetString("REQ_TYPE").Trim
        _dateRequest.Text = dr.GetString("DATE_REQUEST")
        _dateRequired.Text = dr.GetString("DATE_REQUIRED")
        _requestedBy = dr.GetString("REQUESTED_BY").Trim
        _requestedFor = dr.GetString("REQUESTED_FOR").Trim
        _depCharged = dr.GetString("DEP_CHARGED").Trim
        _deliverTo = dr.GetString("DELIVER_TO").Trim
        _telephone = dr.GetString("TELEPHONE").Trim
        _budgetCode = dr.GetString("BUDGET_CODE").Trim
        _ctrAwardNo = dr.GetString("CTR_AWARD_NO").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _fund = dr.GetString("FUND").Trim
        _afeNo = dr.GetString("AFE_NO").Trim
        _vendorCriteria1 = dr.GetString("VENDOR_CRITERIA1").Trim
        _vendorCriteria2 = dr.GetString("VENDOR_CRITERIA2").Trim
        _vendorCriteria3 = dr.GetString("VENDOR_CRITERIA3").Trim
        _vendorCriteria4 = dr.GetString("VENDOR_CRITERIA4").Trim
        _vendorCriteria5 = dr.GetString("VENDOR_CRITERIA5").Trim
        _ncPr0 = dr.GetString("NC_PR0").Trim
        _ncPr1 = dr.GetString("NC_PR1").Trim
        _ncPr2 = dr.GetString("NC_PR2").Trim
        _ncPr3 = dr.GetString("NC_PR3").Trim
        _ncPr4 = dr.GetString("NC_PR4").Trim
        _ncPr5 = dr.GetString("NC_PR5").Trim
        _ncPr6 = dr.GetString("NC_PR6").Trim
        _ncPr7 = dr.GetString("NC_PR7").Trim
        _ncPr8 = dr.GetString("NC_PR8").Trim
        _ncPr9 = dr.GetString("NC_PR9").Trim
        _reqDate1.Text = dr.GetString("REQ_DATE1")
        _reqDate2.Text = dr.GetString("REQ_DATE2")
        _reqDate3.Text = dr.GetString("REQ_DATE3")
        _reqDate4.Text = dr.GetString("REQ_DATE4")
    End Sub
End Class
End Namespace
