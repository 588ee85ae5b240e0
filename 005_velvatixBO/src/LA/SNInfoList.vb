Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The SN rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class SNInfoList
    Inherits ReadOnlyListBase(Of SNInfoList, SNInfo)

    Private Shared _list As SNInfoList
    Private Shared _dic As Dictionary(Of String, SNInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetSNInfoList() As SNInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of SNInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal code As String, ByVal ledger As String, Optional ByRef RetInfo As SNInfo = Nothing) As Boolean
        If GetDic().TryGetValue(String.Format("{0}:{1}", code, ledger), RetInfo) Then Return True
        RetInfo = SNInfo.EmptySNInfo()
        Return False
    End Function

    Public Shared Function GetSNInfo(ByVal code As String, ByVal ledger As String) As SNInfo
        Dim info As SNInfo = Nothing
        ContainsCode(code, ledger, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, SNInfo)
        Dim list As SNInfoList = GetSNInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, SNInfo)
            For Each info As SNInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_SN WHERE DTB=@DTB ORDER BY CODE, LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(SNInfo.GetSNInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
