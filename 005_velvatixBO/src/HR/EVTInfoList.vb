Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee event types. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EVTInfoList
    Inherits HRInfoListBase(Of EVTInfoList, EVTInfo)

    Private Shared _list As EVTInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EVT)
        End Get
    End Property

    Public Shared Function GetEVTInfoList() As EVTInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EVTInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EVT gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEVTInfo(ByVal eventType As String) As EVTInfo
        Dim item As EVTInfo = Nothing
        If ContainsCode(eventType, item) Then Return item
        Return EVTInfo.EmptyEVTInfo(eventType)
    End Function

    Public Shared Function ContainsCode(ByVal eventType As String, Optional ByRef retInfo As EVTInfo = Nothing) As Boolean
        For Each info As EVTInfo In GetEVTInfoList()
            If info.EventType.Equals(If(eventType, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEVTInfoList().GetDataset()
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
                cm.CommandText = "SELECT * FROM velvatix_EVT WHERE DTB=@DTB ORDER BY EVENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EVTInfo.GetEVTInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
