Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The CNT rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class CNTInfoList
    Inherits ReadOnlyListBase(Of CNTInfoList, CNTInfo)

    Private Shared _list As CNTInfoList
    Private Shared _dic As Dictionary(Of String, CNTInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetCNTInfoList() As CNTInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of CNTInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal contactId As String, Optional ByRef RetInfo As CNTInfo = Nothing) As Boolean
        If GetDic().TryGetValue(contactId, RetInfo) Then Return True
        RetInfo = CNTInfo.EmptyCNTInfo()
        Return False
    End Function

    Public Shared Function GetCNTInfo(ByVal contactId As String) As CNTInfo
        Dim info As CNTInfo = Nothing
        ContainsCode(contactId, info)
        Return info
    End Function

    ''' <summary>
    ''' The display name of a contact, or the localized "No Description" when there is none.
    ''' </summary>
    Public Shared Function GetDescription(ByVal contactId As String) As String
        Dim info As CNTInfo = Nothing
        If ContainsCode(If(contactId, String.Empty).Trim, info) Then Return info.DisplayName
        Return SatResourceProxy.ResStr("No Description")
    End Function

    ''' <summary>
    ''' The contacts as one table, named CNT, for the screen's report.
    ''' </summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        Dim table As DataTable = New ObjectShredder(Of CNTInfo)().Shred(GetCNTInfoList(), Nothing, LoadOption.OverwriteChanges)
        table.TableName = "CNT"
        Return New List(Of DataTable) From {table}
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, CNTInfo)
        Dim list As CNTInfoList = GetCNTInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, CNTInfo)
            For Each info As CNTInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CNT WHERE DTB=@DTB ORDER BY CONTACT_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CNTInfo.GetCNTInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
