Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The extended description templates of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class SDDInfoList
    Inherits ReadOnlyListBase(Of SDDInfoList, SDDInfo)

    Private Shared _list As SDDInfoList
    Private Shared _dic As Dictionary(Of String, SDDInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetSDDInfoList() As SDDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of SDDInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As SDDInfo = Nothing) As Boolean
        If GetDic().TryGetValue(code, RetInfo) Then Return True
        RetInfo = SDDInfo.EmptySDDInfo(code)
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes; otherwise it must be a extended description template of the current entity.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If String.IsNullOrEmpty(code) OrElse ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("SDD"), code)
        Return False
    End Function

    Public Shared Function GetSDDInfo(ByVal code As String) As SDDInfo
        Dim info As SDDInfo = Nothing
        ContainsCode(code, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, SDDInfo)
        Dim list As SDDInfoList = GetSDDInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, SDDInfo)
            For Each info As SDDInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_SDD WHERE DTB=@DTB ORDER BY CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(SDDInfo.GetSDDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
