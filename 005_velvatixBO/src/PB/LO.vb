Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' A stock location of the current business entity (velvatix_PB_LO), keyed by its code.
''' </summary>
<Serializable()> _
Public Class LO
    Inherits BusinessBase(Of LO)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _locationCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _parentLocationCode As String = String.Empty
    Private _glAcc As String = String.Empty
    Private _purchAcc As String = String.Empty
    Private _receiptAcc As String = String.Empty
    Private _suppressstocktaking As String = String.Empty
    Private _suspend As String = String.Empty
    Private _updated As SmartDate

    <DataObjectField(True, False)> _
    Public ReadOnly Property LocationCode() As String
        Get
            Return _locationCode
        End Get
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property ParentLocationCode() As String
        Get
            Return _parentLocationCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parentLocationCode.Equals(value) Then
                _parentLocationCode = value
                PropertyHasChanged("ParentLocationCode")
            End If
        End Set
    End Property

    Public Property GlAcc() As String
        Get
            Return _glAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAcc.Equals(value) Then
                _glAcc = value
                PropertyHasChanged("GlAcc")
            End If
        End Set
    End Property

    Public Property PurchAcc() As String
        Get
            Return _purchAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purchAcc.Equals(value) Then
                _purchAcc = value
                PropertyHasChanged("PurchAcc")
            End If
        End Set
    End Property

    Public Property ReceiptAcc() As String
        Get
            Return _receiptAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _receiptAcc.Equals(value) Then
                _receiptAcc = value
                PropertyHasChanged("ReceiptAcc")
            End If
        End Set
    End Property

    Public Property Suppressstocktaking() As String
        Get
            Return _suppressstocktaking
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppressstocktaking.Equals(value) Then
                _suppressstocktaking = value
                PropertyHasChanged("Suppressstocktaking")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _locationCode
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "LocationCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("LocationCode", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Descriptn")
        ValidationRules.AddRule(AddressOf ParentIsAnotherLocation, "ParentLocationCode")
    End Sub

    ''' <summary>
    ''' A location may sit under another one: the parent, when given, is a location that exists,
    ''' and not the location itself.
    ''' </summary>
    Private Shared Function ParentIsAnotherLocation(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As LO = CType(target, LO)
        If String.IsNullOrEmpty(item._parentLocationCode) Then Return True
        If item._parentLocationCode.Equals(item._locationCode) Then
            e.Description = SatResourceProxy.ResStr("A location can not be its own parent")
            Return False
        End If
        If Not LOInfoList.ContainsCode(item._parentLocationCode) Then
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("LO"), item._parentLocationCode)
            Return False
        End If
        Return True
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty LO, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankLO() As LO
        Dim item As New LO
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewLO(ByVal locationCode As String) As LO
        If KeyDuplicated(locationCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("LO"), locationCode)
        End If
        Return DataPortal.Create(Of LO)(New Criteria(locationCode))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As LO
        Return NewLO(ID.Trim)
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetLO(ByVal locationCode As String) As LO
        Return DataPortal.Fetch(Of LO)(New Criteria(locationCode))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As LO
        Return GetLO(ID.Trim)
    End Function

    Public Shared Sub DeleteLO(ByVal locationCode As String)
        DataPortal.Delete(New Criteria(locationCode))
        LOInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As LO
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LO")))
        ApplyEdit()
        Save = MyBase.Save()
        LOInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneLO(ByVal locationCode As String) As LO
        If KeyDuplicated(locationCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("LO"), locationCode)
        End If
        Dim copy As LO = Clone()
        copy._locationCode = If(locationCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached LOInfoList.</summary>
    Public Shared Function Exists(ByVal locationCode As String) As Boolean
        Return LOInfoList.ContainsCode(locationCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal locationCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PB_LO WHERE DTB=@DTB AND LOCATION_CODE=@LOCATION_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LOCATION_CODE", If(locationCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneLO(If(newId, String.Empty).Trim)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(LO).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "LO"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return LOInfoList.GetLOInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public LocationCode As String
        Public Sub New(ByVal locationCode As String)
            Me.LocationCode = locationCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _locationCode = If(criteria.LocationCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_LO WHERE DTB=@DTB AND LOCATION_CODE=@LOCATION_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LOCATION_CODE", If(criteria.LocationCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _locationCode = dr.GetString("LOCATION_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _parentLocationCode = dr.GetString("PARENT_LOCATION_CODE").Trim
                        _glAcc = dr.GetString("GL_ACC").Trim
                        _purchAcc = dr.GetString("PURCH_ACC").Trim
                        _receiptAcc = dr.GetString("RECEIPT_ACC").Trim
                        _suppressstocktaking = dr.GetString("SUPPRESSSTOCKTAKING").Trim
                        _suspend = dr.GetString("SUSPEND").Trim
                        _updated.Text = dr.GetString("UPDATED")
                        MarkOld()
                    Else
                        _locationCode = If(criteria.LocationCode, String.Empty).Trim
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
                cm.CommandText = "velvatix_LO_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LOCATION_CODE", _locationCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@PARENT_LOCATION_CODE", _parentLocationCode.Trim)
                cm.Parameters.AddWithValue("@GL_ACC", _glAcc.Trim)
                cm.Parameters.AddWithValue("@PURCH_ACC", _purchAcc.Trim)
                cm.Parameters.AddWithValue("@RECEIPT_ACC", _receiptAcc.Trim)
                cm.Parameters.AddWithValue("@SUPPRESSSTOCKTAKING", _suppressstocktaking.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                ' The stored UPDATED is always the save date, whatever the Updated property holds.
                cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_locationCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PB_LO WHERE DTB=@DTB AND LOCATION_CODE=@LOCATION_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LOCATION_CODE", If(criteria.LocationCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
