Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's recruitment candidates. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class CDDInfoList
    Inherits HRInfoListBase(Of CDDInfoList, CDDInfo)

    Private Shared _list As CDDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(CDD)
        End Get
    End Property

    Public Shared Function GetCDDInfoList() As CDDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of CDDInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing CDD gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetCDDInfo(ByVal cddCode As String) As CDDInfo
        Dim item As CDDInfo = Nothing
        If ContainsCode(cddCode, item) Then Return item
        Return CDDInfo.EmptyCDDInfo(cddCode)
    End Function

    Public Shared Function ContainsCode(ByVal cddCode As String, Optional ByRef retInfo As CDDInfo = Nothing) As Boolean
        For Each info As CDDInfo In GetCDDInfoList()
            If info.CddCode.Equals(If(cddCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetCDDInfoList().GetDataset()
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
                cm.CommandText = "SELECT * FROM velvatix_CDD WHERE DTB=@DTB ORDER BY CDD_CODE"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(CDDInfo.GetCDDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
