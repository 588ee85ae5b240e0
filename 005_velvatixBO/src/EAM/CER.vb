Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' A certificate of a piece of equipment: its type, status, issue and expiry.
''' </summary>
<Serializable()> _
Public Class CER
    Inherits BusinessBase(Of CER)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _cerNo As String = String.Empty
    Private _cerType As String = String.Empty
    Private _cerStatus As String = String.Empty
    Private _equCode As String = String.Empty
    Private _issuedBy As String = String.Empty
    Private _issuedDate As SmartDate
    Private _expiryDate As SmartDate
    Private _extDate1 As SmartDate
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _extDesc6 As String = String.Empty
    Private _extDesc7 As String = String.Empty
    Private _extDesc8 As String = String.Empty
    Private _extDesc9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property CerNo() As String
        Get
            Return _cerNo
        End Get
    End Property

    Public Property CerType() As String
        Get
            Return _cerType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerType.Equals(value) Then
                _cerType = value
                PropertyHasChanged("CerType")
            End If
        End Set
    End Property

    Public Property CerStatus() As String
        Get
            Return _cerStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerStatus.Equals(value) Then
                _cerStatus = value
                PropertyHasChanged("CerStatus")
            End If
        End Set
    End Property

    Public Property EquCode() As String
        Get
            Return _equCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _equCode.Equals(value) Then
                _equCode = value
                PropertyHasChanged("EquCode")
            End If
        End Set
    End Property

    Public Property IssuedBy() As String
        Get
            Return _issuedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedBy.Equals(value) Then
                _issuedBy = value
                PropertyHasChanged("IssuedBy")
            End If
        End Set
    End Property

    Public Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedDate.Text.Equals(value) Then
                _issuedDate.Text = value
                PropertyHasChanged("IssuedDate")
            End If
        End Set
    End Property

    Public Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expiryDate.Text.Equals(value) Then
                _expiryDate.Text = value
                PropertyHasChanged("ExpiryDate")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc0.Equals(value) Then
                _extDesc0 = value
                PropertyHasChanged("ExtDesc0")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc1.Equals(value) Then
                _extDesc1 = value
                PropertyHasChanged("ExtDesc1")
            End If
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc2.Equals(value) Then
                _extDesc2 = value
                PropertyHasChanged("ExtDesc2")
            End If
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc3.Equals(value) Then
                _extDesc3 = value
                PropertyHasChanged("ExtDesc3")
            End If
        End Set
    End Property

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
            End If
        End Set
    End Property

    Public Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc5.Equals(value) Then
                _extDesc5 = value
                PropertyHasChanged("ExtDesc5")
            End If
        End Set
    End Property

    Public Property ExtDesc6() As String
        Get
            Return _extDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc6.Equals(value) Then
                _extDesc6 = value
                PropertyHasChanged("ExtDesc6")
            End If
        End Set
    End Property

    Public Property ExtDesc7() As String
        Get
            Return _extDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc7.Equals(value) Then
                _extDesc7 = value
                PropertyHasChanged("ExtDesc7")
            End If
        End Set
    End Property

    Public Property ExtDesc8() As String
        Get
            Return _extDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc8.Equals(value) Then
                _extDesc8 = value
                PropertyHasChanged("ExtDesc8")
            End If
        End Set
    End Property

    Public Property ExtDesc9() As String
        Get
            Return _extDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc9.Equals(value) Then
                _extDesc9 = value
                PropertyHasChanged("ExtDesc9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _cerNo
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf EquipmentOnFile, "EquCode")
        ValidationRules.AddRule(AddressOf ExpiresAfterIssue, "ExpiryDate")
        ValidationRules.AddDependantProperty("IssuedDate", "ExpiryDate")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CerNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CerNo", 20))
    End Sub

    ''' <summary>The certificate belongs to equipment on file; an empty code passes.</summary>
    Private Shared Function EquipmentOnFile(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As CER = CType(target, CER)
        If item._equCode.Length = 0 OrElse EQUInfoList.ContainsCode(item._equCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EQU"), item._equCode)
        Return False
    End Function

    ''' <summary>A certificate does not expire before it is issued.</summary>
    Private Shared Function ExpiresAfterIssue(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As CER = CType(target, CER)
        If item._issuedDate.IsEmpty OrElse item._expiryDate.IsEmpty OrElse item._expiryDate.Date >= item._issuedDate.Date Then Return True
        e.Description = SatResourceProxy.ResStr("The certificate expires before it is issued")
        Return False
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty CER, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankCER() As CER
        Dim item As New CER
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewCER(ByVal cerNo As String) As CER
        If KeyDuplicated(cerNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("CER"), String.Format("{0}", cerNo))
        End If
        Return DataPortal.Create(Of CER)(New Criteria(cerNo))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetCER(ByVal cerNo As String) As CER
        Return DataPortal.Fetch(Of CER)(New Criteria(cerNo))
    End Function

    Public Shared Sub DeleteCER(ByVal cerNo As String)
        DataPortal.Delete(New Criteria(cerNo))
        CERInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CER
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CER")))
        ApplyEdit()
        Save = MyBase.Save()
        CERInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneCER(ByVal cerNo As String) As CER
        If KeyDuplicated(cerNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("CER"), String.Format("{0}", cerNo))
        End If
        Dim copy As CER = Clone()
        copy._cerNo = If(cerNo, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached CERInfoList.</summary>
    Public Shared Function Exists(ByVal cerNo As String) As Boolean
        Return CERInfoList.ContainsCode(cerNo)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal cerNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EAM_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CER_NO", If(cerNo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CER"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CERInfoList.GetCERInfoList
    End Function

    ''' <summary>
    ''' The id is the certificate number.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCER(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneCER(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public CerNo As String
        Public Sub New(ByVal cerNo As String)
            Me.CerNo = cerNo
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _cerNo = If(criteria.CerNo, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_EAM_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", If(criteria.CerNo, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _cerNo = dr.GetString("CER_NO").Trim
                        _cerType = dr.GetString("CER_TYPE").Trim
                        _cerStatus = dr.GetString("CER_STATUS").Trim
                        _equCode = dr.GetString("EQU_CODE").Trim
                        _issuedBy = dr.GetString("ISSUED_BY").Trim
                        _issuedDate.Text = dr.GetString("ISSUED_DATE")
                        _expiryDate.Text = dr.GetString("EXPIRY_DATE")
                        _extDate1.Text = dr.GetString("EXT_DATE1")
                        _extDesc0 = dr.GetString("EXT_DESC0").Trim
                        _extDesc1 = dr.GetString("EXT_DESC1").Trim
                        _extDesc2 = dr.GetString("EXT_DESC2").Trim
                        _extDesc3 = dr.GetString("EXT_DESC3").Trim
                        _extDesc4 = dr.GetString("EXT_DESC4").Trim
                        _extDesc5 = dr.GetString("EXT_DESC5").Trim
                        _extDesc6 = dr.GetString("EXT_DESC6").Trim
                        _extDesc7 = dr.GetString("EXT_DESC7").Trim
                        _extDesc8 = dr.GetString("EXT_DESC8").Trim
                        _extDesc9 = dr.GetString("EXT_DESC9").Trim
                        MarkOld()
                    Else
                        _cerNo = If(criteria.CerNo, String.Empty).Trim
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EAM_CER_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", _cerNo.Trim)
                cm.Parameters.AddWithValue("@CER_TYPE", _cerType.Trim)
                cm.Parameters.AddWithValue("@CER_STATUS", _cerStatus.Trim)
                cm.Parameters.AddWithValue("@EQU_CODE", _equCode.Trim)
                cm.Parameters.AddWithValue("@ISSUED_BY", _issuedBy.Trim)
                cm.Parameters.AddWithValue("@ISSUED_DATE", _issuedDate.DBValue)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValue)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValue)
                cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC5", _extDesc5.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC6", _extDesc6.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC7", _extDesc7.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC8", _extDesc8.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC9", _extDesc9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_cerNo))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_EAM_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", If(criteria.CerNo, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
