Imports velvatix.Helper

Namespace HR
''' <summary>
''' The timesheets of a period, one an employee, for approval: the employees named (codes separated by
''' commas), or, when none is named, every employee with entries in the period.
''' </summary>
<Serializable()> _
Public Class TSAInfoList
    Inherits HRInfoListBase(Of TSAInfoList, TSAInfo)

    Private _period As Integer

    Private Sub New()
    End Sub

    Protected Overrides ReadOnly Property BOType() As Type
        Get
            Return GetType(TSM)
        End Get
    End Property

    Protected Overrides Function Commands() As String()
        Return {"Approve", "Reject", "Seperator", "Lock", "UnLock", "Seperator", "Report", "Excel"}
    End Function

    Public ReadOnly Property Period() As String
        Get
            Return SPeriod.Text
        End Get
    End Property

    Public ReadOnly Property SPeriod() As SmartPeriod
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period)
        End Get
    End Property

    Public ReadOnly Property StartDate() As Date
        Get
            Return Timesheets.StartDate(_period)
        End Get
    End Property

    Public Function IsShowColumn(ByVal day As Integer) As Boolean
        Return day <= Timesheets.DaysIn(_period)
    End Function

    Public Function DateOfColumn(ByVal day As Integer) As Date
        Return StartDate.AddDays(day - 1)
    End Function

    Public Function IsWorkingDay(ByVal day As Integer) As Boolean
        Return Timesheets.IsWorkingDay(DateOfColumn(day))
    End Function

    Public Function GetReportDataSet() As List(Of DataTable)
        Return GetDataset()
    End Function

    ''' <summary>The timesheets of a period (in any form SmartPeriod reads) of the employees named, or of all.</summary>
    Public Shared Function GetTSAInfoList(ByVal emplCodes As String, ByVal period As String) As TSAInfoList
        Dim number As Integer = Timesheets.PeriodNumber(period)
        Dim entries As ILookup(Of String, TSHInfo) = (From e In TSHInfoList.GetTSHInfoList Where e._period = number).ToLookup(Function(e) e.EmplCode, StringComparer.OrdinalIgnoreCase)
        Dim codes As List(Of String) = Named(emplCodes)
        If codes.Count = 0 Then codes = entries.Select(Function(g) g.Key).OrderBy(Function(c) c).ToList
        Dim result As TSAInfoList = Build(From code In codes Select TSAInfo.GetTSAInfo(EMPInfoList.GetEMPInfo(code), number, entries(code)))
        result._period = number
        Return result
    End Function

    ''' <summary>The first period (yyyyppp) with entries of the employees named, or of any; empty when there is none.</summary>
    Public Shared Function GetFirstPeriodOfList(ByVal emplCodes As String) As String
        Dim periods As List(Of Integer) = PeriodsOf(emplCodes)
        Return If(periods.Count = 0, String.Empty, CStr(periods.Min))
    End Function

    Public Shared Function GetLastPeriodOfList(ByVal emplCodes As String) As String
        Dim periods As List(Of Integer) = PeriodsOf(emplCodes)
        Return If(periods.Count = 0, String.Empty, CStr(periods.Max))
    End Function

    Private Shared Function PeriodsOf(ByVal emplCodes As String) As List(Of Integer)
        Dim codes As List(Of String) = Named(emplCodes)
        Return (From e In TSHInfoList.GetTSHInfoList
                Where e._period > 0 AndAlso (codes.Count = 0 OrElse codes.Contains(e.EmplCode, StringComparer.OrdinalIgnoreCase))
                Select e._period).ToList
    End Function

    Private Shared Function Named(ByVal emplCodes As String) As List(Of String)
        Return (From code In If(emplCodes, String.Empty).Split(","c) Where code.Trim.Length > 0 Select code.Trim).ToList
    End Function

End Class
End Namespace
