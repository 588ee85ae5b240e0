Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.HR
    ''' <summary>
    ''' Time: timesheet lines entered for an employee and approved, the month's timesheets approved
    ''' on the approval sheet, the employee's monthly timesheet, the leaves approval's report.
    ''' </summary>
    Public Class TimeScreensTests
        Inherits HRScreenTest

        Private Shared Sub Approve(notes As String)
            DialogAnswer.Next(Of ApprovalDlg)(
                Sub(d)
                    Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "ReasonKryptonTextBox").Text = notes
                    Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
        End Sub

        <Fact>
        Public Sub A_timesheet_line_is_entered_for_the_employee_and_approved()
            Clear("velvatix_EMP", "velvatix_TSH")
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim screen = Open("TSH", New velvatixCmdArgs("TSH", ann))
            Run(screen, "Create")
            TypeIn(screen, "LineNoTextBox", "0")
            Commit(screen)
            TypeIn(screen, "TimesheetNoKryptonTextBox", "T-1")
            TypeIn(screen, "TimesheetDateKryptonTextBox", "2024-03-05")
            TypeIn(screen, "QtyKryptonTextBox", "8")
            Commit(screen)
            Dim line = TSHInfoList.GetTSHInfosByEmpl("U1").Single()
            Assert.Equal(8D, line.Qty)
            Assert.Equal(String.Empty, line.TsStatus)

            Approve("fine")
            Run(screen, "Approve")
            TSHInfoList.InvalidateCache()
            line = TSHInfoList.GetTSHInfosByEmpl("U1").Single()
            Assert.Equal("Approved", line.TsStatus)
            Assert.Equal("fine", line.ApprNotes)
        End Sub

        <Fact>
        Public Sub A_leaves_request_entered_from_the_leaves_approval_waits_there_to_be_approved()
            Clear("velvatix_EMP", "velvatix_TSH")
            Employee("U1", "Ann", "Lee")
            Using New velvatix.Tests.Helper.ClientContextScope("EmplCode", "U1")
                Dim sheet = Open("LVA", New velvatixCmdArgs("LVA", "U1"))
                PO.Screen.NextWindow(Of velvatix.UI.HR.TSHUI)(
                    Sub(request)
                        TypeIn(request, "QtyKryptonTextBox", "8")
                        Commit(request)
                    End Sub)
                Run(sheet, "Create")
                Run(sheet, "Refresh")
                Dim listed = Find(Of Gizmox.WebGUI.Forms.DataGridView)(sheet, "GridEX1").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, TSHInfo)).Single()
                Assert.Equal({"U1", "Leaves Request"}, {listed.EmplCode, listed.TsStatus})
                Assert.Equal(8D, listed.Qty)
            End Using
        End Sub

        <Fact>
        Public Sub The_leaves_approval_reports_its_requests_in_the_report_viewer()
            Clear("velvatix_EMP", "velvatix_TSH", "velvatix_RD")
            Employee("U1", "Ann", "Lee")
            Dim layout = velvatix.BO.RD.NewRD("LEAVES")
            layout.LayoutType = "TSH"
            layout.Save()
            Using New velvatix.Tests.Helper.ClientContextScope("EmplCode", "U1")
                Dim request = TSH.NewTSM()
                request.Qty = 8D
                request.Save()
                Dim sheet = Open("LVA", New velvatixCmdArgs("LVA", "U1"))
                Dim viewed = False
                Dim viewer As EventHandler = Sub(s, e)
                                                 For Each window In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                                     If window.Visible AndAlso PartScreens.PartIn(Of DGUI)(window) IsNot Nothing Then
                                                         viewed = True
                                                         window.Close()
                                                     End If
                                                 Next
                                             End Sub
                AddHandler System.Windows.Forms.Application.Idle, viewer
                Run(sheet, "Report")
                System.Windows.Forms.Application.DoEvents()
                RemoveHandler System.Windows.Forms.Application.Idle, viewer
                Assert.True(viewed)
            End Using
        End Sub

        Private Shared Sub Entry(emplCode As String, day As Date, qty As Decimal)
            Dim line = TSH.NewTSH("0")
            line.EmplCode = emplCode
            line.TimesheetDate = day.ToString("yyyy-MM-dd")
            line.Qty = qty
            line.Save()
        End Sub

        Private Shared Sub Confirm()
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
        End Sub

        <Fact>
        Public Sub The_approval_sheet_approves_the_month_of_the_employee_chosen()
            Clear("velvatix_EMP", "velvatix_TSH")
            Employee("U1", "Ann", "Lee")
            Employee("U2", "Bob", "Ray")
            Entry("U1", New Date(2024, 3, 4), 8D)
            Entry("U2", New Date(2024, 3, 4), 6D)
            Dim sheet = Open("TSA", New velvatixCmdArgs("TSA", "2024003"))
            Dim grid = Find(Of Gizmox.WebGUI.Forms.DataGridView)(sheet, "GridEX1")
            Assert.Equal(2, grid.Rows.Count)
            Dim ann = grid.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Single(Function(r) CType(r.DataBoundItem, TSAInfo).EmplCode = "U1")
            grid.CurrentCell = ann.Cells(grid.Columns("Name").Index)

            Approve("ok")
            Confirm()
            Run(sheet, "Approve")
            Assert.Equal("Approved", TSMs.GetTSMs("U1", "2024003").TsStatus)
            Assert.Equal(String.Empty, TSMs.GetTSMs("U2", "2024003").TsStatus)
        End Sub

        <Fact>
        Public Sub The_monthly_timesheet_shows_the_employees_month_and_approves_it()
            Clear("velvatix_EMP", "velvatix_TSH")
            Employee("U1", "Ann", "Lee")
            Entry("U1", New Date(2024, 3, 4), 8D)
            Entry("U1", New Date(2024, 3, 5), 7.5D)
            Dim month = Open("TSM", New velvatixCmdArgs("TSM") With {._RelatedData = New Dictionary(Of String, String) From {{"emplcode", "U1"}, {"period", "2024003"}}})
            Dim grid = Find(Of Gizmox.WebGUI.Forms.DataGridView)(month, "DGV1")
            Dim total = grid.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, TSM)).Single(Function(l) l.IsTotalLine)
            Assert.Equal(15.5D, CDec(total.D04) + CDec(total.D05))

            Approve("ok")
            Run(month, "Approve")
            Assert.Equal("Approved", TSMs.GetTSMs("U1", "2024003").TsStatus)
            Assert.True(grid.ReadOnly)
        End Sub

        <Fact>
        Public Sub The_monthly_timesheet_of_the_users_own_staff_stays_read_only_once_approved()
            Clear("velvatix_EMP", "velvatix_TSH", "velvatix_WLO", "velvatix_EAW")
            Employee("U1", "Ann", "Lee")
            Dim location = WLO.NewWLO("W1")
            location.Descriptn = "Office"
            location.Save()
            Dim assignment = EAW.NewEAW("0")
            assignment.EmplCode = "U1"
            assignment.WloId = "W1"
            assignment.EffectiveDate = New SmartDate(Today.AddDays(-1)).Text
            assignment.Save()
            Entry("U1", New Date(2024, 3, 4), 8D)
            Using New velvatix.Tests.Helper.ClientContextScope("EmplCode", "U1")
                Dim month = Open("TSM", New velvatixCmdArgs("TSM") With {._RelatedData = New Dictionary(Of String, String) From {{"emplcode", "U1"}, {"period", "2024003"}}})
                Dim grid = Find(Of Gizmox.WebGUI.Forms.DataGridView)(month, "DGV1")
                Assert.False(grid.ReadOnly)

                Approve("ok")
                Run(month, "Approve")
                Assert.Equal("Approved", TSMs.GetTSMs("U1", "2024003").TsStatus)
                Assert.True(grid.ReadOnly)
            End Using
        End Sub
    End Class
End Namespace
