Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's employee advances. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class ADHInfoList
    Inherits HRInfoListBase(Of ADHInfoList, ADHInfo)

    Private Shared _list As ADHInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(ADH)
        End Get
    End Property

    Public Shared Function GetADHInfoList() As ADHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of ADHInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing ADH gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetADHInfo(ByVal advNo As String) As ADHInfo
        Dim item As ADHInfo = Nothing
        If ContainsCode(advNo, item) Then Return item
        Return ADHInfo.EmptyADHInfo(advNo)
    End Function

    Public Shared Function ContainsCode(ByVal advNo As String, Optional ByRef retInfo As ADHInfo = Nothing) As Boolean
        For Each info As ADHInfo In GetADHInfoList()
            If info.AdvNo.Equals(If(advNo, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The report data of some advances: the advances, then all their expense lines.</summary>
    Public Shared Function GetMyReportDataset(ByVal advances As List(Of ADHInfo)) As List(Of DataTable)
        Dim headers As New ObjectShredder(Of ADHInfo)
        Dim lines As New ObjectShredder(Of ADEInfo)
        Dim numbers As List(Of String) = advances.Select(Function(a) a.AdvNo).ToList
        Return New List(Of DataTable) From {headers.Shred(advances, Nothing, LoadOption.OverwriteChanges), _
                                            lines.Shred(ADEInfoList.GetADEInfoList.Where(Function(l) numbers.Contains(l.AdvNo)), Nothing, LoadOption.OverwriteChanges)}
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
                cm.CommandText = "SELECT * FROM velvatix_ADH WHERE DTB=@DTB ORDER BY ADV_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(ADHInfo.GetADHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
