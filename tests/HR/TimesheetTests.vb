Imports System.IO
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace HR
    ''' <summary>
    ''' Timesheets: entries (TSH) and their statuses, abbreviations, the monthly timesheet
    ''' (TSMs) that writes its cells back as entries, and the approval sheet (TSAInfoList).
    ''' </summary>
    <Collection("HR")>
    Public Class TimesheetTests
        Inherits HRDatabaseTest

        Private Shared Function NewEntry(emplCode As String, day As Date, qty As Decimal, ParamArray codes() As String) As TSH
            Dim entry = TSH.NewTSH("0")
            entry.EmplCode = emplCode
            entry.TimesheetDate = day.ToString("yyyy-MM-dd")
            entry.Qty = qty
            For i = 0 To codes.Length - 1
                CallByName(entry, "Ts" & i, CallType.Let, codes(i))
            Next
            Return entry.Save()
        End Function

        Private Shared Sub SaveAbbreviations(ParamArray items() As ABBR)
            TSAbbreviation.ClearDic()
            For Each item In items
                TSAbbreviation.AddItem(item)
            Next
            TSAbbreviation.SaveAbbreviation()
        End Sub

        <Fact>
        Public Sub TSH_saved_fetched_changed_deleted_and_listed_in_its_period()
            Clear("velvatix_TSH")
            Dim entry = NewEntry("E1", New Date(2024, 3, 5), 8D, "PRJ1")
            Assert.Equal(New SmartPeriod("2024003").Text, entry.Period)
            Dim fetched = TSH.GetTSH(entry.LineNo)
            Assert.Equal("PRJ1", fetched.Ts0)
            fetched.Qty = 7.5D
            fetched.Save()
            Dim listed = TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM("E1", "2024003").Single
            Assert.Equal(7.5D, listed.Qty)
            Assert.Empty(TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM("E1", "2024004"))
            TSH.DeleteTSH(entry.LineNo)
            Assert.Empty(TSHInfoList.GetTSHInfosByEmpl("E1"))
        End Sub

        <Fact>
        Public Sub TSH_approval_leaves_requests_rejection_and_reclassification()
            Clear("velvatix_TSH")
            Dim entry = NewEntry("E1", New Date(2024, 3, 5), 8D, "PRJ1")
            Assert.True(TSH.BlankTSH().IsZero)
            entry.Approved("ok")
            Dim approved = TSH.GetTSH(entry.LineNo)
            Assert.Equal("Approved", approved.TsStatus)
            Assert.Equal("TESTER", approved.ApprBy)
            Assert.Throws(Of LanletecException)(Sub() approved.CheckStatusBeforeEditing())
            Dim info = TSHInfoList.GetTSHInfo(entry.LineNo)
            Assert.Throws(Of LanletecException)(Sub() info.Reclassify("TS0", "PRJ2"))
            info.UnApprove()
            Assert.Equal(String.Empty, TSH.GetTSH(entry.LineNo).TsStatus)
            TSHInfoList.GetTSHInfo(entry.LineNo).Reclassify("ts0", "PRJ2")
            Assert.Equal("PRJ2", TSH.GetTSH(entry.LineNo).Ts0)
            Assert.Throws(Of LanletecException)(Sub() TSHInfoList.GetTSHInfo(entry.LineNo).Reclassify("QTY", "1"))
            TSH.GetTSH(entry.LineNo).Reject("no")
            Assert.Equal("Reject", TSH.GetTSH(entry.LineNo).TsStatus)

            Using New ClientContextScope("EmplCode", "E2")
                Dim request = TSH.NewTSM()
                Assert.Equal("E2", request.EmplCode)
                Assert.Equal("Leaves Request", request.TsStatus)
                request.Qty = 8D
                request = request.Save()
                request.ApproveLeavesRequest("enjoy")
                Assert.Equal("Approved.LR", TSH.GetTSH(request.LineNo).TsStatus)
            End Using
        End Sub

        <Fact>
        Public Sub TSH_timesheet_number_is_unique_unless_the_definition_allows_it()
            Clear("velvatix_TSH")
            Dim first = TSH.NewTSH("0")
            first.EmplCode = "E1"
            first.TimesheetNo = "TS-1"
            first.Save()
            Dim second = TSH.NewTSH("0")
            second.EmplCode = "E1"
            second.TimesheetNo = "TS-1"
            Assert.False(second.IsValid)
            Dim definition = HRBD.GetHRBD()
            definition.AllowDuplicationOfTimeSheetNo = True
            definition.Save()
            Try
                second.TimesheetNo = "TS-2"
                second.TimesheetNo = "TS-1"
                Assert.True(second.IsValid)
            Finally
                definition = HRBD.GetHRBD()
                definition.AllowDuplicationOfTimeSheetNo = False
                definition.Save()
            End Try
        End Sub

        <Fact>
        Public Sub Abbreviations_saved_as_a_set_and_found_by_code_and_by_line()
            SaveAbbreviations(New ABBR With {.Code = "WD", .Description = "Working day", .Qty = 8D, .Ts0 = "WORK", .BackColor = "#FFFFFF"},
                              New ABBR With {.Code = "AL", .Description = "Annual leave", .Qty = 8D, .Ts0 = "LEAVE"},
                              New ABBR With {.Code = "wd", .Description = "Replaced", .Qty = 7.5D, .Ts0 = "WORK"})
            Using New ClientContextScope("DTB", "HR2")
                Assert.Empty(TSAbbreviation.GetAbbrList())
            End Using
            Dim reread = TSAbbreviation.GetAbbrList()
            Assert.Equal({"AL", "wd"}, reread.Select(Function(a) a.Code))
            Assert.Equal(7.5D, TSAbbreviation.GetAbbr("WD").Qty)
            Dim line = TSAbbreviation.GetReverseABBRDic()(TSAbbreviation.GetAbbr("AL").TsGroup)
            Assert.Equal("Annual leave", line.Description)
        End Sub

        <Fact>
        Public Sub TSMs_shows_the_entries_as_cells_and_writes_changed_cells_back()
            Clear("velvatix_TSH")
            SaveAbbreviations(New ABBR With {.Code = "WD", .Description = "Working day", .Qty = 8D, .Ts0 = "WORK"},
                              New ABBR With {.Code = "AL", .Description = "Annual leave", .Qty = 8D, .Ts0 = "LEAVE"},
                              New ABBR With {.Code = "HO", .Description = "Holiday", .Qty = 0D, .Ts0 = "HOLIDAY"})
            NewEntry("E1", New Date(2024, 3, 1), 8D, "WORK")
            NewEntry("E1", New Date(2024, 3, 4), 6D, "WORK")
            NewEntry("E1", New Date(2024, 3, 4), 1D, "WORK")
            Dim approved = NewEntry("E1", New Date(2024, 3, 5), 8D, "WORK")
            approved.Approved("ok")

            Dim timesheet = TSMs.GetTSMs("E1", "2024003")
            Assert.Equal(New Date(2024, 3, 1), timesheet.StartDate)
            Assert.True(timesheet.IsShowColumn(31))
            velvatix.BO.WorkingDay.SaveWeekend(New List(Of DayOfWeek) From {DayOfWeek.Saturday, DayOfWeek.Sunday})
            velvatix.BO.WorkingDay.SaveHolidays(New List(Of velvatix.BO.Holiday) From {New velvatix.BO.Holiday With {.Day = "8", .Month = "3"}})
            Assert.False(timesheet.IsWorkingDay(2))
            Assert.False(timesheet.IsWorkingDay(8))
            Assert.True(timesheet.IsWorkingDay(7))
            Dim work = timesheet.Single
            Assert.Equal("Working day", work.Descriptn)
            Assert.Equal("WD", work.D01)
            Assert.Equal("7", work.D04)
            Assert.Equal(7D, work.SD04)
            Assert.Equal(3, work.GetFrequency)
            Assert.Equal("WD", work.GetDefaultEntry)

            work.D01 = String.Empty
            work.D05 = "3"
            work.D06 = "AL"
            work.D07 = "4.5"
            timesheet.Save()
            Dim entries = TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM("E1", "2024003")
            Assert.DoesNotContain(entries, Function(e) e.GetTimesheetDate.Date = New Date(2024, 3, 1))
            Assert.Equal(8D, entries.Single(Function(e) e.GetTimesheetDate.Date = New Date(2024, 3, 5)).Qty)
            Assert.Equal("LEAVE", entries.Single(Function(e) e.GetTimesheetDate.Date = New Date(2024, 3, 6)).Ts0)
            Assert.Equal(4.5D, entries.Single(Function(e) e.GetTimesheetDate.Date = New Date(2024, 3, 7)).Qty)

            NewEntry("E1", New Date(2024, 3, 6), 0D, "HOLIDAY")
            Dim withHoliday = TSMs.GetTSMs("E1", "2024003").DoSort()
            withHoliday.AddTotalLine()
            Dim total = withHoliday.Single(Function(l) l.IsTotalLine)
            Assert.Same(total, withHoliday.Last)
            Assert.Equal(15D, total.SD04 + total.SD06)
            Assert.True(withHoliday.Single(Function(l) l.Descriptn = "Holiday").IsInformation)
            Assert.Equal("2024003", TSMs.GetFirstPeriodOf("E1"))
            Assert.Equal(String.Empty, TSMs.GetLastPeriodOf("NOBODY"))
        End Sub

        <Fact>
        Public Sub TSMs_locked_refuses_changes_and_approval_acts_on_every_open_entry()
            Clear("velvatix_TSH")
            NewEntry("E1", New Date(2024, 3, 1), 8D, "WORK")
            NewEntry("E1", New Date(2024, 3, 4), 8D, "WORK")
            Dim sheet = TSAInfoList.GetTSAInfoList(String.Empty, "2024003").Single
            Assert.Equal(8D, sheet.D04)
            Assert.Equal(String.Empty, sheet.TsStatus)
            sheet.LockMe()
            Dim timesheet = TSMs.GetTSMs("E1", "2024003")
            Assert.True(timesheet.IsLocked)
            timesheet(0).D02 = "8"
            Assert.Throws(Of LanletecException)(Function() timesheet.Save())
            Assert.Throws(Of LanletecException)(Sub() timesheet.Approve("no"))
            TSMs.UnLock("E1", "2024003")
            TSAInfoList.GetTSAInfoList("E1", "2024003").Single.Approve("ok")
            Assert.Equal("Approved", TSMs.GetTSMs("E1", "2024003").TsStatus)
            TSAInfoList.GetTSAInfoList("E1", "2024003").Single.UnApprove()
            Assert.Equal(String.Empty, TSAInfoList.GetTSAInfoList("E1", "2024003").Single.TsStatus)
            Assert.Equal("TSM#E1", timesheet.Get_DOL_Reference)
        End Sub

        <Fact>
        Public Sub Timesheet_period_starts_on_the_definitions_start_day_and_imports_fill_cells()
            Clear("velvatix_TSH")
            Dim definition = HRBD.GetHRBD()
            definition.TsStartDate = "26"
            definition.Save()
            Try
                Dim entry = NewEntry("E1", New Date(2024, 2, 27), 8D, "WORK")
                Assert.Equal(New SmartPeriod("2024003").Text, entry.Period)
                Dim timesheet = TSMs.NewTSMs("E1", "2024003")
                Assert.Equal(New Date(2024, 2, 26), timesheet.StartDate)
                Assert.True(timesheet.IsShowColumn(29))
                Assert.False(timesheet.IsShowColumn(30))
                Dim table As New DataTable
                table.Columns.Add("Ts0")
                table.Columns.Add("D03")
                table.Rows.Add("WORK", "6")
                Dim imported = table.Build_TSMs("E1", "2024003")
                Assert.Equal("6", imported.Single.D03)
                imported.Save()
                Assert.Equal({"2024-02-27", "2024-02-28"}, TSHInfoList.GetTSHInfosByEmpl("E1").Select(Function(e) e.GetTimesheetDate.Date.ToString("yyyy-MM-dd")).OrderBy(Function(d) d))
            Finally
                definition = HRBD.GetHRBD()
                definition.TsStartDate = String.Empty
                definition.Save()
            End Try
        End Sub

        <Fact>
        Public Sub Workbook_imports_give_a_timesheet_an_employee_and_advances_with_their_lines()
            Clear("velvatix_TSH", "velvatix_ADH", "velvatix_ADE")
            Dim folder = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Lanletec", "hr-import")
            Directory.CreateDirectory(folder)
            Dim xls As New XlsFile(True)
            Dim cells = {New Object() {"E1", "WORK", 8, "A-1", 10}, New Object() {"E1", "LEAVE", 4, "A-1", 15}, New Object() {"E2", "WORK", 6, "A-2", 7}}
            For r = 0 To 2
                For c = 0 To 4
                    xls.SetCellValue(1, r + 2, c + 1, cells(r)(c))
                Next
            Next
            Dim column = 1
            For Each field In {"EmplCode", "Ts0", "D01", "AdvNo", "TxnAmount"}
                xls.SetNamedRange(New TXlsNamedRange("map_" & field, 1, 2, column, 4, column, String.Empty))
                column += 1
            Next
            Dim file = Path.Combine(folder, "import.xls")
            xls.Save(file)

            Dim timesheets = TSMs.Import(file, "2024003")
            Assert.Equal({"E1", "E2"}, timesheets.Keys.OrderBy(Function(k) k))
            Assert.Equal(2, timesheets("E1").Count)
            timesheets("E1").Save()
            Assert.Equal(12D, TSHInfoList.GetTSHInfosByEmpl("E1").Sum(Function(e) e.Qty))

            Dim advances = ADH.ImportFromExcelFile(file)
            Assert.Equal({"A-1", "A-2"}, advances.Select(Function(a) a.AdvNo))
            Assert.Equal(25D, advances(0).TxnAmount)
        End Sub
    End Class
End Namespace
