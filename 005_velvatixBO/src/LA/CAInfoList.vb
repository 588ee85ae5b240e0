Imports Csla
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace LA
''' <summary>
''' The chart of accounts of the current business entity, read once and kept for the whole process;
''' the list is read again when the entity changes or InvalidateCache dropped it. Callers see only
''' the accounts whose data access group the user may access.
''' </summary>
<Serializable()> _
Public Class CAInfoList
    Inherits ReadOnlyListBase(Of CAInfoList, CAInfo)

    Private Shared _list As CAInfoList
    Private Shared _dic As Dictionary(Of String, CAInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>
    ''' A new list of the accounts the user may access; the cached list itself is never handed out.
    ''' </summary>
    Public Shared Function GetCAInfoList() As CAInfoList
        Dim accessible As New CAInfoList
        accessible.RaiseListChangedEvents = False
        accessible.IsReadOnly = False
        For Each info As CAInfo In GetCAInfoList_Full()
            If DAG.CanAccess(info.DataAccessGroup) Then accessible.Add(info)
        Next
        accessible.IsReadOnly = True
        accessible.RaiseListChangedEvents = True
        Return accessible
    End Function

    Private Shared Function GetCAInfoList_Full() As CAInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of CAInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
        _dic = Nothing
    End Sub

    ''' <summary>
    ''' A missing key gives False and an empty info in RetInfo, never Nothing. An account the user
    ''' may not access still fills RetInfo, yet gives False.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal accntCode As String, Optional ByRef RetInfo As CAInfo = Nothing) As Boolean
        If GetDic().TryGetValue(If(accntCode, String.Empty).Trim, RetInfo) Then Return DAG.CanAccess(RetInfo.DataAccessGroup)
        RetInfo = CAInfo.EmptyCAInfo()
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes (StringRequired says whether one is needed);
    ''' otherwise the account must exist, be accessible and be neither closed nor suspended.
    ''' </summary>
    Public Shared Function ContainsLiveCode(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If String.IsNullOrEmpty(code) Then Return True
        Dim info As CAInfo = Nothing
        If Not ContainsCode(code, info) Then
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("CA"), code)
            Return False
        End If
        Select Case info.Status
            Case InfoStatus.Close
                e.Description = String.Format(SatResourceProxy.ResStr("CLOSED"), SatResourceProxy.ResStr("CA"), code)
                Return False
            Case InfoStatus.Suspend
                e.Description = String.Format(SatResourceProxy.ResStr("SUSPENDED"), SatResourceProxy.ResStr("CA"), code)
                Return False
        End Select
        Return True
    End Function

    Public Shared Function GetCAInfo(ByVal accntCode As String) As CAInfo
        Dim info As CAInfo = Nothing
        ContainsCode(accntCode, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, CAInfo)
        Dim list As CAInfoList = GetCAInfoList_Full()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, CAInfo)
            For Each info As CAInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CA WHERE DTB=@DTB ORDER BY ACCNT_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CAInfo.GetCAInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
