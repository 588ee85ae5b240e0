Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An event processor: turns employee events (EEV) of one event type into objects of its target class,
''' its lines (EPD) giving which property of the event fills which property of the target. The
''' processors of a code run together: the main one (no sub code) and its subs.
''' </summary>
<Serializable()> _
Public Class EPH
    Inherits BusinessBase(Of EPH)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _ephCode As String = String.Empty
    Private _ephSub As String = String.Empty
    Private _ephId As Integer
    Private _descriptn As String = String.Empty
    Private _eventType As String = String.Empty
    Private _targetObj As String = String.Empty
    Private _autoKey As String = String.Empty
    Private _editMode As String = String.Empty
    Private _dag As String = String.Empty
    Private _suspend As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property EphCode() As String
        Get
            Return _ephCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property EphSub() As String
        Get
            Return _ephSub
        End Get
    End Property

    ''' <summary>The number the database gives the processor; its lines (EPD) refer to it.</summary>
    Public ReadOnly Property EphId() As Integer
        Get
            Return _ephId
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

    Public Property EventType() As String
        Get
            Return _eventType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventType.Equals(value) Then
                _eventType = value
                PropertyHasChanged("EventType")
            End If
        End Set
    End Property

    Public Property TargetObj() As String
        Get
            Return _targetObj
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _targetObj.Equals(value) Then
                _targetObj = value
                PropertyHasChanged("TargetObj")
            End If
        End Set
    End Property

    Public Property AutoKey() As String
        Get
            Return _autoKey
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _autoKey.Equals(value) Then
                _autoKey = value
                PropertyHasChanged("AutoKey")
            End If
        End Set
    End Property

    Public Property EditMode() As String
        Get
            Return _editMode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _editMode.Equals(value) Then
                _editMode = value
                PropertyHasChanged("EditMode")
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

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _ephCode, _ephSub)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EphCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EventType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TargetObj")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EphCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EphSub", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EventType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TargetObj", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AutoKey", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EditMode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Dag", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Suspend", 1))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEPH() As EPH
        Dim item As New EPH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEPH(ByVal ephCode As String, ByVal ephSub As String) As EPH
        If KeyDuplicated(ephCode, ephSub) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPH"), ephCode & ":" & ephSub)
        End If
        Return DataPortal.Create(Of EPH)(New Criteria(ephCode, ephSub))
    End Function

    Public Shared Function GetEPH(ByVal ephCode As String, ByVal ephSub As String) As EPH
        Return DataPortal.Fetch(Of EPH)(New Criteria(ephCode, ephSub))
    End Function

    Public Shared Sub DeleteEPH(ByVal ephCode As String, ByVal ephSub As String)
        DataPortal.Delete(New Criteria(ephCode, ephSub))
    End Sub

    ''' <summary>
    ''' The id is the key as "EphCode:EphSub".
    ''' </summary>
    Public Shared Function Exists(ByVal id As String) As Boolean
        Dim parts As String() = SplitId(id)
        Return KeyDuplicated(parts(0), parts(1))
    End Function

    Private Shared Function SplitId(ByVal id As String) As String()
        Dim parts As String() = If(id, String.Empty).Split(":"c)
        Return {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal ephCode As String, ByVal ephSub As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EPH WHERE DTB=@DTB AND EPH_CODE=@EPH_CODE AND EPH_SUB=@EPH_SUB"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EPH_CODE", If(ephCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@EPH_SUB", If(ephSub, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As EPH
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EPH")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EPHInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The new id is the copy's key as "EphCode:EphSub".
    ''' </summary>
    Public Function CloneEPH(ByVal newId As String) As EPH
        Dim parts As String() = SplitId(newId)
        If KeyDuplicated(parts(0), parts(1)) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPH"), newId)
        End If
        Dim copy As EPH = MyBase.Clone
        copy._ephId = 0
        copy._ephCode = parts(0)
        copy._ephSub = parts(1)
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _ephCode As String
        Public _ephSub As String
        Public Sub New(ByVal ephCode As String, ByVal ephSub As String)
            _ephCode = If(ephCode, String.Empty).Trim
            _ephSub = If(ephSub, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ephCode = criteria._ephCode
        _ephSub = criteria._ephSub
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EPH WHERE DTB=@DTB AND EPH_CODE=@EPH_CODE AND EPH_SUB=@EPH_SUB"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_CODE", criteria._ephCode)
                cm.Parameters.AddWithValue("@EPH_SUB", criteria._ephSub)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EPH"), criteria._ephCode & ":" & criteria._ephSub)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _ephCode = dr.GetString("EPH_CODE").Trim
        _ephSub = dr.GetString("EPH_SUB").Trim
        _ephId = dr.GetInt32("EPH_ID")
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _eventType = dr.GetString("EVENT_TYPE").Trim
        _targetObj = dr.GetString("TARGET_OBJ").Trim
        _autoKey = dr.GetString("AUTO_KEY").Trim
        _editMode = dr.GetString("EDIT_MODE").Trim
        _dag = dr.GetString("DAG").Trim
        _suspend = dr.GetString("SUSPEND").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EPH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_CODE", _ephCode.Trim)
                cm.Parameters.AddWithValue("@EPH_SUB", _ephSub.Trim)
                cm.Parameters.AddWithValue("@EPH_ID", _ephId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@EVENT_TYPE", _eventType.Trim)
                cm.Parameters.AddWithValue("@TARGET_OBJ", _targetObj.Trim)
                cm.Parameters.AddWithValue("@AUTO_KEY", _autoKey.Trim)
                cm.Parameters.AddWithValue("@EDIT_MODE", _editMode.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.ExecuteNonQuery()
                _ephId = CInt(cm.Parameters("@EPH_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ephCode, _ephSub))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            ' The processor's lines go with it.
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_EPD WHERE DTB=@DTB AND EPH_ID IN (SELECT EPH_ID FROM velvatix_EPH WHERE DTB=@DTB AND EPH_CODE=@EPH_CODE AND EPH_SUB=@EPH_SUB)"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_CODE", criteria._ephCode)
                cm.Parameters.AddWithValue("@EPH_SUB", criteria._ephSub)
                cm.ExecuteNonQuery()
            End Using
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EPH WHERE DTB=@DTB AND EPH_CODE=@EPH_CODE AND EPH_SUB=@EPH_SUB"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_CODE", criteria._ephCode)
                cm.Parameters.AddWithValue("@EPH_SUB", criteria._ephSub)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EPHInfoList.InvalidateCache()
        EPDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEPH(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = SplitId(id)
        Return GetEPH(parts(0), parts(1))
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EPH"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EPHInfoList.GetEPHInfoList
    End Function

#End Region

End Class
End Namespace
