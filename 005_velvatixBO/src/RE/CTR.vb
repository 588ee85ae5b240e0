Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace RE

''' <summary>
''' A real-estate contract: its client, property, employee in charge, dates, amount and payment
''' terms, template, analysis and extra descriptions (whose captions RELAB holds), and status,
''' which CTRStateMachine moves on and the contract screen suspends and recalls.
''' </summary>
<Serializable()> _
Public Class CTR
    Inherits Csla.BusinessBase(Of CTR)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _contractId As String = String.Empty
    Private _title As String = String.Empty
    Private _contrDate As SmartDate
    Private _clientId As String = String.Empty
    Private _propertyId As String = String.Empty
    Private _emplId As String = String.Empty
    Private _startDate As SmartDate
    Private _endDate As SmartDate
    Private _annualRevDate As SmartDate
    Private _notifyDays As Integer
    Private _amount As Decimal
    Private _convCode As String = String.Empty
    Private _taxRate As Decimal
    Private _paymtTerms As String = String.Empty
    Private _signedBy As String = String.Empty
    Private _contrTemplate As String = String.Empty
    Private _dag As String = String.Empty
    Private _notes As String = String.Empty
    Private _analO0 As String = String.Empty
    Private _analO1 As String = String.Empty
    Private _analO2 As String = String.Empty
    Private _analO3 As String = String.Empty
    Private _analO4 As String = String.Empty
    Private _analO5 As String = String.Empty
    Private _analO6 As String = String.Empty
    Private _analO7 As String = String.Empty
    Private _analO8 As String = String.Empty
    Private _analO9 As String = String.Empty
    Private _extDesc01 As String = String.Empty
    Private _extDesc02 As String = String.Empty
    Private _extDesc03 As String = String.Empty
    Private _extDesc04 As String = String.Empty
    Private _extDesc05 As String = String.Empty
    Private _extDesc06 As String = String.Empty
    Private _extDesc07 As String = String.Empty
    Private _extDesc08 As String = String.Empty
    Private _extDesc09 As String = String.Empty
    Private _extDesc10 As String = String.Empty
    Private _contrStatus As CTRStatus

    <DataObjectField(True, False)> _
    Public ReadOnly Property ContractId() As String
        Get
            Return _contractId
        End Get
    End Property

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _title.Equals(value) Then
                _title = value
                PropertyHasChanged("Title")
            End If
        End Set
    End Property

    Public Property ContrDate() As String
        Get
            Return _contrDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contrDate.Text.Equals(value) Then
                _contrDate.Text = value
                PropertyHasChanged("ContrDate")
            End If
        End Set
    End Property

    Public Property ClientId() As String
        Get
            Return _clientId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _clientId.Equals(value) Then
                _clientId = value
                PropertyHasChanged("ClientId")
            End If
        End Set
    End Property

    Public Property PropertyId() As String
        Get
            Return _propertyId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _propertyId.Equals(value) Then
                _propertyId = value
                PropertyHasChanged("PropertyId")
            End If
        End Set
    End Property

    Public Property EmplId() As String
        Get
            Return _emplId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplId.Equals(value) Then
                _emplId = value
                PropertyHasChanged("EmplId")
            End If
        End Set
    End Property

    Public Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _startDate.Text.Equals(value) Then
                _startDate.Text = value
                PropertyHasChanged("StartDate")
            End If
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return _endDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _endDate.Text.Equals(value) Then
                _endDate.Text = value
                PropertyHasChanged("EndDate")
            End If
        End Set
    End Property

    Public Property AnnualRevDate() As String
        Get
            Return _annualRevDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _annualRevDate.Text.Equals(value) Then
                _annualRevDate.Text = value
                PropertyHasChanged("AnnualRevDate")
            End If
        End Set
    End Property

    Public Property NotifyDays() As Integer
        Get
            Return _notifyDays
        End Get
        Set(ByVal value As Integer)
            If _notifyDays <> value Then
                _notifyDays = value
                PropertyHasChanged("NotifyDays")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property TaxRate() As Decimal
        Get
            Return _taxRate
        End Get
        Set(ByVal value As Decimal)
            If _taxRate <> value Then
                _taxRate = value
                PropertyHasChanged("TaxRate")
            End If
        End Set
    End Property

    Public Property PaymtTerms() As String
        Get
            Return _paymtTerms
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _paymtTerms.Equals(value) Then
                _paymtTerms = value
                PropertyHasChanged("PaymtTerms")
            End If
        End Set
    End Property

    Public Property SignedBy() As String
        Get
            Return _signedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _signedBy.Equals(value) Then
                _signedBy = value
                PropertyHasChanged("SignedBy")
            End If
        End Set
    End Property

    Public Property ContrTemplate() As String
        Get
            Return _contrTemplate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contrTemplate.Equals(value) Then
                _contrTemplate = value
                PropertyHasChanged("ContrTemplate")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Public Property AnalO0() As String
        Get
            Return _analO0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO0.Equals(value) Then
                _analO0 = value
                PropertyHasChanged("AnalO0")
            End If
        End Set
    End Property

    Public Property AnalO1() As String
        Get
            Return _analO1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO1.Equals(value) Then
                _analO1 = value
                PropertyHasChanged("AnalO1")
            End If
        End Set
    End Property

    Public Property AnalO2() As String
        Get
            Return _analO2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO2.Equals(value) Then
                _analO2 = value
                PropertyHasChanged("AnalO2")
            End If
        End Set
    End Property

    Public Property AnalO3() As String
        Get
            Return _analO3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO3.Equals(value) Then
                _analO3 = value
                PropertyHasChanged("AnalO3")
            End If
        End Set
    End Property

    Public Property AnalO4() As String
        Get
            Return _analO4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO4.Equals(value) Then
                _analO4 = value
                PropertyHasChanged("AnalO4")
            End If
        End Set
    End Property

    Public Property AnalO5() As String
        Get
            Return _analO5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO5.Equals(value) Then
                _analO5 = value
                PropertyHasChanged("AnalO5")
            End If
        End Set
    End Property

    Public Property AnalO6() As String
        Get
            Return _analO6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO6.Equals(value) Then
                _analO6 = value
                PropertyHasChanged("AnalO6")
            End If
        End Set
    End Property

    Public Property AnalO7() As String
        Get
            Return _analO7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO7.Equals(value) Then
                _analO7 = value
                PropertyHasChanged("AnalO7")
            End If
        End Set
    End Property

    Public Property AnalO8() As String
        Get
            Return _analO8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO8.Equals(value) Then
                _analO8 = value
                PropertyHasChanged("AnalO8")
            End If
        End Set
    End Property

    Public Property AnalO9() As String
        Get
            Return _analO9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analO9.Equals(value) Then
                _analO9 = value
                PropertyHasChanged("AnalO9")
            End If
        End Set
    End Property

    Public Property ExtDesc01() As String
        Get
            Return _extDesc01
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc01.Equals(value) Then
                _extDesc01 = value
                PropertyHasChanged("ExtDesc01")
            End If
        End Set
    End Property

    Public Property ExtDesc02() As String
        Get
            Return _extDesc02
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc02.Equals(value) Then
                _extDesc02 = value
                PropertyHasChanged("ExtDesc02")
            End If
        End Set
    End Property

    Public Property ExtDesc03() As String
        Get
            Return _extDesc03
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc03.Equals(value) Then
                _extDesc03 = value
                PropertyHasChanged("ExtDesc03")
            End If
        End Set
    End Property

    Public Property ExtDesc04() As String
        Get
            Return _extDesc04
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc04.Equals(value) Then
                _extDesc04 = value
                PropertyHasChanged("ExtDesc04")
            End If
        End Set
    End Property

    Public Property ExtDesc05() As String
        Get
            Return _extDesc05
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc05.Equals(value) Then
                _extDesc05 = value
                PropertyHasChanged("ExtDesc05")
            End If
        End Set
    End Property

    Public Property ExtDesc06() As String
        Get
            Return _extDesc06
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc06.Equals(value) Then
                _extDesc06 = value
                PropertyHasChanged("ExtDesc06")
            End If
        End Set
    End Property

    Public Property ExtDesc07() As String
        Get
            Return _extDesc07
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc07.Equals(value) Then
                _extDesc07 = value
                PropertyHasChanged("ExtDesc07")
            End If
        End Set
    End Property

    Public Property ExtDesc08() As String
        Get
            Return _extDesc08
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc08.Equals(value) Then
                _extDesc08 = value
                PropertyHasChanged("ExtDesc08")
            End If
        End Set
    End Property

    Public Property ExtDesc09() As String
        Get
            Return _extDesc09
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc09.Equals(value) Then
                _extDesc09 = value
                PropertyHasChanged("ExtDesc09")
            End If
        End Set
    End Property

    Public Property ExtDesc10() As String
        Get
            Return _extDesc10
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc10.Equals(value) Then
                _extDesc10 = value
                PropertyHasChanged("ExtDesc10")
            End If
        End Set
    End Property

    Public Property ContrStatus() As CTRStatus
        Get
            Return _contrStatus
        End Get
        Set(ByVal value As CTRStatus)
            If _contrStatus <> value Then
                _contrStatus = value
                PropertyHasChanged("ContrStatus")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _contractId
    End Function

    ''' <summary>
    ''' The contract (table CTR) and, when withPaymentPlan, its payment plan's lines (table ARJ), as
    ''' its templates print them.
    ''' </summary>
    Public Function GetMyReportDataset(ByVal withPaymentPlan As Boolean) As List(Of DataTable)
        Dim info As CTRInfo = CTRInfoList.GetCTRInfo(_contractId)
        Dim result As New List(Of DataTable) From {New ObjectShredder(Of CTRInfo)().ShredSingle(info, New DataTable("CTR"), LoadOption.OverwriteChanges)}
        If withPaymentPlan Then
            result.Add(New ObjectShredder(Of ARJLine)().Shred(info.CreatePaymentPlan.Lines, New DataTable("ARJ"), LoadOption.OverwriteChanges))
        End If
        Return result
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ContractId")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankCTR() As CTR
        Dim item As New CTR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewCTR(ByVal contractId As String) As CTR
        If Exists(contractId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), contractId)
        End If
        Return DataPortal.Create(Of CTR)(New Criteria(contractId))
    End Function

    Public Shared Function GetCTR(ByVal contractId As String) As CTR
        Return DataPortal.Fetch(Of CTR)(New Criteria(contractId))
    End Function

    Public Shared Sub DeleteCTR(ByVal contractId As String)
        DataPortal.Delete(New Criteria(contractId))
        CTRInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As CTR
        Save = MyBase.Save()
        CTRInfoList.InvalidateCache()
    End Function

    Public Function CloneCTR(ByVal contractId As String) As CTR
        If Exists(contractId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), contractId)
        End If
        CloneCTR = MyBase.Clone
        CloneCTR._contractId = contractId
        CloneCTR.MarkNew()
        CloneCTR.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a record by its key.</summary>
    Public Shared Function NewBO(ByVal ID As String) As CTR
        Return NewCTR(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As CTR
        Return GetCTR(ID)
    End Function

    Public Shared Function Exists(ByVal contractId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CTR WHERE DTB=@DTB AND CONTRACT_ID=@CONTRACT_ID"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, contractId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", "PaymentPlan", "Transactions", "Suspend", "Recall"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CTR"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CTRInfoList.GetCTRInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCTR(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneCTR(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ContractId As String
        Public Sub New(ByVal contractId As String)
            Me.ContractId = If(contractId, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal contractId As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@CONTRACT_ID", contractId)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _contractId = criteria.ContractId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CTR WHERE DTB=@DTB AND CONTRACT_ID=@CONTRACT_ID"
                AddKeyParameters(cm, _DTB, criteria.ContractId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.ContractId)
                    End If
                    _contractId = dr.GetString("CONTRACT_ID").Trim
                    _title = dr.GetString("TITLE").Trim
                    _contrDate.Text = dr.GetString("CONTR_DATE")
                    _clientId = dr.GetString("CLIENT_ID").Trim
                    _propertyId = dr.GetString("PROPERTY_ID").Trim
                    _emplId = dr.GetString("EMPL_ID").Trim
                    _startDate.Text = dr.GetString("START_DATE")
                    _endDate.Text = dr.GetString("END_DATE")
                    _annualRevDate.Text = dr.GetString("ANNUAL_REV_DATE")
                    _notifyDays = dr.GetInt32("NOTIFY_DAYS")
                    _amount = dr.GetDecimal("AMOUNT")
                    _convCode = dr.GetString("CONV_CODE").Trim
                    _taxRate = dr.GetDecimal("TAX_RATE")
                    _paymtTerms = dr.GetString("PAYMT_TERMS").Trim
                    _signedBy = dr.GetString("SIGNED_BY").Trim
                    _contrTemplate = dr.GetString("CONTR_TEMPLATE").Trim
                    _dag = dr.GetString("DAG").Trim
                    _notes = dr.GetString("NOTES").Trim
                    _analO0 = dr.GetString("ANAL_O0").Trim
                    _analO1 = dr.GetString("ANAL_O1").Trim
                    _analO2 = dr.GetString("ANAL_O2").Trim
                    _analO3 = dr.GetString("ANAL_O3").Trim
                    _analO4 = dr.GetString("ANAL_O4").Trim
                    _analO5 = dr.GetString("ANAL_O5").Trim
                    _analO6 = dr.GetString("ANAL_O6").Trim
                    _analO7 = dr.GetString("ANAL_O7").Trim
                    _analO8 = dr.GetString("ANAL_O8").Trim
                    _analO9 = dr.GetString("ANAL_O9").Trim
                    _extDesc01 = dr.GetString("EXT_DESC01").Trim
                    _extDesc02 = dr.GetString("EXT_DESC02").Trim
                    _extDesc03 = dr.GetString("EXT_DESC03").Trim
                    _extDesc04 = dr.GetString("EXT_DESC04").Trim
                    _extDesc05 = dr.GetString("EXT_DESC05").Trim
                    _extDesc06 = dr.GetString("EXT_DESC06").Trim
                    _extDesc07 = dr.GetString("EXT_DESC07").Trim
                    _extDesc08 = dr.GetString("EXT_DESC08").Trim
                    _extDesc09 = dr.GetString("EXT_DESC09").Trim
                    _extDesc10 = dr.GetString("EXT_DESC10").Trim
                    _contrStatus = CType(dr.GetInt32("CONTR_STATUS"), CTRStatus)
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
                cm.CommandText = "velvatix_CTR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONTRACT_ID", _contractId.Trim)
                cm.Parameters.AddWithValue("@TITLE", _title.Trim)
                cm.Parameters.AddWithValue("@CONTR_DATE", _contrDate.DBValue)
                cm.Parameters.AddWithValue("@CLIENT_ID", _clientId.Trim)
                cm.Parameters.AddWithValue("@PROPERTY_ID", _propertyId.Trim)
                cm.Parameters.AddWithValue("@EMPL_ID", _emplId.Trim)
                cm.Parameters.AddWithValue("@START_DATE", _startDate.DBValue)
                cm.Parameters.AddWithValue("@END_DATE", _endDate.DBValue)
                cm.Parameters.AddWithValue("@ANNUAL_REV_DATE", _annualRevDate.DBValue)
                cm.Parameters.AddWithValue("@NOTIFY_DAYS", _notifyDays)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@TAX_RATE", _taxRate)
                cm.Parameters.AddWithValue("@PAYMT_TERMS", _paymtTerms.Trim)
                cm.Parameters.AddWithValue("@SIGNED_BY", _signedBy.Trim)
                cm.Parameters.AddWithValue("@CONTR_TEMPLATE", _contrTemplate.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@ANAL_O0", _analO0.Trim)
                cm.Parameters.AddWithValue("@ANAL_O1", _analO1.Trim)
                cm.Parameters.AddWithValue("@ANAL_O2", _analO2.Trim)
                cm.Parameters.AddWithValue("@ANAL_O3", _analO3.Trim)
                cm.Parameters.AddWithValue("@ANAL_O4", _analO4.Trim)
                cm.Parameters.AddWithValue("@ANAL_O5", _analO5.Trim)
                cm.Parameters.AddWithValue("@ANAL_O6", _analO6.Trim)
                cm.Parameters.AddWithValue("@ANAL_O7", _analO7.Trim)
                cm.Parameters.AddWithValue("@ANAL_O8", _analO8.Trim)
                cm.Parameters.AddWithValue("@ANAL_O9", _analO9.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC01", _extDesc01.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC02", _extDesc02.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC03", _extDesc03.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC04", _extDesc04.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC05", _extDesc05.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC06", _extDesc06.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC07", _extDesc07.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC08", _extDesc08.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC09", _extDesc09.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC10", _extDesc10.Trim)
                cm.Parameters.AddWithValue("@CONTR_STATUS", CInt(_contrStatus))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_contractId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CTR WHERE DTB=@DTB AND CONTRACT_ID=@CONTRACT_ID"
                AddKeyParameters(cm, _DTB, criteria.ContractId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
