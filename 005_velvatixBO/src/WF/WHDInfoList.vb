Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace WF

''' <summary>
''' The workflow definitions of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class WHDInfoList
    Inherits ReadOnlyListBase(Of WHDInfoList, WHDInfo)

    Private Shared _list As WHDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetWHDInfoList() As WHDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of WHDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of WHDInfo)) As WHDInfoList
        Dim result As New WHDInfoList
        result.IsReadOnly = False
        For Each item As WHDInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WHDInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWHDInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pCode As String, Optional ByRef RetInfo As WHDInfo = Nothing) As Boolean
        For Each info As WHDInfo In GetWHDInfoList()
            If String.Equals(info.Code, pCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = WHDInfo.EmptyWHDInfo(pCode)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetWHDInfo(ByVal pCode As String) As WHDInfo
        Dim info As WHDInfo = Nothing
        ContainsCode(pCode, info)
        Return info
    End Function

    ''' <summary>
    ''' Whether a workflow that is not suspended carries the documents of the business form; RetInfo
    ''' gets the first such definition.
    ''' </summary>
    Public Shared Function ContainsLiveWF(ByVal pPbfCode As String, Optional ByRef RetInfo As WHDInfo = Nothing) As Boolean
        RetInfo = (From info In GetWHDInfoList() Where Not info.IsSuspended AndAlso
                   String.Equals(info.PbfCode, pPbfCode, StringComparison.OrdinalIgnoreCase)).FirstOrDefault
        Return RetInfo IsNot Nothing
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
                    cm.CommandText = "SELECT * FROM velvatix_WHD WHERE DTB = @DTB ORDER BY CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(WHDInfo.GetWHDInfo(dr))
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
