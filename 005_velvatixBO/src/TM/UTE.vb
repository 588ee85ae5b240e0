Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' An entry of a user table (UtdCode): its key fields in Keys and its other fields in Data, each at
''' the place its definition gives it (see UTDInfo).
''' </summary>
<Serializable()> _
Public Class UTE
    Inherits BusinessBase(Of UTE)

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _utdCode As String = String.Empty
    Private _keys As String = String.Empty
    Private _data As String = String.Empty

    Public ReadOnly Property UtdCode() As String
        Get
            Return _utdCode
        End Get
    End Property

    Public ReadOnly Property Keys() As String
        Get
            Return _keys
        End Get
    End Property

    Public Property Data() As String
        Get
            Return _data
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Data", True)
            If value Is Nothing Then value = String.Empty
            If Not _data.Equals(value) Then
                _data = value
                PropertyHasChanged("Data")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _utdCode, _keys)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "UtdCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("UtdCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Keys")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Keys", 250))
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewUTE(ByVal pUtdCode As String, ByVal pKeys As String) As UTE
        If KeyDuplicated(pUtdCode, pKeys) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("UTE"))
        End If
        Return DataPortal.Create(Of UTE)(New Criteria(pUtdCode, pKeys))
    End Function

    ''' <summary>A new entry made from a row of the table's grid or import.</summary>
    Public Shared Function NewUTE(ByVal pInfo As UTDInfo, ByVal pRow As DataRow) As UTE
        Dim item As UTE = NewUTE(pInfo.UtdCode, pInfo.GetKeys(pRow))
        item.Data = pInfo.DataText(pRow)
        Return item
    End Function

    ''' <summary>The stored entry of a row, its Data taken from the row.</summary>
    Public Shared Function GetUTE(ByVal pInfo As UTDInfo, ByVal pRow As DataRow) As UTE
        Dim item As UTE = GetUTE(pInfo.UtdCode, pInfo.GetKeys(pRow))
        item.Data = pInfo.DataText(pRow)
        Return item
    End Function

    ''' <summary>Deletes every entry of the table.</summary>
    Public Shared Sub DropUTE(ByVal pUtdCode As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_UTE WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@UTD_CODE", pUtdCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        UTEInfoList.InvalidateCache()
    End Sub

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetUTE(ByVal pUtdCode As String, ByVal pKeys As String) As UTE
        Return DataPortal.Fetch(Of UTE)(New Criteria(pUtdCode, pKeys))
    End Function

    Public Shared Sub DeleteUTE(ByVal pUtdCode As String, ByVal pKeys As String)
        DataPortal.Delete(New Criteria(pUtdCode, pKeys))
    End Sub

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pUtdCode As String, ByVal pKeys As String) As Boolean
        Return UTEInfoList.ContainsCode(pUtdCode, pKeys)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pUtdCode As String, ByVal pKeys As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_UTE WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE AND ENTRY_KEYS = @ENTRY_KEYS"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pUtdCode, pKeys)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As UTE
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("UTE")))
        ApplyEdit()
        Save = MyBase.Save()
        UTEInfoList.InvalidateCache()
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pUtdCode As String, ByVal pKeys As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@UTD_CODE", If(pUtdCode, String.Empty).Trim())
        cm.Parameters.AddWithValue("@ENTRY_KEYS", If(pKeys, String.Empty).TrimEnd())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _utdCode = criteria.UtdCode
        _keys = criteria.Keys
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_UTE WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE AND ENTRY_KEYS = @ENTRY_KEYS"
                AddKeyParameters(cm, _DTB, criteria.UtdCode, criteria.Keys)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _utdCode = dr.GetString("UTD_CODE").TrimEnd()
                        _keys = dr.GetString("ENTRY_KEYS").TrimEnd()
                        _data = dr.GetString("DATA").TrimEnd()
                        MarkOld()
                    Else
                        _utdCode = criteria.UtdCode
                        _keys = criteria.Keys
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_UTE_InsertUpdate"
                AddKeyParameters(cm, _DTB, _utdCode, _keys)
                cm.Parameters.AddWithValue("@DATA", _data.TrimEnd())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_utdCode, _keys))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_UTE WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE AND ENTRY_KEYS = @ENTRY_KEYS"
                AddKeyParameters(cm, _DTB, criteria.UtdCode, criteria.Keys)
                cm.ExecuteNonQuery()
            End Using
        End Using
        UTEInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public UtdCode As String
        Public Keys As String
        Public Sub New(ByVal pUtdCode As String, ByVal pKeys As String)
            UtdCode = pUtdCode
            Keys = pKeys
        End Sub
    End Class

#End Region

End Class

End Namespace
