Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The NA rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class NAInfoList
    Inherits ReadOnlyListBase(Of NAInfoList, NAInfo)

    Private Shared _list As NAInfoList
    Private Shared _dic As Dictionary(Of String, NAInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetNAInfoList() As NAInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of NAInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal addCode As String, Optional ByRef RetInfo As NAInfo = Nothing) As Boolean
        If GetDic().TryGetValue(addCode, RetInfo) Then Return True
        RetInfo = NAInfo.EmptyNAInfo()
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes; otherwise it must be a name and address code of the current entity.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If String.IsNullOrEmpty(code) OrElse ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("NA"), code)
        Return False
    End Function

    Public Shared Function GetNAInfo(ByVal addCode As String) As NAInfo
        Dim info As NAInfo = Nothing
        ContainsCode(addCode, info)
        Return info
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, NAInfo)
        Dim list As NAInfoList = GetNAInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, NAInfo)
            For Each info As NAInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_NA WHERE DTB=@DTB ORDER BY ADD_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(NAInfo.GetNAInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
