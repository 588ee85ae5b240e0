Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The CV rows of the current business entity, read once and kept for the whole process; the
''' list is read again when the entity changes or InvalidateCache dropped it.
''' </summary>
<Serializable()> _
Public Class CVInfoList
    Inherits ReadOnlyListBase(Of CVInfoList, CVInfo)

    Private Shared _list As CVInfoList
    Private Shared _dic As Dictionary(Of String, CVInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetCVInfoList() As CVInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _dic = Nothing
                _list = DataPortal.Fetch(Of CVInfoList)(New FilterCriteria(_DTB))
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
    Public Shared Function ContainsCode(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String, Optional ByRef RetInfo As CVInfo = Nothing) As Boolean
        If GetDic().TryGetValue(String.Format("{0}:{1}:{2}:{3}", code, New SmartPeriod(period).Text, fromAcct, toAcct), RetInfo) Then Return True
        RetInfo = CVInfo.EmptyCVInfo()
        Return False
    End Function

    Public Shared Function GetCVInfo(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As CVInfo
        Dim info As CVInfo = Nothing
        ContainsCode(code, period, fromAcct, toAcct, info)
        Return info
    End Function

    ''' <summary>
    ''' The rate of a currency in a period for an account: the row of that code and period whose
    ''' account range holds the account, Nothing when there is none.
    ''' </summary>
    Public Shared Function FindRate(ByVal convCode As String, ByVal period As SmartPeriod, ByVal accntCode As String) As CVInfo
        Dim periodText As String = period.Text
        Return (From info As CVInfo In GetCVInfoList()
                Where info.Code = convCode AndAlso info.Period = periodText AndAlso info.Covers(accntCode)).FirstOrDefault
    End Function

    Private Shared Function GetDic() As Dictionary(Of String, CVInfo)
        Dim list As CVInfoList = GetCVInfoList()
        If _dic Is Nothing Then
            Dim dic As New Dictionary(Of String, CVInfo)
            For Each info As CVInfo In list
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CV WHERE DTB=@DTB ORDER BY CODE, PERIOD, FROM_ACCT, TO_ACCT</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CVInfo.GetCVInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class

End Namespace
