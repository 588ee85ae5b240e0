Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only list of the WOL rows of the current business entity, ordered by line number. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class WOLInfoList
    Inherits ReadOnlyListBase(Of WOLInfoList, WOLInfo)

    Private Shared _list As WOLInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Shared Function GetWOLInfoList() As WOLInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of WOLInfoList)(New FilterCriteria(_DTB))
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
        End SyncLock
    End Sub

    ''' <summary>The lines of one work order, in line order.</summary>
    Public Shared Function GetWOLInfoListByWO(ByVal woId As Integer) As WOLInfoList
        Dim result As New WOLInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As WOLInfo In GetWOLInfoList()
            If info.WoId = woId Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    ''' <summary>The rows as stored now (the cache is reloaded first), as one table.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WOLInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWOLInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOL WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(WOLInfo.GetWOLInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
