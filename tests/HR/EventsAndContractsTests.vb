Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper

Namespace HR
    ''' <summary>
    ''' Employee events and their types, event processors, labour contracts and the HR settings
    ''' (business definition and labels).
    ''' </summary>
    <Collection("HR")>
    Public Class EventsAndContractsTests
        Inherits HRDatabaseTest

        Private Shared Sub SaveDefinition(configure As Action(Of HRBD))
            Dim definition = HRBD.GetHRBD()
            configure(definition)
            definition.Save()
        End Sub

        Private Shared Sub NewEventType(code As String)
            If EVT.KeyDuplicated(code) Then EVT.DeleteEVT(code)
            Dim eventType = EVT.NewEVT(code)
            eventType.Descriptn = "Promotion"
            eventType.NameEvValue0 = "New salary"
            eventType.AssetEntry = True
            eventType.Save()
        End Sub

        Private Shared Function NewEvent(emplCode As String, eventType As String) As EEV
            Dim item = EEV.NewEEV(0)
            item.EmplCode = emplCode
            item.EventType = eventType
            item.EvValue0 = 1200.5D
            Return item.Save()
        End Function

        <Fact>
        Public Sub EVT_and_EEV_saved_fetched_changed_deleted_and_listed()
            Clear("velvatix_EEV")
            NewEventType("PROMO")
            Dim eventType = EVT.GetEVT("PROMO")
            Assert.True(eventType.AssetEntry)
            eventType.NameEvDate1 = "Effective"
            eventType.Save()
            Assert.Equal("Effective", EVTInfoList.GetEVTInfo("PROMO").NameEvDate1)

            Dim item = NewEvent("E1", "PROMO")
            Dim fetched = EEV.GetEEV(item.LineNo)
            Assert.Equal(1200.5D, fetched.EvValue0)
            Assert.Equal("New salary", fetched.GetEventTypeInfo.NameEvValue0)
            fetched.Descriptn = "To manager"
            fetched.Save()
            Assert.Equal("To manager", EEVInfoList.GetEEVInfoListByEmpl("E1").Single.Descriptn)
            EEV.DeleteEEV(item.LineNo)
            Assert.False(EEV.Exists(CStr(item.LineNo)))
            EVT.DeleteEVT("PROMO")
            Assert.False(EVTInfoList.ContainsCode("PROMO"))
        End Sub

        <Fact>
        Public Sub EEV_needs_a_defined_event_type_and_a_document_number_where_the_definition_asks()
            NewEventType("PROMO")
            Dim item = EEV.NewEEV(0)
            item.EmplCode = "E1"
            item.EventType = "NOSUCH"
            Assert.False(item.IsValid)
            item.EventType = "PROMO"
            Assert.True(item.IsValid)
            SaveDefinition(Sub(d) d.EventTypesRequiredRefChecking = "HIRE; PROMO")
            Try
                item.EventType = "HIRE"
                item.EventType = "PROMO"
                Assert.False(item.IsValid)
                item.DocNo = "D-17"
                Assert.True(item.IsValid)
            Finally
                SaveDefinition(Sub(d) d.EventTypesRequiredRefChecking = String.Empty)
            End Try
        End Sub

        <Fact>
        Public Sub EEV_locked_refuses_editing_and_the_lists_select_by_filter_and_query()
            Clear("velvatix_EEV")
            NewEventType("PROMO")
            NewEventType("LEAVE")
            Dim first = NewEvent("E1", "PROMO")
            NewEvent("E2", "LEAVE")
            Dim info = EEVInfoList.GetEEVInfo(first.LineNo)
            Assert.False(info.isLocked)
            info.Lock()
            Assert.Equal("TESTER", EEVInfoList.GetEEVInfo(first.LineNo).LockedBy)
            Assert.Throws(Of LanletecException)(Sub() info.Lock())
            Assert.Throws(Of LanletecException)(Sub() EEV.GetEEV(first.LineNo).CheckStatusBeforeEditing())
            Dim byType = EEVInfoList.GetEEVInfoListByDic(New Dictionary(Of String, String) From {{"Event_Type", "PROMO"}, {"layout", "X"}})
            Assert.Equal("E1", byType.Single.EmplCode)
            Dim queries As New RFMSCRepository("QD")
            queries.SaveToRepository("HRTEST", "SELECT LINE_NO FROM velvatix_EEV WHERE DTB='HR1' AND EMPL_CODE='E2'")
            Assert.Equal("LEAVE", EEVInfoList.GetEEVInfoListByQD(SQLBuilder.QD.GetQD("HRTEST")).Single.EventType)
            queries.DeleteItem("HRTEST")
        End Sub

        <Fact>
        Public Sub EPH_turns_an_event_into_its_target_object()
            Clear("velvatix_EEV", "velvatix_EPH", "velvatix_EPD", "velvatix_ESN")
            NewEventType("PROMO")
            Dim processor = EPH.NewEPH("TOESN", String.Empty)
            processor.EventType = "PROMO"
            processor.TargetObj = "velvatix.BO.HR.ESN"
            processor = processor.Save()
            Assert.True(processor.EphId > 0)
            Assert.Equal("velvatix.BO.HR.ESN", EPH.GetEPH("TOESN", String.Empty).TargetObj)
            For Each line In {"1:EmplCode:EmplCode", "2:Descriptn:ContactName", "3:'from event':Notes"}.Select(Function(text) text.Split(":"c))
                Dim mapping = EPD.NewEPD(processor.EphId, CInt(line(0)))
                mapping.Source = line(1)
                mapping.Target = line(2)
                mapping.Save()
            Next
            Assert.Equal("velvatix.BO.HR.ESN", EPD.GetEPD(processor.EphId, 1).MyTarget)
            Dim item = EEV.NewEEV(0)
            item.EmplCode = "E7"
            item.EventType = "PROMO"
            item.Descriptn = "Mother"
            item = item.Save()
            Dim main = EPHInfoList.GetEPHInfo("TOESN")
            Assert.Equal("PROMO", main.EventType)
            Dim row = main.Transform(EEVInfoList.GetEEVInfo(item.LineNo)).Rows(0)
            Assert.Equal("Mother", row("ContactName"))
            Assert.Equal("from event", row("Notes"))
            For Each processorInfo In EPHInfoList.GetEventProcessors("TOESN")
                processorInfo.Process(EEVInfoList.GetEEVInfo(item.LineNo))
            Next
            Dim made = ESNInfoList.GetESNInfoListByEmpl("E7").Single
            Assert.Equal("Mother", made.ContactName)
            Assert.Equal("from event", made.Notes)
            EPH.DeleteEPH("TOESN", String.Empty)
            Assert.False(EPH.Exists("TOESN:"))
            Assert.Empty(EPDInfoList.GetEPDInfoListByEph(processor.EphId))
        End Sub

        <Fact>
        Public Sub ELC_saved_fetched_changed_deleted_and_listed()
            Clear("velvatix_ELC")
            Dim contract = ELC.NewELC("C1")
            contract.EmplCode = "E1"
            contract.BaseSalary = 1000D
            contract.Save()
            Dim fetched = ELC.GetELC("C1")
            Assert.Equal(1, fetched.Version)
            Assert.Equal(1000D, fetched.BaseSalary)
            fetched.BaseSalary = 1100D
            fetched.Save()
            Assert.Equal(1100D, ELCInfoList.GetELCInfoListByEmpl("E1").Single.BaseSalary)
            ELC.DeleteELC("C1")
            Assert.False(ELC.Exists("C1"))
        End Sub

        <Fact>
        Public Sub ELC_released_is_revised_only_through_a_new_version_and_suspension_switches()
            Clear("velvatix_ELC")
            Dim contract = ELC.NewELC("C1")
            contract.EmplCode = "E1"
            contract.BaseSalary = 1000D
            contract = contract.Save()
            contract.Approve("released ver.1")
            Dim released = ELC.GetELC("C1")
            Assert.True(released.IsReleased)
            Assert.Equal("TESTER", released.ApprovedBy)
            Assert.Throws(Of LanletecException)(Sub() released.CheckStatusBeforeEditing())
            Assert.Throws(Of LanletecException)(Sub() released.Approve("again"))
            Assert.Equal("C1_2", released.NewVersion())
            Dim revision = ELC.GetELC("C1")
            Assert.Equal(2, revision.Version)
            Assert.False(revision.IsReleased)
            Assert.Equal(1000D, revision.BaseSalary)
            Assert.Equal(2, ELCInfoList.GetELCInfoListByEmpl("E1").Single.Version)
            revision.SwitchSuspend()
            Assert.Equal("Y", ELC.GetELC("C1").Suspend)
            Assert.Throws(Of LanletecException)(Sub() ELC.GetELC("C1").CheckStatusBeforeEditing())
            ELC.GetELC("C1").SwitchSuspend()
            Assert.Equal(String.Empty, ELC.GetELC("C1").Suspend)
        End Sub

        <Fact>
        Public Sub HRBD_is_one_definition_per_entity_read_through_its_cached_view()
            SaveDefinition(Sub(d)
                               d.NameCombination = "{2}, {0}"
                               d.HRAdmin = "BOSS;TESTER"
                               d.TsLevel1 = "Ts2"
                               d.TsStartDate = "26"
                               d.AbbrOnly = True
                           End Sub)
            Try
                Assert.True(HRBD.Exists)
                Dim info = HRBDInfo.GetHRBDInfo
                Assert.Equal("Smith, Ann", info.CombineName("Ann", "", "Smith"))
                Assert.True(info.ImHRAdmin)
                Assert.True(info.IsInGroupLevels(2))
                Assert.False(info.IsInGroupLevels(3))
                Assert.Equal(26, info.TsStartDay)
                Assert.True(HRBD.GetHRBD().AbbrOnly)
            Finally
                SaveDefinition(Sub(d)
                                   d.NameCombination = String.Empty
                                   d.HRAdmin = String.Empty
                                   d.TsLevel1 = String.Empty
                                   d.TsStartDate = String.Empty
                                   d.AbbrOnly = False
                               End Sub)
            End Try
            Dim plain = HRBDInfo.GetHRBDInfo
            Assert.Equal("Ann Smith", plain.CombineName("Ann", "", "Smith"))
            Assert.False(plain.ImHRAdmin)
            Assert.True(plain.IsInGroupLevels(3))
            Assert.Equal(1, plain.TsStartDay)
        End Sub
    End Class
End Namespace
