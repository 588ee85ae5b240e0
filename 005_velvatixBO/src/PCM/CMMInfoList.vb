Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace PCM

''' <summary>
''' The commitments of the current entity (the current version of each line), cached until one is
''' saved or deleted.
''' </summary>
<Serializable()> _
Public Class CMMInfoList
    Inherits ReadOnlyListBase(Of CMMInfoList, CMMInfo)

    Private Shared _list As CMMInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetCMMInfoList() As CMMInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of CMMInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of CMMInfo)) As CMMInfoList
        Dim result As New CMMInfoList
        result.IsReadOnly = False
        For Each item As CMMInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of CMMInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetCMMInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pPoNo As String, ByVal pPoLine As Integer, Optional ByRef RetInfo As CMMInfo = Nothing) As Boolean
        For Each info As CMMInfo In GetCMMInfoList()
            If String.Equals(info.PoNo, pPoNo, StringComparison.OrdinalIgnoreCase) AndAlso info.PoLine = pPoLine Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = CMMInfo.EmptyCMMInfo(pPoNo, pPoLine)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetCMMInfo(ByVal pPoNo As String, ByVal pPoLine As Integer) As CMMInfo
        Dim info As CMMInfo = Nothing
        ContainsCode(pPoNo, pPoLine, info)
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
                    cm.CommandText = "SELECT * FROM velvatix_CMM c WHERE DTB = @DTB AND VERSION = (SELECT MAX(VERSION) FROM velvatix_CMM v WHERE v.DTB = c.DTB AND v.PO_NO = c.PO_NO AND v.PO_LINE = c.PO_LINE) ORDER BY PO_NO, PO_LINE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(CMMInfo.GetCMMInfo(dr))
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
