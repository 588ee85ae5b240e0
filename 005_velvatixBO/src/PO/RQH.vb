Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A request for quotation (RFQ) sent to a vendor for a purchase requisition (PrNo); its lines are
''' RQD records of the same RfqNo.
''' </summary>
<Serializable()> _
Public Class RQH
    Inherits Csla.BusinessBase(Of RQH)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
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

    <DataObjectField(True, False)> _
    Public ReadOnly Property RfqNo() As String
        Get
            Return _rfqNo
        End Get
    End Property

    Public Property PrNo() As String
        Get
            Return _prNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prNo.Equals(value) Then
                _prNo = value
                PropertyHasChanged("PrNo")
            End If
        End Set
    End Property

    Public Property RfqDate() As String
        Get
            Return _rfqDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rfqDate.Text.Equals(value) Then
                _rfqDate.Text = value
                PropertyHasChanged("RfqDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Text.Equals(value) Then
                _dueDate.Text = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property Vendor() As String
        Get
            Return _vendor
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendor.Equals(value) Then
                _vendor = value
                PropertyHasChanged("Vendor")
            End If
        End Set
    End Property

    Public Property VendorCode() As String
        Get
            Return _vendorCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCode.Equals(value) Then
                _vendorCode = value
                PropertyHasChanged("VendorCode")
            End If
        End Set
    End Property

    Public Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address.Equals(value) Then
                _address = value
                PropertyHasChanged("Address")
            End If
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return _telephone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _telephone.Equals(value) Then
                _telephone = value
                PropertyHasChanged("Telephone")
            End If
        End Set
    End Property

    Public Property Contact() As String
        Get
            Return _contact
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contact.Equals(value) Then
                _contact = value
                PropertyHasChanged("Contact")
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _email.Equals(value) Then
                _email = value
                PropertyHasChanged("Email")
            End If
        End Set
    End Property

    Public Property Web() As String
        Get
            Return _web
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _web.Equals(value) Then
                _web = value
                PropertyHasChanged("Web")
            End If
        End Set
    End Property

    Public Property TaxCode() As String
        Get
            Return _taxCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _taxCode.Equals(value) Then
                _taxCode = value
                PropertyHasChanged("TaxCode")
            End If
        End Set
    End Property

    Public Property SentBy() As String
        Get
            Return _sentBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sentBy.Equals(value) Then
                _sentBy = value
                PropertyHasChanged("SentBy")
            End If
        End Set
    End Property

    Public Property SentDate() As String
        Get
            Return _sentDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sentDate.Text.Equals(value) Then
                _sentDate.Text = value
                PropertyHasChanged("SentDate")
            End If
        End Set
    End Property

    Public Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvedBy.Equals(value) Then
                _approvedBy = value
                PropertyHasChanged("ApprovedBy")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _rfqNo
    End Function

    Private _lines As New List(Of RQD)

    ''' <summary>
    ''' The lines an import brings with the request for quotation; saving writes them in place of its stored
    ''' lines.
    ''' </summary>
    Public ReadOnly Property Lines() As List(Of RQD)
        Get
            Return _lines
        End Get
    End Property
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RfqNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PrNo")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankRQH() As RQH
        Dim item As New RQH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewRQH(ByVal rfqNo As String) As RQH
        If Exists(rfqNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), rfqNo)
        End If
        Return DataPortal.Create(Of RQH)(New Criteria(rfqNo))
    End Function

    Public Shared Function GetRQH(ByVal rfqNo As String) As RQH
        Return DataPortal.Fetch(Of RQH)(New Criteria(rfqNo))
    End Function

    ''' <summary>Deletes the request for quotation with its lines.</summary>
    Public Shared Sub DeleteRQH(ByVal rfqNo As String)
        DataPortal.Delete(New Criteria(rfqNo))
        RQHInfoList.InvalidateCache()
        RQDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' One request for quotation for each row of master, with the rows of detail whose RfqNo is its own as its
    ''' lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As RQHList
        Dim list As New RQHList
        For Each row As DataRow In master.Rows
            Dim item As RQH = DataPortal.Create(Of RQH)(New Criteria(RowImport.Text(row, "RfqNo")))
            RowImport.Fill(item, row)
            If detail IsNot Nothing Then
                For Each lineRow As DataRow In detail.Select()
                    If RowImport.Text(lineRow, "RfqNo") <> item.RfqNo Then Continue For
                    Dim line As RQD = RQD.NewRQD(0)
                    RowImport.Fill(line, lineRow)
                    item.Lines.Add(line)
                Next
            End If
            item.ValidationRules.CheckRules()
            list.Add(item)
        Next
        Return list
    End Function

    Public Overloads Overrides Function Save() As RQH
        Save = MyBase.Save()
        RQHInfoList.InvalidateCache()
    End Function

    Public Function CloneRQH(ByVal rfqNo As String) As RQH
        If Exists(rfqNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), rfqNo)
        End If
        CloneRQH = MyBase.Clone
        CloneRQH._rfqNo = rfqNo
        CloneRQH.MarkNew()
        CloneRQH.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a record by its key.</summary>
    ''' <summary>
    ''' Adds to the stored RFQ a line for each line of its requisition (PrNo): the item, quantity,
    ''' price and values asked for. Returns how many lines were added.
    ''' </summary>
    Public Function CopyRQD_From_PRH() As Integer
        Dim count As Integer = 0
        For Each source As PRDInfo In PRDInfoList.GetPRDInfoListByPrNo(_prNo)
            Dim line As RQD = RQD.NewRQD(0)
            ' Properties of the same name are copied; those the RFQ line lacks are passed over.
            DataMapper.Map(source, line, True)
            line.RfqNo = _rfqNo
            line.Save()
            count += 1
        Next
        RQDInfoList.InvalidateCache()
        Return count
    End Function

    Public Shared Function NewBO(ByVal ID As String) As RQH
        Return NewRQH(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As RQH
        Return GetRQH(ID)
    End Function

    Public Shared Function Exists(ByVal rfqNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RQH WHERE DTB=@DTB AND RFQ_NO=@RFQ_NO"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, rfqNo)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", "Create.FromTemplate"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "RQH"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return RQHInfoList.GetRQHInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetRQH(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneRQH(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public RfqNo As String
        Public Sub New(ByVal rfqNo As String)
            Me.RfqNo = If(rfqNo, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal rfqNo As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@RFQ_NO", rfqNo)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _rfqNo = criteria.RfqNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_RQH WHERE DTB=@DTB AND RFQ_NO=@RFQ_NO"
                AddKeyParameters(cm, _DTB, criteria.RfqNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.RfqNo)
                    End If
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
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RQH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@RFQ_NO", _rfqNo.Trim)
                cm.Parameters.AddWithValue("@PR_NO", _prNo.Trim)
                cm.Parameters.AddWithValue("@RFQ_DATE", _rfqDate.DBValue)
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.DBValue)
                cm.Parameters.AddWithValue("@VENDOR", _vendor.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CODE", _vendorCode.Trim)
                cm.Parameters.AddWithValue("@ADDRESS", _address.Trim)
                cm.Parameters.AddWithValue("@TELEPHONE", _telephone.Trim)
                cm.Parameters.AddWithValue("@CONTACT", _contact.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@WEB", _web.Trim)
                cm.Parameters.AddWithValue("@TAX_CODE", _taxCode.Trim)
                cm.Parameters.AddWithValue("@SENT_BY", _sentBy.Trim)
                cm.Parameters.AddWithValue("@SENT_DATE", _sentDate.DBValue)
                cm.Parameters.AddWithValue("@APPROVED_BY", _approvedBy.Trim)
                cm.ExecuteNonQuery()
            End Using
            If _lines.Count > 0 Then
                DeleteLines(_rfqNo)
                For Each line As RQD In _lines
                    line.RfqNo = _rfqNo
                    line.Save()
                Next
                _lines.Clear()
                RQDInfoList.InvalidateCache()
            End If
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_rfqNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RQH WHERE DTB=@DTB AND RFQ_NO=@RFQ_NO"
                AddKeyParameters(cm, _DTB, criteria.RfqNo)
                cm.ExecuteNonQuery()
            End Using
            DeleteLines(criteria.RfqNo)
        End Using
    End Sub

    Private Sub DeleteLines(ByVal rfqNo As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RQD WHERE DTB=@DTB AND RFQ_NO=@RFQ_NO"
                AddKeyParameters(cm, _DTB, rfqNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
