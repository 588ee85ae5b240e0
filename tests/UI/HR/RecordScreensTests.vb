Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.HR
    ''' <summary>
    ''' Screens of one record and its lines: advances and their expense lines, candidates and their
    ''' interviews, appraisals and their lines, working locations and the employees assigned to them,
    ''' contracts and their allowances, event types and the events entered with them, payroll entries.
    ''' </summary>
    Public Class RecordScreensTests
        Inherits HRScreenTest

        ''' <summary>Create through a screen: the key typed and committed, then the fields, committed.</summary>
        Private Shared Sub Create(screen As UIPart, keyBox As String, key As String, ParamArray fields() As String)
            Run(screen, "Create")
            TypeIn(screen, keyBox, key)
            Commit(screen)
            For i = 0 To fields.Length - 1 Step 2
                TypeIn(screen, fields(i), fields(i + 1))
            Next
            Commit(screen)
        End Sub

        <Fact>
        Public Sub An_advance_is_entered_and_its_Detail_takes_expense_lines()
            Clear("velvatix_EMP", "velvatix_ADH", "velvatix_ADE")
            Employee("U1", "Ann", "Lee")
            Dim advance = Open("ADH")
            Create(advance, "AdvNoKryptonTextBox", "A1", "EmplCodeKryptonTextBox", "U1", "AdvDateKryptonTextBox", "2024-03-04")
            Assert.Equal("U1", ADH.GetADH("A1").EmplCode)

            Dim lines = Open("ADE", New velvatixCmdArgs("ADE", ADHInfoList.GetADHInfo("A1")))
            Create(lines, "LineNoKryptonTextBox", "0", "PurposeOfExpKryptonTextBox", "Taxi", "AmountKryptonTextBox", "25")
            Dim line = ADEInfoList.GetADEInfoListByADH_No("A1").Cast(Of ADEInfo).Single()
            Assert.Equal("Taxi", line.PurposeOfExp)
            Assert.Equal(25D, line.Amount)
        End Sub

        <Fact>
        Public Sub An_expense_line_needs_its_advance_chosen_first()
            Clear("velvatix_ADE")
            Dim lines = Open("ADE")
            Create(lines, "LineNoKryptonTextBox", "0", "PurposeOfExpKryptonTextBox", "Taxi")
            Assert.Empty(ADEInfoList.GetADEInfoList())
        End Sub

        <Fact>
        Public Sub A_candidates_interview_is_planned_for_the_candidate()
            Clear("velvatix_CDD", "velvatix_ITV")
            Dim candidate = Open("CDD")
            Create(candidate, "CddCodeKryptonTextBox", "C1", "CddNameKryptonTextBox", "Mia Lee", "ApplyToKryptonTextBox", "Clerk")
            Assert.Equal("Mia Lee", CDD.GetCDD("C1").CddName)

            Dim interview = Open("ITV", New velvatixCmdArgs("ITV", CDDInfoList.GetCDDInfo("C1")))
            Create(interview, "LineNoKryptonTextBox", "0", "InterviewerKryptonTextBox", "Bob", "IvPlaceKryptonTextBox", "Room 1")
            Dim planned = ITVInfoList.GetMyITVInfoListByCandidate("C1").Cast(Of ITVInfo).Single()
            Assert.Equal("Bob", planned.Interviewer)
            Assert.Equal("Clerk", planned.ApplyTo)
        End Sub

        <Fact>
        Public Sub An_appraisal_of_the_employee_takes_its_lines()
            Clear("velvatix_EMP", "velvatix_EAH", "velvatix_EAD")
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim appraisal = Open("EAH", New velvatixCmdArgs("EAH", ann))
            Create(appraisal, "AppraisalNoKryptonTextBox", "0", "PerformanceReviewCycleKryptonTextBox", "2024")
            Dim saved = EAHInfoList.GetEAHInfoListByEmpl("U1").Cast(Of EAHInfo).Single()
            Assert.Equal("2024", saved.PerformanceReviewCycle)

            Dim lines = Open("EAD", New velvatixCmdArgs("EAD", saved))
            Create(lines, "LineNoKryptonTextBox", "0", "DescriptnKryptonTextBox", "Teamwork", "RatingKryptonTextBox", "4")
            Dim line = EADInfoList.GetEADInfoListByAppraisalNo(saved.AppraisalNo).Cast(Of EADInfo).Single()
            Assert.Equal("Teamwork", line.Descriptn)
        End Sub

        <Fact>
        Public Sub An_employee_is_assigned_to_the_working_location_chosen()
            Clear("velvatix_EMP", "velvatix_WLO", "velvatix_EAW")
            Employee("U1", "Ann", "Lee")
            Dim location = Open("WLO")
            Create(location, "WloIdKryptonTextBox", "W1", "DescriptnKryptonTextBox", "Head office")
            Assert.Equal("Head office", WLO.GetWLO("W1").Descriptn)

            Dim assignment = Open("EAW", New velvatixCmdArgs("EAW", WLOInfoList.GetWLOInfo("W1")))
            Create(assignment, "LineIdKryptonTextBox", "0", "EmplCodeKryptonTextBox", "U1")
            Assert.Equal("U1", EAWInfoList.GetEAWInfoListByWLO("W1").Cast(Of EAWInfo).Single().EmplCode)
        End Sub

        <Fact>
        Public Sub An_event_shows_the_fields_its_type_names()
            Clear("velvatix_EMP", "velvatix_EVT", "velvatix_EEV")
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim eventType = Open("EVT")
            Create(eventType, "EventTypeKryptonTextBox", "RAISE", "DescriptnKryptonTextBox", "Salary raise", "NameEvValue0KryptonTextBox", "New salary")

            Dim events = Open("EEV", New velvatixCmdArgs("EEV", ann))
            Create(events, "LineNoKryptonTextBox", "0", "EventTypeKryptonTextBox", "RAISE", "EventDateKryptonTextBox", "2024-03-04", "EvValue0KryptonTextBox", "1200")
            Dim entered = EEVInfoList.GetEEVInfoListByEmpl("U1").Cast(Of EEVInfo).Single()
            Assert.Equal(1200D, entered.EvValue0)

            Dim again = Open("EEV", New velvatixCmdArgs("EEV", CStr(entered.LineNo)))
            Assert.Equal("New salary", Shown(again, "EvValue0Label"))
            Assert.True(Find(Of Gizmox.WebGUI.Forms.Control)(again, "EvValue0KryptonTextBox").Visible)
            Assert.False(Find(Of Gizmox.WebGUI.Forms.Control)(again, "EvValue1KryptonTextBox").Visible)
        End Sub

        <Fact>
        Public Sub A_contract_of_the_employee_takes_its_allowances()
            Clear("velvatix_EMP", "velvatix_ELC", "velvatix_ALW")
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim contract = Open("ELC", New velvatixCmdArgs("ELC", ann))
            Create(contract, "CtrNoKryptonTextBox", "K1", "CtrTypeKryptonTextBox", "FULL", "BaseSalaryKryptonTextBox", "1000")
            Assert.Equal("U1", ELC.GetELC("K1").EmplCode)

            Dim allowance = Open("ALW")
            Run(allowance, "Create")
            TypeIn(allowance, "CtrNoKryptonTextBox", "K1")
            TypeIn(allowance, "AllowanceCodeKryptonTextBox", "MEAL")
            Commit(allowance)
            TypeIn(allowance, "DescriptnKryptonTextBox", "Meals")
            Commit(allowance)
            Assert.Equal("Meals", ALW.GetALW("K1", "MEAL").Descriptn)
        End Sub

        <Fact>
        Public Sub A_payroll_entry_is_entered_for_the_employee()
            Clear("velvatix_EMP", "velvatix_EPR")
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim entry = Open("EPRE", New velvatixCmdArgs("EPRE", ann))
            Run(entry, "Create")
            TypeIn(entry, "JrnalNoKryptonTextBox", "0")
            TypeIn(entry, "JrnalLineKryptonTextBox", "0")
            Commit(entry)
            TypeIn(entry, "DescriptnKryptonTextBox", "March pay")
            TypeIn(entry, "Value01KryptonTextBox", "1000")
            Commit(entry)
            Dim saved = EPRInfoList.GetByEmpl("U1").Cast(Of EPRInfo).Single()
            Assert.Equal("March pay", saved.Descriptn)
        End Sub

        <Fact>
        Public Sub An_interview_takes_its_rounds()
            Clear("velvatix_ITV", "velvatix_IVD")
            Dim planned = ITV.NewITV(0)
            planned.CddCode = "C1"
            planned.Save()
            Dim interview = ITVInfoList.GetMyITVInfoListByCandidate("C1").Cast(Of ITVInfo).Single()
            Dim rounds = Open("IVD", New velvatixCmdArgs("IVD", interview))
            Create(rounds, "LineNoKryptonTextBox", "0", "RoundNoKryptonTextBox", "2", "InterviewerKryptonTextBox", "Bob")
            Assert.Equal("Bob", IVDInfoList.GetIVDInfoListByItvNo(interview.LineNo).Cast(Of IVDInfo).Single().Interviewer)
            ' The report of the rounds opens in the report viewer.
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
            Run(rounds, "Report")
            System.Windows.Forms.Application.DoEvents()
            RemoveHandler System.Windows.Forms.Application.Idle, viewer
            Assert.True(viewed)
        End Sub

        <Fact>
        Public Sub A_timesheet_preset_takes_its_lines()
            Clear("velvatix_TPH", "velvatix_TPD")
            Dim preset = Open("TPH")
            Create(preset, "PresetCodeKryptonTextBox", "P1", "DescriptnKryptonTextBox", "Office week")
            Assert.Equal("Office week", TPH.GetTPH("P1").Descriptn)

            Dim lines = Open("TPD")
            Run(lines, "Create")
            TypeIn(lines, "PresetCodeKryptonTextBox", "P1")
            TypeIn(lines, "LineNoKryptonTextBox", "1")
            Commit(lines)
            TypeIn(lines, "DescriptnKryptonTextBox", "Work")
            TypeIn(lines, "UnitKryptonTextBox", "H")
            Commit(lines)
            Assert.Equal("H", TPD.GetTPD("P1", 1).Unit)
        End Sub

        <Fact>
        Public Sub A_posting_profile_takes_its_field_lines()
            Clear("velvatix_EPH", "velvatix_EPD")
            Dim profile = Open("EPH")
            Run(profile, "Create")
            TypeIn(profile, "EphCodeKryptonTextBox", "HIRE")
            TypeIn(profile, "EphSubKryptonTextBox", "1")
            Commit(profile)
            TypeIn(profile, "EventTypeKryptonTextBox", "HIRED")
            TypeIn(profile, "TargetObjKryptonTextBox", "velvatix.BO.HR.EMP")
            Commit(profile)
            Dim saved = EPH.GetEPH("HIRE", "1")
            Assert.Equal("HIRED", saved.EventType)

            Dim lines = Open("EPD")
            Run(lines, "Create")
            TypeIn(lines, "EphIdKryptonTextBox", CStr(saved.EphId))
            TypeIn(lines, "LineNoKryptonTextBox", "1")
            Commit(lines)
            TypeIn(lines, "SourceKryptonTextBox", "EvValue0")
            TypeIn(lines, "TargetKryptonTextBox", "BaseSalary")
            Commit(lines)
            Assert.Equal("BaseSalary", EPDInfoList.GetEPDInfoListByEph(saved.EphId).Cast(Of EPDInfo).Single().Target)
        End Sub

        <Fact>
        Public Sub A_recruitment_request_is_entered()
            Clear("velvatix_HRQ")
            Dim request = Open("HRQ")
            Create(request, "ReqIdKryptonTextBox", "0", "ReqNoKryptonTextBox", "R-1", "QtyKryptonTextBox", "2")
            Assert.Equal(2, HRQInfoList.GetHRQInfoList().Cast(Of HRQInfo).Single().Qty)
        End Sub

        <Fact>
        Public Sub A_caption_given_in_the_HR_labels_shows_its_field_on_the_record_screen()
            Dim labels = Open("HRLAB")
            Run(labels, "Amend")
            TypeIn(labels, "CerExtDesc0KryptonTextBox", "Grade")
            TypeIn(labels, "CerExtDesc1KryptonTextBox", String.Empty)
            Commit(labels)
            Dim certificate = Open("CER")
            Assert.Equal("Grade", Shown(certificate, "ExtDesc0Label"))
            Assert.True(Find(Of Gizmox.WebGUI.Forms.Control)(certificate, "ExtDesc0KryptonTextBox").Visible)
            Assert.False(Find(Of Gizmox.WebGUI.Forms.Control)(certificate, "ExtDesc1KryptonTextBox").Visible)
        End Sub
    End Class
End Namespace
