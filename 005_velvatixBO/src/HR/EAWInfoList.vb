Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's assignments to working locations. One full list
''' is cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class EAWInfoList
    Inherits HRInfoListBase(Of EAWInfoList, EAWInfo)

    Private Shared _list As EAWInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(EAW)
        End Get
    End Property

    Public Shared Function GetEAWInfoList() As EAWInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of EAWInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing EAW gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetEAWInfo(ByVal lineId As Integer) As EAWInfo
        Dim item As EAWInfo = Nothing
        If ContainsCode(lineId, item) Then Return item
        Return EAWInfo.EmptyEAWInfo(lineId)
    End Function

    Public Shared Function ContainsCode(ByVal lineId As Integer, Optional ByRef retInfo As EAWInfo = Nothing) As Boolean
        For Each info As EAWInfo In GetEAWInfoList()
            If info.LineId = lineId Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetEAWInfoList().GetDataset()
    End Function

    ''' <summary>The assignments to one working location.</summary>
    Public Shared Function GetEAWInfoListByWLO(ByVal wloId As String) As EAWInfoList
        Return Build(From info In GetEAWInfoList() Where info.WloId.Equals(If(wloId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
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
                cm.CommandText = "SELECT * FROM velvatix_EAW WHERE DTB=@DTB ORDER BY LINE_ID"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(EAWInfo.GetEAWInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
