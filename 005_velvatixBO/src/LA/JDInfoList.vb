Imports Csla
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace LA
''' <summary>
''' The JD rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class JDInfoList
    Inherits ReadOnlyListBase(Of JDInfoList, JDInfo)

    Private Shared _list As JDInfoList
    Private Shared _dic As Dictionary(Of String, JDInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetJDInfoList() As JDInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of JDInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
        _dic = Nothing
    End Sub

    ''' <summary>
    ''' A missing key gives False and an empty info in RetInfo, never Nothing. A journal type whose
    ''' data access group the user may not access still fills RetInfo, yet gives False.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal journalType As String, Optional ByRef RetInfo As JDInfo = Nothing) As Boolean
        If GetDic().TryGetValue(If(journalType, String.Empty).Trim, RetInfo) Then Return DAG.CanAccess(RetInfo.Dag)
        RetInfo = JDInfo.EmptyJDInfo()
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty value passes; otherwise it must be a journal type of the current entity.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(target, e.PropertyName, CallType.Get)).Trim
        If String.IsNullOrEmpty(code) OrElse ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("JD"), code)
        Return False
    End Function

    Public Shared Function GetJDInfo(ByVal journalType As String) As JDInfo
        Dim info As JDInfo = Nothing
        ContainsCode(journalType, info)
        Return info
    End Function

    ''' <summary>The journal types the user may enter journals of.</summary>
    Public Shared Function GetJDInfoListForJE() As JDInfoList
        Return Filtered(Function(info) Not info.SuppressJournalEntry)
    End Function

    ''' <summary>The journal types account allocation may make journals of.</summary>
    Public Shared Function GetJDInfoListForAA() As JDInfoList
        Return Filtered(Function(info) Not info.SuppressAccountAllocation)
    End Function

    Private Shared Function Filtered(ByVal test As Func(Of JDInfo, Boolean)) As JDInfoList
        Dim result As New JDInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As JDInfo In GetJDInfoList()
            If test(info) AndAlso DAG.CanAccess(info.Dag) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, JDInfo)
        Dim list As JDInfoList = GetJDInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, JDInfo)
            For Each info As JDInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_JD WHERE DTB=@DTB ORDER BY JOURNAL_TYPE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(JDInfo.GetJDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
