Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The CL rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class CLInfoList
    Inherits ReadOnlyListBase(Of CLInfoList, CLInfo)

    Private Shared _list As CLInfoList
    Private Shared _dic As Dictionary(Of String, CLInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetCLInfoList() As CLInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of CLInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal adbCode As String, Optional ByRef RetInfo As CLInfo = Nothing) As Boolean
        If GetDic().TryGetValue(adbCode, RetInfo) Then Return True
        RetInfo = CLInfo.EmptyCLInfo()
        Return False
    End Function

    Public Shared Function GetCLInfo(ByVal adbCode As String) As CLInfo
        Dim info As CLInfo = Nothing
        ContainsCode(adbCode, info)
        Return info
    End Function

    ''' <summary>
    ''' The names and addresses that have no client set-up yet, the choices of a new client.
    ''' </summary>
    Public Shared Function GetCLInfoList_NotCreatedYet() As List(Of NAInfo)
        Return (From address As NAInfo In NAInfoList.GetNAInfoList
                Where Not ContainsCode(address.Code)).ToList
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, CLInfo)
        Dim list As CLInfoList = GetCLInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, CLInfo)
            For Each info As CLInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CL WHERE DTB=@DTB ORDER BY ADB_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CLInfo.GetCLInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
