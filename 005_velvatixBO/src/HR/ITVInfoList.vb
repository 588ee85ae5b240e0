Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's candidate interviews. One full list is cached
''' for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ITVInfoList
    Inherits HRInfoListBase(Of ITVInfoList, ITVInfo)

    Private Shared _list As ITVInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(ITV)
        End Get
    End Property

    Public Shared Function GetITVInfoList() As ITVInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of ITVInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing ITV gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetITVInfo(ByVal lineNo As Integer) As ITVInfo
        Dim item As ITVInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return ITVInfo.EmptyITVInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As ITVInfo = Nothing) As Boolean
        For Each info As ITVInfo In GetITVInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetITVInfoList().GetDataset()
    End Function

    ''' <summary>The interviews the interview screen lists when no candidate is chosen: all of them.</summary>
    Public Shared Function GetMyITVInfoList() As ITVInfoList
        Return GetITVInfoList()
    End Function

    ''' <summary>The interviews of one candidate.</summary>
    Public Shared Function GetMyITVInfoListByCandidate(ByVal cddCode As String) As ITVInfoList
        Return Build(From info In GetITVInfoList() Where info.CddCode.Equals(If(cddCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_ITV WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(ITVInfo.GetITVInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
