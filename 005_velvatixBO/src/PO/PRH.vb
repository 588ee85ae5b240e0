Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla.Validation
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A purchase requisition (PR): who asks for what, for whom and by when, of a requisition type
''' (PRT) whose captions its screens show. Its lines are PRD records of the same PrNo.
''' </summary>
<Serializable()> _
Public Class PRH
    Inherits Csla.BusinessBase(Of PRH)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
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

    <DataObjectField(True, False)> _
    Public ReadOnly Property PrNo() As String
        Get
            Return _prNo
        End Get
    End Property

    Public Property ReqType() As String
        Get
            Return _reqType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqType.Equals(value) Then
                _reqType = value
                PropertyHasChanged("ReqType")
            End If
        End Set
    End Property

    Public Property DateRequest() As String
        Get
            Return _dateRequest.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dateRequest.Text.Equals(value) Then
                _dateRequest.Text = value
                PropertyHasChanged("DateRequest")
            End If
        End Set
    End Property

    Public Property DateRequired() As String
        Get
            Return _dateRequired.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dateRequired.Text.Equals(value) Then
                _dateRequired.Text = value
                PropertyHasChanged("DateRequired")
            End If
        End Set
    End Property

    Public Property RequestedBy() As String
        Get
            Return _requestedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requestedBy.Equals(value) Then
                _requestedBy = value
                PropertyHasChanged("RequestedBy")
            End If
        End Set
    End Property

    Public Property RequestedFor() As String
        Get
            Return _requestedFor
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requestedFor.Equals(value) Then
                _requestedFor = value
                PropertyHasChanged("RequestedFor")
            End If
        End Set
    End Property

    Public Property DepCharged() As String
        Get
            Return _depCharged
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _depCharged.Equals(value) Then
                _depCharged = value
                PropertyHasChanged("DepCharged")
            End If
        End Set
    End Property

    Public Property DeliverTo() As String
        Get
            Return _deliverTo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _deliverTo.Equals(value) Then
                _deliverTo = value
                PropertyHasChanged("DeliverTo")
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

    Public Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _budgetCode.Equals(value) Then
                _budgetCode = value
                PropertyHasChanged("BudgetCode")
            End If
        End Set
    End Property

    Public Property CtrAwardNo() As String
        Get
            Return _ctrAwardNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrAwardNo.Equals(value) Then
                _ctrAwardNo = value
                PropertyHasChanged("CtrAwardNo")
            End If
        End Set
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property Fund() As String
        Get
            Return _fund
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fund.Equals(value) Then
                _fund = value
                PropertyHasChanged("Fund")
            End If
        End Set
    End Property

    Public Property AfeNo() As String
        Get
            Return _afeNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _afeNo.Equals(value) Then
                _afeNo = value
                PropertyHasChanged("AfeNo")
            End If
        End Set
    End Property

    Public Property VendorCriteria1() As String
        Get
            Return _vendorCriteria1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCriteria1.Equals(value) Then
                _vendorCriteria1 = value
                PropertyHasChanged("VendorCriteria1")
            End If
        End Set
    End Property

    Public Property VendorCriteria2() As String
        Get
            Return _vendorCriteria2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCriteria2.Equals(value) Then
                _vendorCriteria2 = value
                PropertyHasChanged("VendorCriteria2")
            End If
        End Set
    End Property

    Public Property VendorCriteria3() As String
        Get
            Return _vendorCriteria3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCriteria3.Equals(value) Then
                _vendorCriteria3 = value
                PropertyHasChanged("VendorCriteria3")
            End If
        End Set
    End Property

    Public Property VendorCriteria4() As String
        Get
            Return _vendorCriteria4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCriteria4.Equals(value) Then
                _vendorCriteria4 = value
                PropertyHasChanged("VendorCriteria4")
            End If
        End Set
    End Property

    Public Property VendorCriteria5() As String
        Get
            Return _vendorCriteria5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendorCriteria5.Equals(value) Then
                _vendorCriteria5 = value
                PropertyHasChanged("VendorCriteria5")
            End If
        End Set
    End Property

    Public Property NcPr0() As String
        Get
            Return _ncPr0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr0.Equals(value) Then
                _ncPr0 = value
                PropertyHasChanged("NcPr0")
            End If
        End Set
    End Property

    Public Property NcPr1() As String
        Get
            Return _ncPr1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr1.Equals(value) Then
                _ncPr1 = value
                PropertyHasChanged("NcPr1")
            End If
        End Set
    End Property

    Public Property NcPr2() As String
        Get
            Return _ncPr2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr2.Equals(value) Then
                _ncPr2 = value
                PropertyHasChanged("NcPr2")
            End If
        End Set
    End Property

    Public Property NcPr3() As String
        Get
            Return _ncPr3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr3.Equals(value) Then
                _ncPr3 = value
                PropertyHasChanged("NcPr3")
            End If
        End Set
    End Property

    Public Property NcPr4() As String
        Get
            Return _ncPr4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr4.Equals(value) Then
                _ncPr4 = value
                PropertyHasChanged("NcPr4")
            End If
        End Set
    End Property

    Public Property NcPr5() As String
        Get
            Return _ncPr5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr5.Equals(value) Then
                _ncPr5 = value
                PropertyHasChanged("NcPr5")
            End If
        End Set
    End Property

    Public Property NcPr6() As String
        Get
            Return _ncPr6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr6.Equals(value) Then
                _ncPr6 = value
                PropertyHasChanged("NcPr6")
            End If
        End Set
    End Property

    Public Property NcPr7() As String
        Get
            Return _ncPr7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr7.Equals(value) Then
                _ncPr7 = value
                PropertyHasChanged("NcPr7")
            End If
        End Set
    End Property

    Public Property NcPr8() As String
        Get
            Return _ncPr8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr8.Equals(value) Then
                _ncPr8 = value
                PropertyHasChanged("NcPr8")
            End If
        End Set
    End Property

    Public Property NcPr9() As String
        Get
            Return _ncPr9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncPr9.Equals(value) Then
                _ncPr9 = value
                PropertyHasChanged("NcPr9")
            End If
        End Set
    End Property

    Public Property ReqDate1() As String
        Get
            Return _reqDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqDate1.Text.Equals(value) Then
                _reqDate1.Text = value
                PropertyHasChanged("ReqDate1")
            End If
        End Set
    End Property

    Public Property ReqDate2() As String
        Get
            Return _reqDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqDate2.Text.Equals(value) Then
                _reqDate2.Text = value
                PropertyHasChanged("ReqDate2")
            End If
        End Set
    End Property

    Public Property ReqDate3() As String
        Get
            Return _reqDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqDate3.Text.Equals(value) Then
                _reqDate3.Text = value
                PropertyHasChanged("ReqDate3")
            End If
        End Set
    End Property

    Public Property ReqDate4() As String
        Get
            Return _reqDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqDate4.Text.Equals(value) Then
                _reqDate4.Text = value
                PropertyHasChanged("ReqDate4")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _prNo
    End Function

    Private _lines As New List(Of PRD)

    ''' <summary>
    ''' The lines an import brings with the requisition; saving writes them in place of its stored
    ''' lines.
    ''' </summary>
    Public ReadOnly Property Lines() As List(Of PRD)
        Get
            Return _lines
        End Get
    End Property
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PrNo")
        ValidationRules.AddRule(AddressOf ReqTypeDefined, "ReqType")
    End Sub

    ''' <summary>The requisition type must be one of the PRT types, whose captions the screens show.</summary>
    Private Shared Function ReqTypeDefined(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim reqType As String = CType(target, PRH).ReqType
        If PRTInfoList.ContainsCode(reqType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Requisition type '{0}' is not defined"), reqType)
        Return False
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankPRH() As PRH
        Dim item As New PRH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewPRH(ByVal prNo As String) As PRH
        If Exists(prNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), prNo)
        End If
        Return DataPortal.Create(Of PRH)(New Criteria(prNo))
    End Function

    Public Shared Function GetPRH(ByVal prNo As String) As PRH
        Return DataPortal.Fetch(Of PRH)(New Criteria(prNo))
    End Function

    ''' <summary>Deletes the requisition with its lines.</summary>
    Public Shared Sub DeletePRH(ByVal prNo As String)
        DataPortal.Delete(New Criteria(prNo))
        PRHInfoList.InvalidateCache()
        PRDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' The requisitions of a workbook (see RowImport.ReadWorkbook), each the first row of its PrNo with
    ''' all the rows of that PrNo as its lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As PRHList
        Dim lines As DataTable = RowImport.ReadWorkbook(fileName)
        Return ImportFromDataTable(RowImport.FirstRowPer(lines, "PrNo"), lines)
    End Function

    ''' <summary>
    ''' One requisition for each row of master, with the rows of detail whose PrNo is its own as its
    ''' lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As PRHList
        Dim list As New PRHList
        For Each row As DataRow In master.Rows
            Dim item As PRH = DataPortal.Create(Of PRH)(New Criteria(RowImport.Text(row, "PrNo")))
            RowImport.Fill(item, row)
            If detail IsNot Nothing Then
                For Each lineRow As DataRow In detail.Select()
                    If RowImport.Text(lineRow, "PrNo") <> item.PrNo Then Continue For
                    Dim line As PRD = PRD.NewPRD(0)
                    RowImport.Fill(line, lineRow)
                    item.Lines.Add(line)
                Next
            End If
            item.ValidationRules.CheckRules()
            list.Add(item)
        Next
        Return list
    End Function

    Public Overloads Overrides Function Save() As PRH
        Save = MyBase.Save()
        PRHInfoList.InvalidateCache()
    End Function

    Public Function ClonePRH(ByVal prNo As String) As PRH
        If Exists(prNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), prNo)
        End If
        ClonePRH = MyBase.Clone
        ClonePRH._prNo = prNo
        ClonePRH.MarkNew()
        ClonePRH.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a record by its key.</summary>
    Public Shared Function NewBO(ByVal ID As String) As PRH
        Return NewPRH(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As PRH
        Return GetPRH(ID)
    End Function

    Public Shared Function Exists(ByVal prNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PRH WHERE DTB=@DTB AND PR_NO=@PR_NO"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, prNo)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", "RQH"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "PRH"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return PRHInfoList.GetPRHInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetPRH(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return ClonePRH(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public PrNo As String
        Public Sub New(ByVal prNo As String)
            Me.PrNo = If(prNo, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal prNo As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@PR_NO", prNo)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _prNo = criteria.PrNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PRH WHERE DTB=@DTB AND PR_NO=@PR_NO"
                AddKeyParameters(cm, _DTB, criteria.PrNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.PrNo)
                    End If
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
                cm.CommandText = "velvatix_PRH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PR_NO", _prNo.Trim)
                cm.Parameters.AddWithValue("@REQ_TYPE", _reqType.Trim)
                cm.Parameters.AddWithValue("@DATE_REQUEST", _dateRequest.DBValue)
                cm.Parameters.AddWithValue("@DATE_REQUIRED", _dateRequired.DBValue)
                cm.Parameters.AddWithValue("@REQUESTED_BY", _requestedBy.Trim)
                cm.Parameters.AddWithValue("@REQUESTED_FOR", _requestedFor.Trim)
                cm.Parameters.AddWithValue("@DEP_CHARGED", _depCharged.Trim)
                cm.Parameters.AddWithValue("@DELIVER_TO", _deliverTo.Trim)
                cm.Parameters.AddWithValue("@TELEPHONE", _telephone.Trim)
                cm.Parameters.AddWithValue("@BUDGET_CODE", _budgetCode.Trim)
                cm.Parameters.AddWithValue("@CTR_AWARD_NO", _ctrAwardNo.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@FUND", _fund.Trim)
                cm.Parameters.AddWithValue("@AFE_NO", _afeNo.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CRITERIA1", _vendorCriteria1.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CRITERIA2", _vendorCriteria2.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CRITERIA3", _vendorCriteria3.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CRITERIA4", _vendorCriteria4.Trim)
                cm.Parameters.AddWithValue("@VENDOR_CRITERIA5", _vendorCriteria5.Trim)
                cm.Parameters.AddWithValue("@NC_PR0", _ncPr0.Trim)
                cm.Parameters.AddWithValue("@NC_PR1", _ncPr1.Trim)
                cm.Parameters.AddWithValue("@NC_PR2", _ncPr2.Trim)
                cm.Parameters.AddWithValue("@NC_PR3", _ncPr3.Trim)
                cm.Parameters.AddWithValue("@NC_PR4", _ncPr4.Trim)
                cm.Parameters.AddWithValue("@NC_PR5", _ncPr5.Trim)
                cm.Parameters.AddWithValue("@NC_PR6", _ncPr6.Trim)
                cm.Parameters.AddWithValue("@NC_PR7", _ncPr7.Trim)
                cm.Parameters.AddWithValue("@NC_PR8", _ncPr8.Trim)
                cm.Parameters.AddWithValue("@NC_PR9", _ncPr9.Trim)
                cm.Parameters.AddWithValue("@REQ_DATE1", _reqDate1.DBValue)
                cm.Parameters.AddWithValue("@REQ_DATE2", _reqDate2.DBValue)
                cm.Parameters.AddWithValue("@REQ_DATE3", _reqDate3.DBValue)
                cm.Parameters.AddWithValue("@REQ_DATE4", _reqDate4.DBValue)
                cm.ExecuteNonQuery()
            End Using
            If _lines.Count > 0 Then
                DeleteLines(_prNo)
                For Each line As PRD In _lines
                    line.PrNo = _prNo
                    line.Save()
                Next
                _lines.Clear()
                PRDInfoList.InvalidateCache()
            End If
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_prNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PRH WHERE DTB=@DTB AND PR_NO=@PR_NO"
                AddKeyParameters(cm, _DTB, criteria.PrNo)
                cm.ExecuteNonQuery()
            End Using
            DeleteLines(criteria.PrNo)
        End Using
    End Sub

    Private Sub DeleteLines(ByVal prNo As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PRD WHERE DTB=@DTB AND PR_NO=@PR_NO"
                AddKeyParameters(cm, _DTB, prNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
