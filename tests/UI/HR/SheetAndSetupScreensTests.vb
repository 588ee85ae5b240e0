Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.HR
    ''' <summary>
    ''' The inquiry sheets (employees, events, payroll entries and their approval, payroll import)
    ''' and the HR setup screens (business definition, abbreviations).
    ''' </summary>
    Public Class SheetAndSetupScreensTests
        Inherits HRScreenTest

        Private Shared Function Rows(Of T)(sheet As UIPart) As List(Of T)
            Return Find(Of Gizmox.WebGUI.Forms.DataGridView)(sheet, "GridEX1").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).
                Select(Function(r) r.DataBoundItem).OfType(Of T).ToList
        End Function

        Private Shared Sub Approve(notes As String)
            DialogAnswer.Next(Of ApprovalDlg)(
                Sub(d)
                    Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "ReasonKryptonTextBox").Text = notes
                    Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
        End Sub

        Private Shared Function Entry(emplCode As String, salary As Decimal) As EPR
            Dim item = EPR.NewEPR(0, 0)
            item.EmplCode = emplCode
            item.Period = "2024003"
            item.Value01 = salary
            Return item.Save()
        End Function

        <Fact>
        Public Sub The_events_sheet_lists_the_events_of_the_employee_named()
            Clear("velvatix_EMP", "velvatix_EVT", "velvatix_EEV")
            Employee("U1", "Ann", "Lee")
            Employee("U2", "Bob", "Ray")
            Dim raise = EVT.NewEVT("RAISE")
            raise.Descriptn = "Salary raise"
            raise.Save()
            For Each code In {"U1", "U2", "U1"}
                Dim item = EEV.NewEEV("0")
                item.EmplCode = code
                item.EventType = "RAISE"
                item.Save()
            Next
            Dim sheet = Open("EEVQ", New velvatixCmdArgs("EEVQ", "U1"))
            Assert.Equal({"U1", "U1"}, Rows(Of EEVInfo)(sheet).Select(Function(i) i.EmplCode))
        End Sub

        <Fact>
        Public Sub The_event_processing_sheet_reports_its_events_in_the_report_viewer()
            Clear("velvatix_EMP", "velvatix_EVT", "velvatix_EEV", "velvatix_EPH", "velvatix_RD")
            Employee("U1", "Ann", "Lee")
            Dim raise = EVT.NewEVT("RAISE")
            raise.Descriptn = "Salary raise"
            raise.Save()
            Dim processor = EPH.NewEPH("TOESN", String.Empty)
            processor.EventType = "RAISE"
            processor.TargetObj = "velvatix.BO.HR.ESN"
            processor.Save()
            Dim item = EEV.NewEEV("0")
            item.EmplCode = "U1"
            item.EventType = "RAISE"
            item.Save()
            Dim layout = velvatix.BO.RD.NewRD("EVENTS")
            layout.LayoutType = "EEV"
            layout.Save()
            Dim sheet = Open("EPHQ")
            Assert.Equal({"U1"}, Rows(Of EEVInfo)(sheet).Select(Function(i) i.EmplCode))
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
        End Sub

        <Fact>
        Public Sub The_payroll_sheet_approves_the_entry_chosen()
            Clear("velvatix_EMP", "velvatix_EPR")
            Employee("U1", "Ann", "Lee")
            Entry("U1", 1000D)
            Dim sheet = Open("EPRQ", New velvatixCmdArgs("EPRQ", "U1"))
            Dim grid = Find(Of Gizmox.WebGUI.Forms.DataGridView)(sheet, "GridEX1")
            Assert.Equal(1, Rows(Of EPR)(sheet).Count)
            grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of Gizmox.WebGUI.Forms.DataGridViewColumn).First(Function(c) c.Visible).Index)
            Approve("ok")
            Run(sheet, "Approve")
            Assert.False(String.IsNullOrEmpty(EPRInfoList.GetByEmpl("U1").Cast(Of EPRInfo).Single().ApprovedBy))
        End Sub

        <Fact>
        Public Sub Payroll_rows_a_command_hands_over_are_imported_and_posted()
            Clear("velvatix_EMP", "velvatix_EPR")
            Employee("U1", "Ann", "Lee")
            Dim table As New DataTable
            table.Columns.Add("EMPL_CODE")
            table.Columns.Add("Period")
            table.Columns.Add("BaseSalary", GetType(Decimal))
            table.Rows.Add("U1", "2024003", 1000D)
            Dim import = Open("EPI", New velvatixCmdArgs("EPI", table))
            Assert.Equal({"U1"}, Rows(Of EPR)(import).Select(Function(e) e.EmplCode))
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
            Run(import, "Post")
            Assert.Equal("U1", EPRInfoList.GetByEmpl("U1").Cast(Of EPRInfo).Single().EmplCode)
        End Sub

        <Fact>
        Public Sub The_employees_list_shows_the_employees()
            Clear("velvatix_EMP")
            Employee("U1", "Ann", "Lee")
            Employee("U2", "Bob", "Ray")
            Dim sheet = Open("EMPQ")
            Assert.Equal({"U1", "U2"}, Rows(Of EMPInfo)(sheet).Select(Function(i) i.EmplCode).OrderBy(Function(c) c))
        End Sub

        <Fact>
        Public Sub The_business_definition_is_amended_and_kept()
            Dim definition = Open("HRBD")
            Run(definition, "Amend")
            TypeIn(definition, "Parameter1KryptonTextBox", "P-42")
            Commit(definition)
            Assert.Equal("P-42", HRBD.GetHRBD().Parameter1)
        End Sub

        <Fact>
        Public Sub The_abbreviations_changed_in_the_grid_are_saved_when_the_screen_closes()
            TSAbbreviation.ClearDic()
            TSAbbreviation.AddItem(New ABBR With {.Code = "AL", .Description = "Leave", .Qty = 8D, .Ts0 = "LEAVE"})
            TSAbbreviation.SaveAbbreviation()
            Dim screen = Open("ABBR")
            Dim grid = Find(Of Gizmox.WebGUI.Forms.DataGridView)(screen, "GridEX1")
            grid.Rows(0).Cells("Description").Value = "Annual leave"
            Find(Of Gizmox.WebGUI.Forms.Button)(screen, "btnOK").PerformClick()
            Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
                cn.Open()
                Dim cm As New SqlClient.SqlCommand("SELECT PSM_DATA FROM velvatix_RFMSC WHERE VELVATIX_DB=@DB AND VELVATIX_TB='ABR'", cn)
                cm.Parameters.AddWithValue("@DB", Entity)
                Assert.Contains("Annual leave", CStr(cm.ExecuteScalar()))
            End Using
        End Sub
    End Class
End Namespace
