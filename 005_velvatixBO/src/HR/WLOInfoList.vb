Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's working locations. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class WLOInfoList
    Inherits HRInfoListBase(Of WLOInfoList, WLOInfo)

    Private Shared _list As WLOInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(WLO)
        End Get
    End Property

    Public Shared Function GetWLOInfoList() As WLOInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of WLOInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing WLO gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetWLOInfo(ByVal wloId As String) As WLOInfo
        Dim item As WLOInfo = Nothing
        If ContainsCode(wloId, item) Then Return item
        Return WLOInfo.EmptyWLOInfo(wloId)
    End Function

    Public Shared Function ContainsCode(ByVal wloId As String, Optional ByRef retInfo As WLOInfo = Nothing) As Boolean
        For Each info As WLOInfo In GetWLOInfoList()
            If info.WloId.Equals(If(wloId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetWLOInfoList().GetDataset()
    End Function

    ''' <summary>The working locations a workflow step may be assigned to: those not closed.</summary>
    Public Shared Function GetWLOInfoList_ForWorkFlow() As List(Of WLOInfo)
        Return (From info In GetWLOInfoList() Where info.Closed <> "Y").ToList
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public _DTB As String
        Public Sub New(ByVal dtb As String)
            _DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_WLO WHERE DTB=@DTB ORDER BY WLO_ID"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(WLOInfo.GetWLOInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
