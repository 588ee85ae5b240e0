Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's recruitment requests. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class HRQInfoList
    Inherits HRInfoListBase(Of HRQInfoList, HRQInfo)

    Private Shared _list As HRQInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(HRQ)
        End Get
    End Property

    Public Shared Function GetHRQInfoList() As HRQInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of HRQInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing HRQ gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetHRQInfo(ByVal reqId As Integer) As HRQInfo
        Dim item As HRQInfo = Nothing
        If ContainsCode(reqId, item) Then Return item
        Return HRQInfo.EmptyHRQInfo(reqId)
    End Function

    Public Shared Function ContainsCode(ByVal reqId As Integer, Optional ByRef retInfo As HRQInfo = Nothing) As Boolean
        For Each info As HRQInfo In GetHRQInfoList()
            If info.ReqId = reqId Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetHRQInfoList().GetDataset()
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
                cm.CommandText = "SELECT * FROM velvatix_HRQ WHERE DTB=@DTB ORDER BY REQ_ID"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(HRQInfo.GetHRQInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
