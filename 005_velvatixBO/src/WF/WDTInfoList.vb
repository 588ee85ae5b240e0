Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace WF

''' <summary>
''' The workflow steps of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class WDTInfoList
    Inherits ReadOnlyListBase(Of WDTInfoList, WDTInfo)

    Private Shared _list As WDTInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetWDTInfoList() As WDTInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of WDTInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of WDTInfo)) As WDTInfoList
        Dim result As New WDTInfoList
        result.IsReadOnly = False
        For Each item As WDTInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WDTInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWDTInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pWfCode As String, ByVal pWfStep As String, Optional ByRef RetInfo As WDTInfo = Nothing) As Boolean
        For Each info As WDTInfo In GetWDTInfoList()
            If String.Equals(info.WfCode, pWfCode, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(info.WfStep, pWfStep, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = WDTInfo.EmptyWDTInfo(pWfCode, pWfStep)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetWDTInfo(ByVal pWfCode As String, ByVal pWfStep As String) As WDTInfo
        Dim info As WDTInfo = Nothing
        ContainsCode(pWfCode, pWfStep, info)
        Return info
    End Function

    ''' <summary>The steps of one workflow in step order (case ignored).</summary>
    Public Shared Function GetWDTInfoListByWHD(ByVal pWfCode As String) As WDTInfoList
        Return ListOf(From info In GetWDTInfoList() Where String.Equals(info.WfCode, pWfCode, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The description of the step "workflow:step", empty when there is none.</summary>
    Public Shared Function GetDescription(ByVal pId As String) As String
        Dim keys As String() = (If(pId, String.Empty) & ":").Split(":"c)
        Return GetWDTInfo(keys(0), keys(1)).Descriptn
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_WDT WHERE DTB = @DTB ORDER BY WF_CODE, WF_STEP"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(WDTInfo.GetWDTInfo(dr))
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
