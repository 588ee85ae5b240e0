Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' A user (operator) definition. FieldAuthorizator names the user screen's settings after this
''' type; the user screen adds the members it edits.
''' </summary>
<Serializable()> _
Public Class OD
    Inherits BusinessBase(Of OD)

    Private _userId As String = String.Empty

    Protected Overrides Function GetIdValue() As Object
        Return _userId
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class

''' <summary>
''' Read-only copy of one user: a velvatix_RFMSC row of the server (empty VELVATIX_DB) with table
''' code OD, whose KEY_FIELDS is the user id, LOOKUP the role and PSM_DATA the name.
''' </summary>
<Serializable()> _
Public Class ODInfo
    Inherits ReadOnlyBase(Of ODInfo)

    Private _userId As String = String.Empty
    Private _roleId As String = String.Empty
    Private _name As String = String.Empty

    Public ReadOnly Property UserId() As String
        Get
            Return _userId
        End Get
    End Property

    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _userId
    End Function

    Friend Shared Function GetODInfo(ByVal dr As SafeDataReader) As ODInfo
        Return New ODInfo() With {._userId = dr.GetString("KEY_FIELDS").Trim, ._roleId = dr.GetString("LOOKUP").Trim, ._name = dr.GetString("PSM_DATA").Trim}
    End Function

    ''' <summary>
    ''' A user with no definition: only the id, no role and no name.
    ''' </summary>
    Friend Shared Function EmptyODInfo(ByVal pUserId As String) As ODInfo
        Return New ODInfo() With {._userId = If(pUserId, String.Empty)}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class

''' <summary>
''' The users, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class ODInfoList
    Inherits ReadOnlyListBase(Of ODInfoList, ODInfo)

    Friend Const VELVATIX_TB As String = "OD"
    Private Shared _list As ODInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetODInfoList() As ODInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of ODInfoList)(New FilterCriteria())
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' Never Nothing: an unknown user gets an empty info, whose role is empty.
    ''' </summary>
    Public Shared Function GetODInfo(ByVal pUserId As String) As ODInfo
        For Each info As ODInfo In GetODInfoList()
            If info.UserId.Equals(If(pUserId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then Return info
        Next
        Return ODInfo.EmptyODInfo(pUserId)
    End Function

    Public Shared Function GetName(ByVal pUserId As String) As String
        Return GetODInfo(pUserId).Name
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", String.Empty)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(ODInfo.GetODInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
