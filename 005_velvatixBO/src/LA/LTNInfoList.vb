Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The LTN rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class LTNInfoList
    Inherits ReadOnlyListBase(Of LTNInfoList, LTNInfo)
    Implements IQueryWorkSheet

    Private Shared _list As LTNInfoList
    Private Shared _dic As Dictionary(Of String, LTNInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetLTNInfoList() As LTNInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of LTNInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal lineId As Integer, Optional ByRef RetInfo As LTNInfo = Nothing) As Boolean
        If GetDic().TryGetValue(lineId.ToString, RetInfo) Then Return True
        RetInfo = LTNInfo.EmptyLTNInfo()
        Return False
    End Function

    Public Shared Function GetLTNInfo(ByVal lineId As Integer) As LTNInfo
        Dim info As LTNInfo = Nothing
        ContainsCode(lineId, info)
        Return info
    End Function

    ''' <summary>The transactions of one contract.</summary>
    Public Shared Function GetLTNInfoListByContract(ByVal ctrNo As String) As LTNInfoList
        Return Filtered(Function(info) info.CtrNo = If(ctrNo, String.Empty).Trim)
    End Function

    ''' <summary>
    ''' The transactions whose properties hold the values of the dictionary, named by property
    ''' (e.g. "TransType", "CtrNo") and compared without regard to case; keys that name no
    ''' property of LTNInfo filter nothing.
    ''' </summary>
    Public Shared Function GetLTNInfoListByDic(ByVal dic As Dictionary(Of String, String)) As LTNInfoList
        Dim filters As New List(Of KeyValuePair(Of String, String))
        If dic IsNot Nothing Then
            For Each pair In dic
                If GetType(LTNInfo).GetProperty(pair.Key, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase) IsNot Nothing Then filters.Add(pair)
            Next
        End If
        Return Filtered(Function(info) filters.All(Function(f) String.Equals(CStr(CallByName(info, f.Key, CallType.Get)), If(f.Value, String.Empty).Trim, StringComparison.OrdinalIgnoreCase)))
    End Function

    Private Shared Function Filtered(ByVal test As Func(Of LTNInfo, Boolean)) As LTNInfoList
        Dim result As New LTNInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As LTNInfo In GetLTNInfoList()
            If test(info) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, LTNInfo)
        Dim list As LTNInfoList = GetLTNInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, LTNInfo)
            For Each info As LTNInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LTN WHERE DTB=@DTB ORDER BY LINE_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(LTNInfo.GetLTNInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "LTN"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "LTNQ"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Create", "Amend", "Delete", "Seperator", "Lock", "Report", "Excel", "TransferIn"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(LTN).ToString
    End Function

    ''' <summary>The list is read-only: nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class

End Namespace
