Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' Read-only copy of one request for quotation, an item of RQHInfoList.
''' </summary>
<Serializable()> _
Public Class RQHInfo
    Inherits ReadOnlyBase(Of RQHInfo)
    Implements IInfo

    Private _rfqNo As String = String.Empty
    Private _prNo As String = String.Empty
    Private _rfqDate As SmartDate
    Private _dueDate As SmartDate
    Private _vendor As String = String.Empty
    Private _vendorCode As String = String.Empty
    Private _address As String = String.Empty
    Private _telephone As String = String.Empty
    Private _contact As String = String.Empty
    Private _email As String = String.Empty
    Private _web As String = String.Empty
    Private _taxCode As String = String.Empty
    Private _sentBy As String = String.Empty
    Private _sentDate As SmartDate
    Private _approvedBy As String = String.Empty

    Public ReadOnly Property RfqNo() As String
        Get
            Return _rfqNo
        End Get
    End Property

    Public ReadOnly Property PrNo() As String
        Get
            Return _prNo
        End Get
    End Property

    Public ReadOnly Property RfqDate() As String
        Get
            Return _rfqDate.Text
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
    End Property

    Public ReadOnly Property Vendor() As String
        Get
            Return _vendor
        End Get
    End Property

    Public ReadOnly Property VendorCode() As String
        Get
            Return _vendorCode
        End Get
    End Property

    Public ReadOnly Property Address() As String
        Get
            Return _address
        End Get
    End Property

    Public ReadOnly Property Telephone() As String
        Get
            Return _telephone
        End Get
    End Property

    Public ReadOnly Property Contact() As String
        Get
            Return _contact
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property Web() As String
        Get
            Return _web
        End Get
    End Property

    Public ReadOnly Property TaxCode() As String
        Get
            Return _taxCode
        End Get
    End Property

    Public ReadOnly Property SentBy() As String
        Get
            Return _sentBy
        End Get
    End Property

    Public ReadOnly Property SentDate() As String
        Get
            Return _sentDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _rfqNo
        End Get
    End Property

    ''' <summary>The vendor asked, as the pickers show it.</summary>
    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _vendor
        End Get
    End Property

    Private ReadOnly Property LookUp() As String = String.Empty Implements IInfo.LookUp

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        RQHInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _rfqNo
    End Function

    Friend Shared Function GetRQHInfo(ByVal dr As SafeDataReader) As RQHInfo
        Return New RQHInfo(dr)
    End Function

    Friend Shared Function EmptyRQHInfo() As RQHInfo
        Return New RQHInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _rfqNo = dr.GetString("RFQ_NO").Trim
        _prNo = dr.GetString("PR_NO").Trim
        _rfqDate.Text = dr.GetString("RFQ_DATE")
        _dueDate.Text = dr.GetString("DUE_DATE")
        _vendor = dr.GetString("VENDOR").Trim
        _vendorCode = dr.GetString("VENDOR_CODE").Trim
        _address = dr.GetString("ADDRESS").Trim
        _telephone = dr.GetString("TELEPHONE").Trim
        _contact = dr.GetString("CONTACT").Trim
        _email = dr.GetString("EMAIL").Trim
        _web = dr.GetString("WEB").Trim
        _taxCode = dr.GetString("TAX_CODE").Trim
        _sentBy = dr.GetString("SENT_BY").Trim
        _sentDate.Text = dr.GetString("SENT_DATE")
        _approvedBy = dr.GetString("APPROVED_BY").Trim
    End Sub
End Class
End Namespace
