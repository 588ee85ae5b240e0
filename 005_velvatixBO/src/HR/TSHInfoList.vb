Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only list of the current business entity's timesheet entries. One full list is cached for the
''' process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class TSHInfoList
    Inherits HRInfoListBase(Of TSHInfoList, TSHInfo)

    Private Shared _list As TSHInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(TSH)
        End Get
    End Property

    Protected Overrides Function Commands() As String()
        Return {"Create", "Amend", "Delete", "Approve", "Reject", "Seperator", "Report", "Excel"}
    End Function

    Public Shared Function GetTSHInfoList() As TSHInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode
                _list = DataPortal.Fetch(Of TSHInfoList)(New FilterCriteria(_DTB))
            End SyncLock
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' A missing TSH gives an empty entry that holds only the key, never Nothing.
    ''' </summary>
    Public Shared Function GetTSHInfo(ByVal lineNo As Integer) As TSHInfo
        Dim item As TSHInfo = Nothing
        If ContainsCode(lineNo, item) Then Return item
        Return TSHInfo.EmptyTSHInfo(lineNo)
    End Function

    Public Shared Function ContainsCode(ByVal lineNo As Integer, Optional ByRef retInfo As TSHInfo = Nothing) As Boolean
        For Each info As TSHInfo In GetTSHInfoList()
            If info.LineNo = lineNo Then
                retInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Return GetTSHInfoList().GetDataset()
    End Function

    ''' <summary>
    ''' The entries of one employee, in a list of their own.
    ''' </summary>
    Public Shared Function GetTSHInfosByEmpl(ByVal emplCode As String) As TSHInfoList
        Return Build(From info In GetTSHInfoList() Where info.EmplCode.Equals(If(emplCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Shared Function GetTSHInfoListByQD(ByVal qd As SQLBuilder.QD) As TSHInfoList
        Return Build(From key In QueryKeys(qd, "LINE_NO") Where ContainsCode(key.ToInteger) Select GetTSHInfo(key.ToInteger))
    End Function

    Public Shared Function EmptyTSHInfoList() As TSHInfoList
        Return Build(New TSHInfo() {})
    End Function

    ''' <summary>The entries of an employee in a period (given as text), as the monthly timesheet reads them.</summary>
    Public Shared Function GetTSHInfosByEmplInPeriod_For_TSM(ByVal emplCode As String, ByVal period As String) As TSHInfoList
        Dim number As Integer = Timesheets.PeriodNumber(period)
        Return Build(From info In GetTSHInfosByEmpl(emplCode) Where info._period = number Order By info.GetTimesheetDate.Date, info.LineNo)
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public _DTB As String
        Public Sub New(ByVal dtb As String)
            _DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_TSH WHERE DTB=@DTB ORDER BY LINE_NO"
                cm.Parameters.AddWithValue("@DTB", criteria._DTB)
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(TSHInfo.GetTSHInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
