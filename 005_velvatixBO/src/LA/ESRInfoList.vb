Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The ESR rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class ESRInfoList
    Inherits ReadOnlyListBase(Of ESRInfoList, ESRInfo)

    Private Shared _list As ESRInfoList
    Private Shared _dic As Dictionary(Of String, ESRInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetESRInfoList() As ESRInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of ESRInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, ByVal ledger As String, Optional ByRef RetInfo As ESRInfo = Nothing) As Boolean
        If GetDic().TryGetValue(String.Format("{0}:{1}:{2}:{3}:{4}", accntCode, treference, jrnalNo, jrnalLine, ledger), RetInfo) Then Return True
        RetInfo = ESRInfo.EmptyESRInfo()
        Return False
    End Function

    Public Shared Function GetESRInfo(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, ByVal ledger As String) As ESRInfo
        Dim info As ESRInfo = Nothing
        ContainsCode(accntCode, treference, jrnalNo, jrnalLine, ledger, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, ESRInfo)
        Dim list As ESRInfoList = GetESRInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, ESRInfo)
            For Each info As ESRInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_ESR WHERE DTB=@DTB ORDER BY ACCNT_CODE, TREFERENCE, JRNAL_NO, JRNAL_LINE, LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(ESRInfo.GetESRInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
