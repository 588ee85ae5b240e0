Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' One of the numbered further descriptions of an item record (IR).
''' </summary>
<Serializable()> _
Public Class ID
    Inherits BusinessBase(Of ID)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _recordNumber As String = String.Empty
    Private _additionalCode As String = String.Empty
    Private _descriptn As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property RecordNumber() As String
        Get
            Return _recordNumber
        End Get
    End Property

    Public Property AdditionalCode() As String
        Get
            Return _additionalCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _additionalCode.Equals(value) Then
                _additionalCode = value
                PropertyHasChanged("AdditionalCode")
            End If
        End Set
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

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _itemCode, _recordNumber)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ItemCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RecordNumber")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("RecordNumber", 5))
        ValidationRules.AddRule(AddressOf IRInfoList.ContainsLiveItem, "ItemCode")
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty ID, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankID() As ID
        Dim item As New ID
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewID(ByVal itemCode As String, ByVal recordNumber As String) As ID
        If KeyDuplicated(itemCode, recordNumber) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("ID"), String.Format("{0}:{1}", itemCode, recordNumber))
        End If
        Return DataPortal.Create(Of ID)(New Criteria(itemCode, recordNumber))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As ID
        Return NewID(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetID(ByVal itemCode As String, ByVal recordNumber As String) As ID
        Return DataPortal.Fetch(Of ID)(New Criteria(itemCode, recordNumber))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As ID
        Return GetID(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    Public Shared Sub DeleteID(ByVal itemCode As String, ByVal recordNumber As String)
        DataPortal.Delete(New Criteria(itemCode, recordNumber))
        IDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As ID
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ID")))
        ApplyEdit()
        Save = MyBase.Save()
        IDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneID(ByVal itemCode As String, ByVal recordNumber As String) As ID
        If KeyDuplicated(itemCode, recordNumber) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("ID"), String.Format("{0}:{1}", itemCode, recordNumber))
        End If
        Dim copy As ID = Clone()
        copy._itemCode = If(itemCode, String.Empty).Trim
        copy._recordNumber = If(recordNumber, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached IDInfoList.</summary>
    Public Shared Function Exists(ByVal itemCode As String, ByVal recordNumber As String) As Boolean
        Return IDInfoList.ContainsCode(itemCode, recordNumber)
    End Function

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return Exists(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal itemCode As String, ByVal recordNumber As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PB_ID WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RECORD_NUMBER=@RECORD_NUMBER"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(itemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@RECORD_NUMBER", If(recordNumber, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>The "ItemCode:RecordNumber" key as the transfer-in dialog builds it.</summary>
    Private Shared Function SplitKey(ByVal ID As String) As String()
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        Return New String() {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function
#End Region

#Region " IGenPartObject "
    ''' <summary>The new key is written "a:b", as GetBO takes it.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneID(SplitKey(newId)(0), SplitKey(newId)(1))
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(ID).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ID"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return IDInfoList.GetIDInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ItemCode As String
        Public RecordNumber As String
        Public Sub New(ByVal itemCode As String, ByVal recordNumber As String)
            Me.ItemCode = itemCode
            Me.RecordNumber = recordNumber
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _itemCode = If(criteria.ItemCode, String.Empty).Trim
        _recordNumber = If(criteria.RecordNumber, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_ID WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RECORD_NUMBER=@RECORD_NUMBER"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@RECORD_NUMBER", If(criteria.RecordNumber, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _itemCode = dr.GetString("ITEM_CODE").Trim
                        _recordNumber = dr.GetString("RECORD_NUMBER").Trim
                        _additionalCode = dr.GetString("ADDITIONAL_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        MarkOld()
                    Else
                        _itemCode = If(criteria.ItemCode, String.Empty).Trim
                        _recordNumber = If(criteria.RecordNumber, String.Empty).Trim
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
                cm.CommandText = "velvatix_ID_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@RECORD_NUMBER", _recordNumber.Trim)
                cm.Parameters.AddWithValue("@ADDITIONAL_CODE", _additionalCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_itemCode, _recordNumber))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PB_ID WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RECORD_NUMBER=@RECORD_NUMBER"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@RECORD_NUMBER", If(criteria.RecordNumber, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
