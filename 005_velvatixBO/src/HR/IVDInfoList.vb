Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's interview rounds. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class IVDInfoList
    Inherits HRInfoListBase(Of IVDInfoList, IVDInfo)

    Private Shared _list As IVDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(IVD)
        End Get
    End Property

    Public Shared Function GetIVDInfoList() As IVDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of IVDInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing IVD gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetIVDInfo(ByVal lineNo As Integer) As IVDInfo
        Dim item As IVDInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return IVDInfo.EmptyIVDInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As IVDInfo = Nothing) As Boolean
        For Each info As IVDInfo In GetIVDInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetIVDInfoList().GetDataset()
    End Function

    ''' <summary>The rounds of one interview, in round order.</summary>
    Public Shared Function GetIVDInfoListByItvNo(ByVal itvNo As Integer) As IVDInfoList
        Return Build(From info In GetIVDInfoList() Where info.ItvNo = itvNo Order By info.RoundNo, info.LineNo)
    End Function

    ''' <summary>A list with no round, whose entries' properties the reports can still read.</summary>
    Public Shared Function EmptyIVDInfoList() As IVDInfoList
        Return Build(New IVDInfo() {})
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
                cm.CommandText = "SELECT * FROM velvatix_IVD WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(IVDInfo.GetIVDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
