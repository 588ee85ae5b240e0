Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The DC rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class DCInfoList
    Inherits ReadOnlyListBase(Of DCInfoList, DCInfo)

    Private Shared _list As DCInfoList
    Private Shared _dic As Dictionary(Of String, DCInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetDCInfoList() As DCInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of DCInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal code As String, ByVal convDate As String, ByVal fromAcct As String, ByVal toAcct As String, Optional ByRef RetInfo As DCInfo = Nothing) As Boolean
        If GetDic().TryGetValue(String.Format("{0}:{1}:{2}:{3}", code, New Helper.SmartDate(convDate).Text, fromAcct, toAcct), RetInfo) Then Return True
        RetInfo = DCInfo.EmptyDCInfo()
        Return False
    End Function

    Public Shared Function GetDCInfo(ByVal code As String, ByVal convDate As String, ByVal fromAcct As String, ByVal toAcct As String) As DCInfo
        Dim info As DCInfo = Nothing
        ContainsCode(code, convDate, fromAcct, toAcct, info)
        Return info
    End Function

    ''' <summary>
    ''' The daily rate of a currency for an account on a day: the latest row of that code dated on
    ''' or before the day and at most dayLimit days earlier (any age when dayLimit is 0), whose
    ''' account range holds the account; Nothing when there is none.
    ''' </summary>
    Public Shared Function FindRate(ByVal convCode As String, ByVal day As Date, ByVal accntCode As String, ByVal dayLimit As Integer) As DCInfo
        Return (From info As DCInfo In GetDCInfoList()
                Let rateDay As Date = New Helper.SmartDate(info.ConvDate).Date
                Where info.Code = convCode AndAlso rateDay <= day AndAlso
                      (dayLimit <= 0 OrElse (day - rateDay).TotalDays <= dayLimit) AndAlso info.Covers(accntCode)
                Order By rateDay Descending
                Select info).FirstOrDefault
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, DCInfo)
        Dim list As DCInfoList = GetDCInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, DCInfo)
            For Each info As DCInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_DC WHERE DTB=@DTB ORDER BY CODE, CONV_DATE, FROM_ACCT, TO_ACCT</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(DCInfo.GetDCInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
