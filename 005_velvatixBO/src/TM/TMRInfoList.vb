Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace TM

''' <summary>
''' The transfer ratios of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class TMRInfoList
    Inherits ReadOnlyListBase(Of TMRInfoList, TMRInfo)

    Private Shared _list As TMRInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetTMRInfoList() As TMRInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of TMRInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of TMRInfo)) As TMRInfoList
        Dim result As New TMRInfoList
        result.IsReadOnly = False
        For Each item As TMRInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of TMRInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetTMRInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pTmrCode As String, Optional ByRef RetInfo As TMRInfo = Nothing) As Boolean
        For Each info As TMRInfo In GetTMRInfoList()
            If String.Equals(info.TmrCode, pTmrCode, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = TMRInfo.EmptyTMRInfo(pTmrCode)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetTMRInfo(ByVal pTmrCode As String) As TMRInfo
        Dim info As TMRInfo = Nothing
        ContainsCode(pTmrCode, info)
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
                    cm.CommandText = "SELECT * FROM velvatix_TMR WHERE DTB = @DTB ORDER BY TMR_CODE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(TMRInfo.GetTMRInfo(dr))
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
