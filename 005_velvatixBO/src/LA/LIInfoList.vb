Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The LI rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class LIInfoList
    Inherits ReadOnlyListBase(Of LIInfoList, LIInfo)

    Private Shared _list As LIInfoList
    Private Shared _dic As Dictionary(Of String, LIInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetLIInfoList() As LIInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of LIInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal liCode As String, Optional ByRef RetInfo As LIInfo = Nothing) As Boolean
        If GetDic().TryGetValue(liCode, RetInfo) Then Return True
        RetInfo = LIInfo.EmptyLIInfo()
        Return False
    End Function

    Public Shared Function GetLIInfo(ByVal liCode As String) As LIInfo
        Dim info As LIInfo = Nothing
        ContainsCode(liCode, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, LIInfo)
        Dim list As LIInfoList = GetLIInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, LIInfo)
            For Each info As LIInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LI WHERE DTB=@DTB ORDER BY LI_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(LIInfo.GetLIInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
