Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace WF

''' <summary>
''' The workflow conditions of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class WDEInfoList
    Inherits ReadOnlyListBase(Of WDEInfoList, WDEInfo)

    Private Shared _list As WDEInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetWDEInfoList() As WDEInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of WDEInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of WDEInfo)) As WDEInfoList
        Dim result As New WDEInfoList
        result.IsReadOnly = False
        For Each item As WDEInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WDEInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWDEInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pWdeCode As String, Optional ByRef RetInfo As WDEInfo = Nothing) As Boolean
        For Each info As WDEInfo In GetWDEInfoList()
            If String.Equals(info.WdeCode, pWdeCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = WDEInfo.EmptyWDEInfo(pWdeCode)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetWDEInfo(ByVal pWdeCode As String) As WDEInfo
        Dim info As WDEInfo = Nothing
        ContainsCode(pWdeCode, info)
        Return info
    End Function

    ''' <summary>The conditions of one workflow (case ignored).</summary>
    Public Shared Function GetWDEInfoListByWHDCode(ByVal pWhd As String) As WDEInfoList
        Return ListOf(From info In GetWDEInfoList() Where String.Equals(info.Whd, pWhd, StringComparison.OrdinalIgnoreCase))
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
                    cm.CommandText = "SELECT * FROM velvatix_WDE WHERE DTB = @DTB ORDER BY WDE_CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(WDEInfo.GetWDEInfo(dr))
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
