Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace PCM

''' <summary>
''' The forecast values of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class FCVInfoList
    Inherits ReadOnlyListBase(Of FCVInfoList, FCVInfo)

    Private Shared _list As FCVInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetFCVInfoList() As FCVInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of FCVInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of FCVInfo)) As FCVInfoList
        Dim result As New FCVInfoList
        result.IsReadOnly = False
        For Each item As FCVInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of FCVInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetFCVInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pId As Integer, Optional ByRef RetInfo As FCVInfo = Nothing) As Boolean
        For Each info As FCVInfo In GetFCVInfoList()
            If info.Id = pId Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = FCVInfo.EmptyFCVInfo(pId)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetFCVInfo(ByVal pId As Integer) As FCVInfo
        Dim info As FCVInfo = Nothing
        ContainsCode(pId, info)
        Return info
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
                    cm.CommandText = "SELECT * FROM velvatix_FCV WHERE DTB = @DTB ORDER BY ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(FCVInfo.GetFCVInfo(dr))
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
