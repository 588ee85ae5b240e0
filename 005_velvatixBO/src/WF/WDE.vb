Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A named condition of a workflow (Whd): an expression over the variables of its documents, such as
''' "[DocValue1] > 1000", that a step tests to choose where a task goes or whether it may be released.
''' </summary>
<Serializable()> _
Public Class WDE
    Inherits BusinessBase(Of WDE)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _wdeCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _expression As String = String.Empty
    Private _whd As String = String.Empty

    Public ReadOnly Property WdeCode() As String
        Get
            Return _wdeCode
        End Get
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property Expression() As String
        Get
            Return _expression
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Expression", True)
            If value Is Nothing Then value = String.Empty
            If Not _expression.Equals(value) Then
                _expression = value
                PropertyHasChanged("Expression")
            End If
        End Set
    End Property

    Public Property Whd() As String
        Get
            Return _whd
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Whd", True)
            If value Is Nothing Then value = String.Empty
            If Not _whd.Equals(value) Then
                _whd = value
                PropertyHasChanged("Whd")
            End If
        End Set
    End Property

    ''' <summary>The workflow the condition belongs to, whose variables it may name.</summary>
    Public ReadOnly Property MyWHDInfo() As WHDInfo
        Get
            Return WHDInfoList.GetWHDInfo(_whd)
        End Get
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _wdeCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WdeCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WdeCode", 20))
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankWDE() As WDE
        Dim item As New WDE
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewWDE(ByVal pWdeCode As String) As WDE
        If KeyDuplicated(pWdeCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WDE"))
        End If
        Return DataPortal.Create(Of WDE)(New Criteria(pWdeCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetWDE(ByVal pWdeCode As String) As WDE
        Return DataPortal.Fetch(Of WDE)(New Criteria(pWdeCode))
    End Function

    Public Shared Sub DeleteWDE(ByVal pWdeCode As String)
        DataPortal.Delete(New Criteria(pWdeCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As WDE
        Return NewWDE(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As WDE
        Return GetWDE(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pWdeCode As String) As Boolean
        Return WDEInfoList.ContainsCode(pWdeCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pWdeCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_WDE WHERE DTB = @DTB AND WDE_CODE = @WDE_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pWdeCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As WDE
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WDE")))
        ApplyEdit()
        Save = MyBase.Save()
        WDEInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneWDE(ByVal pWdeCode As String) As WDE
        If KeyDuplicated(pWdeCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WDE"))
        End If
        Dim item As WDE = MyBase.Clone()
        item._wdeCode = pWdeCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Dictionary"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WDE"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WDEInfoList.GetWDEInfoList()
    End Function

    ''' <summary>The id is the expression code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWDE(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWDE(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pWdeCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@WDE_CODE", If(pWdeCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _wdeCode = criteria.WdeCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_WDE WHERE DTB = @DTB AND WDE_CODE = @WDE_CODE"
                AddKeyParameters(cm, _DTB, criteria.WdeCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _wdeCode = dr.GetString("WDE_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _expression = dr.GetString("EXPRESSION").TrimEnd()
                        _whd = dr.GetString("WHD").TrimEnd()
                        MarkOld()
                    Else
                        _wdeCode = criteria.WdeCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WDE_InsertUpdate"
                AddKeyParameters(cm, _DTB, _wdeCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@EXPRESSION", _expression.Trim())
                cm.Parameters.AddWithValue("@WHD", _whd.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_wdeCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_WDE WHERE DTB = @DTB AND WDE_CODE = @WDE_CODE"
                AddKeyParameters(cm, _DTB, criteria.WdeCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WDEInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public WdeCode As String
        Public Sub New(ByVal pWdeCode As String)
            WdeCode = pWdeCode
        End Sub
    End Class

#End Region

End Class

End Namespace
