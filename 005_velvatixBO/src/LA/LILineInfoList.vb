Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The LILine rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class LILineInfoList
    Inherits ReadOnlyListBase(Of LILineInfoList, LILineInfo)

    Private Shared _list As LILineInfoList
    Private Shared _dic As Dictionary(Of String, LILineInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetLILineInfoList() As LILineInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of LILineInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
        _dic = Nothing
    End Sub

    ''' <summary>
    ''' A missing key gives False and an empty info in RetInfo, never Nothing.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal liCode As String, ByVal lineNo As Integer, Optional ByRef RetInfo As LILineInfo = Nothing) As Boolean
        If GetDic().TryGetValue(String.Format("{0} {1}", liCode, lineNo), RetInfo) Then Return True
        RetInfo = LILineInfo.EmptyLILineInfo()
        Return False
    End Function

    Public Shared Function GetLILineInfo(ByVal liCode As String, ByVal lineNo As Integer) As LILineInfo
        Dim info As LILineInfo = Nothing
        ContainsCode(liCode, lineNo, info)
        Return info
    End Function

    ''' <summary>The lines of one interface, in line order.</summary>
    Public Shared Function GetLILineInfoList(ByVal liCode As String) As LILineInfoList
        Dim lines As New LILineInfoList
        lines.RaiseListChangedEvents = False
        lines.IsReadOnly = False
        For Each info As LILineInfo In GetLILineInfoList()
            If info.LiCode = liCode Then lines.Add(info)
        Next
        lines.IsReadOnly = True
        lines.RaiseListChangedEvents = True
        Return lines
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, LILineInfo)
        Dim list As LILineInfoList = GetLILineInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, LILineInfo)
            For Each info As LILineInfo In list
                dic(info.ToString) = info
            Next
            _dic = dic
        End If
        Return _dic
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal dtb As String)
            Me.DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LILINE WHERE DTB=@DTB ORDER BY LI_CODE, LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(LILineInfo.GetLILineInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
