Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only list of the WOTP rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class WOTPInfoList
    Inherits ReadOnlyListBase(Of WOTPInfoList, WOTPInfo)

    Private Shared _list As WOTPInfoList
    Private Shared _dic As Dictionary(Of String, WOTPInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>The presets of the current entity, as cached.</summary>
    Public Shared Function GetWOTPInfoList() As WOTPInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As WOTPInfoList = DataPortal.Fetch(Of WOTPInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, WOTPInfo)
                For Each info As WOTPInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, WOTPInfo)
        GetWOTPInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the key is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal woType As String, Optional ByRef RetInfo As WOTPInfo = Nothing) As Boolean
        Dim found As WOTPInfo = Nothing
        If Not GetDic().TryGetValue(woType, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The rows as stored now (the cache is reloaded first), as one table.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WOTPInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWOTPInfoList(), Nothing, LoadOption.OverwriteChanges)}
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
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOTP WHERE DTB=@DTB ORDER BY WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(WOTPInfo.GetWOTPInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
