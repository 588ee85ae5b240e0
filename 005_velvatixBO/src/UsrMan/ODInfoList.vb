Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO

Namespace Global.velvatix.UsrMan
''' <summary>
''' The users, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class ODInfoList
    Inherits ReadOnlyListBase(Of ODInfoList, ODInfo)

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

    Public Shared Function ContainsCode(ByVal pUserId As String, Optional ByRef RetInfo As ODInfo = Nothing) As Boolean
        For Each info As ODInfo In GetODInfoList()
            If info.UserId.Equals(If(pUserId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = ODInfo.EmptyODInfo(pUserId)
        Return False
    End Function

    ''' <summary>
    ''' Never Nothing: an unknown user gets an empty info, whose role is empty.
    ''' </summary>
    Public Shared Function GetODInfo(ByVal pUserId As String) As ODInfo
        Dim info As ODInfo = Nothing
        ContainsCode(pUserId, info)
        Return info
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
                    cm.CommandText = "SELECT * FROM velvatix_OD ORDER BY USER_ID"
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
