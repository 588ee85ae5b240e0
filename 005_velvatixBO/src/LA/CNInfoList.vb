Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The CN rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class CNInfoList
    Inherits ReadOnlyListBase(Of CNInfoList, CNInfo)

    Private Shared _list As CNInfoList
    Private Shared _dic As Dictionary(Of String, CNInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetCNInfoList() As CNInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of CNInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As CNInfo = Nothing) As Boolean
        If GetDic().TryGetValue(code, RetInfo) Then Return True
        RetInfo = CNInfo.EmptyCNInfo()
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes; otherwise it must be a conversion code of the current entity.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If String.IsNullOrEmpty(code) OrElse ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("CN"), code)
        Return False
    End Function

    Public Shared Function GetCNInfo(ByVal code As String) As CNInfo
        Dim info As CNInfo = Nothing
        ContainsCode(code, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, CNInfo)
        Dim list As CNInfoList = GetCNInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, CNInfo)
            For Each info As CNInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CN WHERE DTB=@DTB ORDER BY CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CNInfo.GetCNInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
