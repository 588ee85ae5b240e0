Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace WF

''' <summary>
''' The workflow tasks of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class WFTInfoList
    Inherits ReadOnlyListBase(Of WFTInfoList, WFTInfo)
    Implements IQueryWorkSheet

    Private Shared _list As WFTInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetWFTInfoList() As WFTInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of WFTInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of WFTInfo)) As WFTInfoList
        Dim result As New WFTInfoList
        result.IsReadOnly = False
        For Each item As WFTInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WFTInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWFTInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pTaskId As Integer, Optional ByRef RetInfo As WFTInfo = Nothing) As Boolean
        For Each info As WFTInfo In GetWFTInfoList()
            If info.TaskId = pTaskId Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = WFTInfo.EmptyWFTInfo(pTaskId)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetWFTInfo(ByVal pTaskId As Integer) As WFTInfo
        Dim info As WFTInfo = Nothing
        ContainsCode(pTaskId, info)
        Return info
    End Function

    ''' <summary>Whether a document has been submitted to a workflow (has a task).</summary>
    Public Shared Function ContainsDocument(ByVal pFormDataId As Integer) As Boolean
        Return GetWFTInfoList().Any(Function(t) t.WorkflowItem = pFormDataId)
    End Function

    ''' <summary>The tasks of a document in the order they were opened.</summary>
    Friend Shared Function GetTasksOfDocument(ByVal pFormDataId As Integer) As List(Of WFTInfo)
        Return GetWFTInfoList().Where(Function(t) t.WorkflowItem = pFormDataId).ToList
    End Function

    ''' <summary>A list of no task, for a task screen before its query has run.</summary>
    Public Shared Function EmptyWFTInfoList() As WFTInfoList
        Return ListOf(New List(Of WFTInfo))
    End Function

    ''' <summary>The tasks whose TASK_ID the query's rows give, in the query's order.</summary>
    Public Shared Function GetWFTInfoListByQD(ByVal pQD As SQLBuilder.QD) As WFTInfoList
        Dim ids As List(Of Integer) = (From row As DataRow In pQD.Extract(String.Empty, "WFT").Rows Select CInt(row("TASK_ID"))).ToList
        Return ListOf(From id In ids Join info In GetWFTInfoList() On id Equals info.TaskId Select info)
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Task"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "WFT"
    End Function

    ''' <summary>The task list opens a task's document and releases or rejects its tasks.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Examine", "|", "Release", "Reject"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(WFT).ToString
    End Function

    ''' <summary>The list is read-only: nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>The list locks nothing.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_WFT WHERE DTB = @DTB ORDER BY TASK_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(WFTInfo.GetWFTInfo(dr))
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
