Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' The data access groups, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class DAInfoList
    Inherits ReadOnlyListBase(Of DAInfoList, DAInfo)

    Private Shared _list As DAInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetDAInfoList() As DAInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of DAInfoList)(New FilterCriteria())
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pDagId As String, Optional ByRef RetInfo As DAInfo = Nothing) As Boolean
        For Each info As DAInfo In GetDAInfoList()
            If info.DagId.Equals(If(pDagId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty group passes; any other must be a defined group.
    ''' </summary>
    Public Shared Function ContainsDAG(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("DAG"), value)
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
                    cm.CommandText = "SELECT * FROM velvatix_DA ORDER BY DAG_ID"
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(DAInfo.GetDAInfo(dr))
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
