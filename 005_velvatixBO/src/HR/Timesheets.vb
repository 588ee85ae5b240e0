Imports velvatix.Helper

Namespace HR
''' <summary>
''' The rules the timesheets share. A timesheet period is a month numbered as a SunSystems period
''' (yyyyppp, 2024003 for March 2024); it starts on the first of its month, or on the HR business
''' definition's start day (TsStartDate) of the month before. Entries are grouped into lines by the
''' timesheet codes that the definition's levels name (TsGroup).
''' </summary>
Friend Module Timesheets

    Friend Const Approved As String = "Approved"
    Friend Const ApprovedLeaves As String = "Approved.LR"
    Friend Const LeavesRequest As String = "Leaves Request"
    Friend Const Rejected As String = "Reject"

    ''' <summary>The period (yyyyppp) of a period given as text in any form SmartPeriod reads.</summary>
    Friend Function PeriodNumber(ByVal period As String) As Integer
        Return New SmartPeriod(period).DBValue
    End Function

    ''' <summary>The first day of a period (yyyyppp).</summary>
    Friend Function StartDate(ByVal period As Integer) As Date
        Dim month As New Date(period \ 1000, period Mod 1000, 1)
        Dim startDay As Integer = HRBDInfo.GetHRBDInfo.TsStartDay
        If startDay = 1 Then Return month
        Return month.AddMonths(-1).AddDays(startDay - 1)
    End Function

    ''' <summary>The number of days of a period.</summary>
    Friend Function DaysIn(ByVal period As Integer) As Integer
        Return (StartDate(NextPeriod(period, 1)) - StartDate(period)).Days
    End Function

    ''' <summary>The period a day belongs to.</summary>
    Friend Function PeriodOf(ByVal day As Date) As Integer
        Dim startDay As Integer = HRBDInfo.GetHRBDInfo.TsStartDay
        Dim month As Date = If(startDay > 1 AndAlso day.Day >= startDay, day.AddMonths(1), day)
        Return month.Year * 1000 + month.Month
    End Function

    ''' <summary>The period so many months after (or before) another.</summary>
    Friend Function NextPeriod(ByVal period As Integer, ByVal months As Integer) As Integer
        Dim month As Date = New Date(period \ 1000, period Mod 1000, 1).AddMonths(months)
        Return month.Year * 1000 + month.Month
    End Function

    ''' <summary>A quantity as a timesheet cell shows it: no trailing zeros ("7", "7.5").</summary>
    Friend Function QuantityText(ByVal quantity As Decimal) As String
        Return quantity.ToString("0.####")
    End Function

    ''' <summary>A day that is neither a weekend day nor a holiday of the entity's working calendar.</summary>
    Friend Function IsWorkingDay(ByVal day As Date) As Boolean
        If BO.WorkingDay.GetWeekEnd().Contains(day.DayOfWeek) Then Return False
        Return Not BO.WorkingDay.LoadHolidays().Any(Function(h) CInt(h.Day) = day.Day AndAlso CInt(h.Month) = day.Month)
    End Function

    ''' <summary>
    ''' The line an entry with these codes (Ts0 to Ts9) goes to: each code that is one of the group
    ''' levels, padded to 15 characters, the others as blanks.
    ''' </summary>
    Public Function TsGroup(ByVal codes As IList(Of String)) As String
        Dim definition As HRBDInfo = HRBDInfo.GetHRBDInfo
        Dim group As New System.Text.StringBuilder
        For i As Integer = 0 To 9
            Dim code As String = If(i < codes.Count AndAlso definition.IsInGroupLevels(i), If(codes(i), String.Empty).Trim, " ")
            group.Append(StrUtilities.FitRight(If(code.Length = 0, " ", code), 15, " "c))
        Next
        Return group.ToString
    End Function

    ''' <summary>Whether a status is one of the approved ones (an approved entry or leaves request).</summary>
    Friend Function IsApproved(ByVal status As String) As Boolean
        Return If(status, String.Empty).StartsWith(Approved, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The status of a set of entries: a pending leaves request first, then a rejection; Approved
    ''' when every entry is approved; empty while some are still to approve.
    ''' </summary>
    Friend Function CommonStatus(ByVal statuses As IEnumerable(Of String)) As String
        Dim list As List(Of String) = statuses.ToList
        If list.Contains(LeavesRequest) Then Return LeavesRequest
        If list.Contains(Rejected) Then Return Rejected
        If list.Count > 0 AndAlso list.All(Function(s) IsApproved(s)) Then Return Approved
        Return String.Empty
    End Function

End Module
End Namespace
