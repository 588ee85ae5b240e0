Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports velvatix.Helper

Namespace HR
''' <summary>
''' The monthly timesheet of an employee: the timesheet entries (TSH) of one period as lines (TSM),
''' one a timesheet line (TsGroup), with a cell a day. Saving writes the changed cells back as
''' entries; approving, rejecting and locking act on all the entries of the employee in the period.
''' </summary>
<Serializable()> _
Public Class TSMs
    Inherits Csla.BusinessListBase(Of TSMs, TSM)
    Implements IDocLink

    Private _emplCode As String = String.Empty
    Private _period As Integer
    Private _DTB As String

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

#Region " Business Properties "

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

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

    ''' <summary>The first day of the period, the day of column D01.</summary>
    Public ReadOnly Property StartDate() As Date
        Get
            Return Timesheets.StartDate(_period)
        End Get
    End Property

    ''' <summary>The status of the employee's entries in the period (see TSAInfo.TsStatus).</summary>
    Public ReadOnly Property TsStatus() As String
        Get
            Return Timesheets.CommonStatus(Entries.Select(Function(e) e.TsStatus))
        End Get
    End Property

    ''' <summary>Whether the timesheet is locked for payroll: then nothing of it is changed.</summary>
    Public ReadOnly Property IsLocked() As Boolean
        Get
            Return Entries.Any(Function(e) e.Locked = "Y")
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

    Private Function Entries() As TSHInfoList
        Return TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM(_emplCode, Period)
    End Function

#End Region

#Region " Business Methods "

    ''' <summary>The same lines sorted by description, the total line last.</summary>
    Public Function DoSort() As TSMs
        Dim sorted As TSMs = Empty(_emplCode, _period)
        For Each line As TSM In Me.OrderBy(Function(l) l.IsTotalLine).ThenBy(Function(l) l.Descriptn)
            sorted.Add(line)
        Next
        Return sorted
    End Function

    ''' <summary>Adds the total line when there is none.</summary>
    Public Sub AddTotalLine()
        If Not Me.Any(Function(l) l.IsTotalLine) Then Add(TSM.NewTotalLine(Me))
    End Sub

    ''' <summary>Approves the entries of the period that are not approved yet.</summary>
    Public Sub Approve(ByVal notes As String)
        CheckLock()
        For Each entry As TSHInfo In Entries().Where(Function(e) Not Timesheets.IsApproved(e.TsStatus))
            TSH.GetTSH(entry.LineNo).Approved(notes)
        Next
    End Sub

    ''' <summary>Rejects the entries of the period that are not approved.</summary>
    Public Sub Reject(ByVal notes As String)
        CheckLock()
        For Each entry As TSHInfo In Entries().Where(Function(e) Not Timesheets.IsApproved(e.TsStatus))
            TSH.GetTSH(entry.LineNo).Reject(notes)
        Next
    End Sub

    Private Sub CheckLock()
        If IsLocked Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The timesheet for {0} of month {1} is locked already. Please contact HR if you want to revise"), _emplCode, Period)
        End If
    End Sub

    ''' <summary>The report data: the lines, the entries of the period and the employee, a table each.</summary>
    Public Function GetReportDataSet() As List(Of DataTable)
        Dim lines As New BO.ObjectShredder(Of TSM)
        Dim entries As New BO.ObjectShredder(Of TSHInfo)
        Dim employees As New BO.ObjectShredder(Of EMPInfo)
        Return New List(Of DataTable) From {lines.Shred(Me, Nothing, LoadOption.OverwriteChanges), _
                                            entries.Shred(Me.Entries(), Nothing, LoadOption.OverwriteChanges), _
                                            employees.ShredSingle(EMPInfoList.GetEMPInfo(_emplCode), Nothing, LoadOption.OverwriteChanges)}
    End Function

    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        Return String.Format("{0}#{1}", Get_TransType(), _emplCode)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return "TSM"
    End Function

    ''' <summary>
    ''' The value the entries share in a property (Ts0 to Ts9, Descriptn, Reference for the timesheet
    ''' number); empty when they differ.
    ''' </summary>
    Public Shared Function GetCommonValue(ByVal propertyName As String, ByVal entries As List(Of TSHInfo)) As String
        If propertyName.Equals("Reference", StringComparison.OrdinalIgnoreCase) Then propertyName = "TimesheetNo"
        Dim values = entries.Select(Function(e) CStr(CallByName(e, propertyName, CallType.Get))).Distinct.ToList
        Return If(values.Count = 1, values(0), String.Empty)
    End Function

#End Region

#Region " Factory Methods "

    Private Shared Function Empty(ByVal emplCode As String, ByVal period As Integer) As TSMs
        Dim list As New TSMs
        list._emplCode = If(emplCode, String.Empty).Trim
        list._period = period
        Return list
    End Function

    ''' <summary>A timesheet with no line yet; period in any form SmartPeriod reads (2024003, 003/2024).</summary>
    Public Shared Function NewTSMs(ByVal emplCode As String, ByVal period As String) As TSMs
        Return Empty(emplCode, Timesheets.PeriodNumber(period))
    End Function

    ''' <summary>
    ''' The timesheet of an employee for a period: a line for each timesheet line that has entries, a
    ''' cell for each day, holding the line's abbreviation when the day's only entry is its quantity,
    ''' else the day's quantity.
    ''' </summary>
    Public Shared Function GetTSMs(ByVal emplCode As String, ByVal period As String) As TSMs
        Dim list As TSMs = NewTSMs(emplCode, period)
        Dim abbreviations As Dictionary(Of String, ABBR) = TSAbbreviation.GetReverseABBRDic
        For Each group In list.Entries().GroupBy(Function(e) e.TsGroup)
            Dim cells As String() = Enumerable.Repeat(String.Empty, 31).ToArray
            For Each dayEntries In group.GroupBy(Function(e) (e.GetTimesheetDate.Date - list.StartDate).Days + 1)
                If dayEntries.Key < 1 OrElse dayEntries.Key > 31 Then Continue For
                Dim quantity As Decimal = dayEntries.Sum(Function(e) e.Qty)
                Dim abbreviation As ABBR = Nothing
                If dayEntries.Count = 1 AndAlso abbreviations.TryGetValue(group.Key, abbreviation) AndAlso abbreviation.Qty = quantity Then
                    cells(dayEntries.Key - 1) = abbreviation.Code
                Else
                    cells(dayEntries.Key - 1) = Timesheets.QuantityText(quantity)
                End If
            Next
            Dim first As TSHInfo = group.First
            list.Add(TSM.NewLine({first.Ts0, first.Ts1, first.Ts2, first.Ts3, first.Ts4, first.Ts5, first.Ts6, first.Ts7, first.Ts8, first.Ts9}, cells))
        Next
        Return list
    End Function

    ''' <summary>
    ''' The timesheets of a period from a workbook whose mapping names give lines of several employees
    ''' (EmplCode, the codes Ts0 to Ts9 and the cells D01 to D31), by employee; none is saved.
    ''' </summary>
    Public Shared Function Import(ByVal fileName As String, ByVal period As String) As Dictionary(Of String, TSMs)
        Dim lines As DataTable = HRImport.ReadWorkbook(fileName)
        Dim result As New Dictionary(Of String, TSMs)(StringComparer.OrdinalIgnoreCase)
        For Each employee In lines.Rows.Cast(Of DataRow).GroupBy(Function(row) HRImport.CellText(row, "EmplCode"), StringComparer.OrdinalIgnoreCase)
            If employee.Key.Length = 0 Then Continue For
            Dim table As DataTable = lines.Clone
            For Each row As DataRow In employee
                table.ImportRow(row)
            Next
            result.Add(employee.Key, table.Build_TSMs(employee.Key, period))
        Next
        Return result
    End Function

    ''' <summary>The first period (yyyyppp) in which the employee has entries; empty when there is none.</summary>
    Public Shared Function GetFirstPeriodOf(ByVal emplCode As String) As String
        Dim periods = TSHInfoList.GetTSHInfosByEmpl(emplCode).Select(Function(e) e._period).Where(Function(p) p > 0).ToList
        Return If(periods.Count = 0, String.Empty, CStr(periods.Min))
    End Function

    ''' <summary>The last period (yyyyppp) in which the employee has entries; empty when there is none.</summary>
    Public Shared Function GetLastPeriodOf(ByVal emplCode As String) As String
        Dim periods = TSHInfoList.GetTSHInfosByEmpl(emplCode).Select(Function(e) e._period).Where(Function(p) p > 0).ToList
        Return If(periods.Count = 0, String.Empty, CStr(periods.Max))
    End Function

    ''' <summary>Unlocks the employee's timesheet of a period: its entries can be changed again.</summary>
    Public Shared Sub UnLock(ByVal emplCode As String, ByVal period As String)
        SetLock(emplCode, period, String.Empty)
    End Sub

    ''' <summary>Locks the employee's timesheet of a period, for payroll: its entries are not changed any more.</summary>
    Friend Shared Sub Lock(ByVal emplCode As String, ByVal period As String)
        SetLock(emplCode, period, "Y")
    End Sub

    Private Shared Sub SetLock(ByVal emplCode As String, ByVal period As String, ByVal locked As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_TSH SET LOCKED=@LOCKED WHERE DTB=@DTB AND EMPL_CODE=@EMPL_CODE AND PERIOD=@PERIOD"
                cm.Parameters.AddWithValue("@LOCKED", locked)
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EMPL_CODE", If(emplCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@PERIOD", Timesheets.PeriodNumber(period))
                cm.ExecuteNonQuery()
            End Using
        End Using
        TSHInfoList.InvalidateCache()
    End Sub

#End Region

#Region " Data Access "

    ''' <summary>
    ''' Writes each changed cell back: the entries of its line and day give way to the cell's entry, a
    ''' number for the line's codes or an abbreviation for its codes and quantity; an empty cell only
    ''' removes them. A day of the line with an approved entry is left as it is.
    ''' </summary>
    Protected Overrides Sub DataPortal_Update()
        CheckLock()
        Dim existing As List(Of TSHInfo) = Entries().ToList
        For Each line As TSM In Me.Where(Function(l) Not l.IsTotalLine)
            For Each day As Integer In line.ChangedDays()
                Dim cellDate As Date = DateOfColumn(day)
                Dim replaced As List(Of TSHInfo) = existing.Where(Function(e) e.TsGroup = line.TsGroup AndAlso e.GetTimesheetDate.Date = cellDate).ToList
                If replaced.Any(Function(e) Timesheets.IsApproved(e.TsStatus)) Then Continue For
                For Each entry As TSHInfo In replaced
                    TSH.DeleteTSH(entry.LineNo)
                Next
                Dim cell As String = CStr(CallByName(line, String.Format("D{0:00}", day), CallType.Get))
                If cell.Length = 0 Then Continue For
                Dim entryCodes As String() = line.Codes()
                Dim quantity As Decimal
                If Not Decimal.TryParse(cell, quantity) Then
                    Dim abbreviation As ABBR = TSAbbreviation.GetAbbr(cell)
                    If abbreviation Is Nothing Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ABBR"), cell)
                    End If
                    entryCodes = abbreviation.Codes()
                    quantity = abbreviation.Qty
                ElseIf HRBDInfo.GetHRBDInfo.AbbrOnly Then
                    ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Only abbreviations are allowed in the timesheet, not {0}"), cell)
                End If
                Dim added As TSH = TSH.NewTSH(String.Empty)
                added.EmplCode = _emplCode
                added.TimesheetDate = cellDate.ToString("yyyy-MM-dd")
                added.Period = CStr(_period)
                added.Qty = quantity
                For i As Integer = 0 To 9
                    CallByName(added, "Ts" & i, CallType.Let, entryCodes(i))
                Next
                added.Save()
            Next
            line.MarkSaved()
        Next
    End Sub

#End Region

End Class

''' <summary>Timesheets from imported tables.</summary>
Public Module TSMExtensions

    ''' <summary>
    ''' The employee's timesheet of a period with the cells of an imported table: a row is a line, found
    ''' by its codes (columns Ts0 to Ts9) or else by its description (Descriptn); columns D01 to D31 are
    ''' its cells. The timesheet is not saved.
    ''' </summary>
    <Extension()> _
    Public Function Build_TSMs(ByVal table As DataTable, ByVal emplCode As String, ByVal period As String) As TSMs
        Dim timesheet As TSMs = TSMs.GetTSMs(emplCode, period)
        For Each row As DataRow In table.Rows
            Dim codes As String() = (From i In Enumerable.Range(0, 10) Select HRImport.CellText(row, "Ts" & i)).ToArray
            Dim description As String = HRImport.CellText(row, "Descriptn")
            Dim group As String = Timesheets.TsGroup(codes)
            Dim line As TSM = timesheet.FirstOrDefault(Function(l) Not l.IsTotalLine AndAlso (l.TsGroup = group OrElse (description.Length > 0 AndAlso l.Descriptn = description)))
            If line Is Nothing Then
                line = TSM.NewLine(codes, Enumerable.Repeat(String.Empty, 31).ToArray)
                timesheet.Add(line)
            End If
            For day As Integer = 1 To 31
                If table.Columns.Contains(String.Format("D{0:00}", day)) Then
                    CallByName(line, String.Format("D{0:00}", day), CallType.Let, HRImport.CellText(row, String.Format("D{0:00}", day)))
                End If
            Next
        Next
        Return timesheet
    End Function

End Module
End Namespace
