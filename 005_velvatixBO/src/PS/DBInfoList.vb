Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace PS
''' <summary>
''' The business entities the current user may see (DAG.CanAccess of each one's data access
''' group). All entities are read once and cached in a shared field until InvalidateCache; each
''' call filters them again.
''' </summary>
<Serializable()> _
Public Class DBInfoList
    Inherits ReadOnlyListBase(Of DBInfoList, DBInfo)

    Private Shared _list As DBInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetDBInfoList() As DBInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of DBInfoList)(New FilterCriteria())
        Dim visible As New DBInfoList
        visible.RaiseListChangedEvents = False
        visible.IsReadOnly = False
        For Each info As DBInfo In _list
            If DAG.CanAccess(info.DataAccessGroup) Then visible.Add(info)
        Next
        visible.IsReadOnly = True
        visible.RaiseListChangedEvents = True
        Return visible
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pDbId As String, Optional ByRef RetInfo As DBInfo = Nothing) As Boolean
        For Each info As DBInfo In GetDBInfoList()
            If info.DbId.Equals(If(pDbId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = DBInfo.EmptyDBInfo(pDbId)
        Return False
    End Function

    ''' <summary>
    ''' Never Nothing: an entity the user may not see, or that is not defined, gets an empty info.
    ''' </summary>
    Public Shared Function GetDBInfo(ByVal pDbId As String) As DBInfo
        Dim info As DBInfo = Nothing
        ContainsCode(pDbId, info)
        Return info
    End Function

    ''' <summary>
    ''' Validation rule: an empty code passes; any other must be an entity the user may see.
    ''' </summary>
    Public Shared Function ContainsDB(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("DB"), value)
        Return False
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
                    cm.CommandText = "SELECT * FROM velvatix_DB ORDER BY DB_ID"
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(DBInfo.GetDBInfo(dr))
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
