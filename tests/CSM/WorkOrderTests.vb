Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.CSM
Imports velvatix.BO.PB
Imports velvatix.Helper
Imports velvatix.Tests.FA
Imports velvatix.Tests.Helper
Imports velvatix.Tests.PB

Namespace CSM
    ''' <summary>
    ''' Service work orders (velvatix.BO.CSM) on the SQL Server stand-in, entity FA1: types, their
    ''' presets, orders with their events, labour and parts lines saved, fetched, changed, deleted and
    ''' listed, then the rules the screens rely on (presets, numbering, the returned state, line
    ''' amounts and prices, the form data, inquiries by query).
    ''' </summary>
    Public Class WorkOrderTests
        Implements IDisposable

        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", FixedAssetTests.Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>Work-order type code on file, with no orders, numbered by numbering, its parts priced by mapping.</summary>
        Private Shared Sub SaveType(ByVal code As String, Optional ByVal numbering As String = "", Optional ByVal mapping As String = "")
            ItemMasterTests.Execute("DELETE FROM velvatix_CSM_WO WHERE DTB=@p0 AND WO_TYPE=@p1", FixedAssetTests.Entity, code)
            WOInfoList.InvalidateCache()
            If WOT.KeyDuplicated(code) Then WOT.DeleteWOT(code)
            Dim type = WOT.NewWOT(code)
            type.Descriptn = "Type " & code
            type.SeqNumbering = numbering
            type.PartsPriceMapping = mapping
            type.Save()
        End Sub

        Private Shared Function SaveOrder(ByVal type As String, Optional ByVal reference As String = "") As WO
            Dim order = WO.NewWO(0)
            order.WoType = type
            order.ApplyPreset()
            If reference.Length > 0 Then order.ReferenceNo = reference
            order.Problem = "Noisy pump"
            Return order.Save()
        End Function

        <Fact>
        Public Sub WOT_saved_fetched_changed_deleted_and_listed()
            SaveType("T-1")
            Dim type = WOT.GetWOT("T-1")
            type.LaborValue1 = "Mileage"
            type.PartsMultiCurrency = True
            type.Save()
            Dim info As WOTInfo = Nothing
            Assert.True(WOTInfoList.ContainsCode("T-1", info))
            Assert.Equal("Mileage", info.LaborValue1)
            Assert.True(info.PartsMultiCurrency)
            Assert.Contains(WOTInfoList.GetWOTInfoList(), Function(listed) listed.WoType = "T-1")
            Assert.Equal(1, WOTInfoList.GetMyReportDataset()(0).Select("WoType = 'T-1'").Length)
            WOT.DeleteWOT("T-1")
            Assert.False(WOT.Exists("T-1"))
            Assert.Equal(String.Empty, WOTInfoList.GetWOTInfo("T-1").DocTemplate)
        End Sub

        <Fact>
        Public Sub WOT_of_a_data_access_group_that_keeps_the_user_out_is_not_seen()
            If Global.velvatix.UsrMan.DA.KeyDuplicated("FDA") Then Global.velvatix.UsrMan.DA.DeleteDA("FDA")
            Dim group = Global.velvatix.UsrMan.DA.NewDA("FDA")
            group.Name = "Workshop"
            group.AddDAOG("FGX")
            group.Save()
            SaveType("T-G")
            Dim type = WOT.GetWOT("T-G")
            type.Dag = "FDA"
            type.Save()
            Assert.DoesNotContain(WOTInfoList.GetWOTInfoList(), Function(listed) listed.WoType = "T-G")
            Assert.False(WOTInfoList.ContainsCode("T-G"))
            Assert.Equal("Type T-G", WOTInfoList.GetWOTInfo("T-G").Descriptn)
            Dim order = WO.NewWO(0)
            order.WoType = "T-G"
            Assert.False(order.IsValid)
        End Sub

        <Fact>
        Public Sub WOTP_saved_fetched_changed_deleted_and_its_values_given_to_new_orders()
            SaveType("T-P")
            If WOTP.Exists("T-P") Then WOTP.DeleteWOTP("T-P")
            Dim preset = WOTP.NewWOTP("T-P")
            preset.ReceivedBy = "Desk"
            preset.WoDueDate = "+3"
            preset.Save()
            preset = WOTP.GetWOTP("T-P")
            preset.ClientId = "C100"
            preset.Save()
            Assert.Equal(1, WOTPInfoList.GetMyReportDataset()(0).Select("WoType = 'T-P' AND ClientId = 'C100'").Length)
            Dim order = WO.NewWO(0)
            order.WoType = "T-P"
            order.ApplyPreset()
            Assert.Equal("C100", order.ClientId)
            Assert.Equal("Desk", order.ReceivedBy)
            Assert.Equal(Today.AddDays(3), SmartDate.StringToDate(order.WoDueDate))
            Assert.Equal(Today, SmartDate.StringToDate(order.WoDate))
            Assert.False(WOTP.NewWOTP("NO-TYPE").IsValid)
            WOTP.DeleteWOTP("T-P")
            Assert.False(WOTP.Exists("T-P"))
        End Sub

        <Fact>
        Public Sub WO_saved_fetched_changed_deleted_and_listed()
            SaveType("T-W")
            Dim order = SaveOrder("T-W", "REF-W1")
            Assert.True(order.WoId > 0)
            Assert.Equal("Received", order.WorStatus)
            Dim fetched = WO.GetWO(order.WoId)
            Assert.Equal("Noisy pump", fetched.Problem)
            fetched.Remedy = "New bearing"
            fetched.Save()
            Dim info = WOInfoList.GetWOInfo(order.WoId)
            Assert.Equal("New bearing", info.Remedy)
            Assert.Equal("Noisy pump", info.Description)
            Assert.Equal("Type T-W", info.GetWoType().Descriptn)
            Assert.Equal(order.WoId, Assert.Single(WOInfoList.GetWOInfoListByRef("REF-W1")).WoId)
            Assert.True(WOInfoList.GetMyReportDataset()(0).Select("ReferenceNo = 'REF-W1'").Length > 0)
            Assert.True(WO.Exists(CStr(order.WoId)))
            WO.DeleteWO(order.WoId)
            Assert.False(WO.Exists(CStr(order.WoId)))
            Assert.False(WO.Exists("not a number"))
            Assert.Equal(0, WOInfoList.GetWOInfo(order.WoId).WoId)
            Assert.False(WO.NewWO(0).IsValid)
        End Sub

        <Fact>
        Public Sub WO_types_number_their_orders()
            SaveType("T-N", "SV-####")
            Assert.Equal("SV-0001", SaveOrder("T-N").ReferenceNo)
            Assert.Equal("SV-0002", SaveOrder("T-N").ReferenceNo)
            Assert.Equal("OWN-1", SaveOrder("T-N", "OWN-1").ReferenceNo)
            Assert.Equal("SV-0003", SaveOrder("T-N").ReferenceNo)
            SaveType("T-U")
            Assert.Equal(String.Empty, SaveOrder("T-U").ReferenceNo)
        End Sub

        <Fact>
        Public Sub Returned_orders_are_closed()
            SaveType("T-R")
            Dim order = SaveOrder("T-R", "REF-R1")
            order.CheckStatusBeforeEditing()
            WO.GetWO(order.WoId).MarkedAsDone()
            Dim returned = WO.GetWO(order.WoId)
            Assert.Equal("Returned", returned.WorStatus)
            Assert.Throws(Of LanletecException)(Sub() returned.CheckStatusBeforeEditing())
            Assert.Throws(Of LanletecException)(Sub() returned.MarkedAsDone())
            Dim lateEvent = WOE.NewWOE(0)
            lateEvent.WoId = order.WoId
            Assert.False(lateEvent.IsValid)
            Dim again = returned.CloneWO(0)
            Assert.True(again.IsNew)
            Assert.Equal("Received", again.WorStatus)
            again.Save()
            Assert.NotEqual(order.WoId, again.WoId)
        End Sub

        <Fact>
        Public Sub WOE_saved_fetched_changed_deleted_and_listed_by_order()
            SaveType("T-E")
            Dim order = SaveOrder("T-E")
            Dim happened = WOE.NewWOE(0)
            Assert.False(happened.IsValid)
            happened.WoId = order.WoId
            happened.EventType = "DIAGNOSED"
            happened.EventDate = "20240301"
            happened.Save()
            Assert.True(happened.LineNo > 0)
            Dim fetched = WOE.GetWOE(happened.LineNo)
            fetched.Notes = "Bearing worn"
            fetched.Save()
            Assert.Equal("Bearing worn", Assert.Single(WOEInfoList.GetWOEInfoListByWO(order.WoId)).Notes)
            Assert.True(WOEInfoList.GetMyReportDataset()(0).Rows.Count > 0)
            WOE.DeleteWOE(happened.LineNo)
            Assert.False(WOE.Exists(CStr(happened.LineNo)))
            Assert.Empty(WOEInfoList.GetWOEInfoListByWO(order.WoId))
        End Sub

        <Fact>
        Public Sub WOL_saved_fetched_changed_deleted_and_listed_with_its_amounts()
            MasterData.Ensure()
            SaveType("T-L")
            Dim order = SaveOrder("T-L")
            Dim labour = WOL.NewWOL(0)
            labour.WoId = order.WoId
            labour.Rate = 40
            labour.WorkingHours = 2.5D
            Assert.Equal(100D, labour.TransAmt)
            Assert.Equal(100D, labour.Amount)
            labour.ConvRate = 1.25D
            Assert.Equal(125D, labour.Amount)
            labour.ServiceCode = "NO-ITEM"
            Assert.False(labour.IsValid)
            labour.ServiceCode = String.Empty
            labour.Charge = True
            labour.Save()
            Dim fetched = WOL.GetWOL(labour.LineNo)
            Assert.True(fetched.Charge)
            fetched.WorkingHours = 3
            Assert.Equal(150D, fetched.Amount)
            fetched.Save()
            Assert.Equal(120D, Assert.Single(WOLInfoList.GetWOLInfoListByWO(order.WoId)).TransAmt)
            Assert.Contains(WOL.GetServiceItemList(), Function(item) item.Suspend <> "Y")
            WOL.DeleteWOL(labour.LineNo)
            Assert.False(WOL.Exists(CStr(labour.LineNo)))
        End Sub

        <Fact>
        Public Sub WOP_saved_fetched_changed_deleted_and_listed_priced_as_its_type_maps()
            MasterData.Ensure()
            SaveType("T-PR", mapping:="StdCost")
            Dim order = SaveOrder("T-PR")
            Dim part = WOP.NewWOP(0)
            part.WoId = order.WoId
            part.ItemCode = "PI-A"
            Assert.Equal("Item PI-A", part.Descriptn)
            Assert.Equal(2.5D, part.Cost)
            part.Qty = 4
            Assert.Equal(10D, part.Amount)
            part.Location = "NOWHERE"
            Assert.False(part.IsValid)
            part.Location = "L1"
            part.Save()
            Dim fetched = WOP.GetWOP(part.LineNo)
            fetched.Qty = 2
            fetched.Save()
            Assert.Equal(5D, Assert.Single(WOPInfoList.GetWOPInfoListByWO(order.WoId)).TransAmt)
            Assert.Contains(WOP.GetPartsItemList(), Function(item) item.ItemCode = "PI-A")
            SaveType("T-PN")
            Dim unpriced = WOP.NewWOP(0)
            unpriced.WoId = SaveOrder("T-PN").WoId
            unpriced.ItemCode = "PI-A"
            Assert.Equal(0D, unpriced.Cost)
            WOP.DeleteWOP(part.LineNo)
            Assert.False(WOP.Exists(CStr(part.LineNo)))
        End Sub

        <Fact>
        Public Sub An_order_gives_its_form_data_and_is_deleted_with_its_lines()
            SaveType("T-F")
            Dim order = SaveOrder("T-F", "REF-F1")
            For Each type In {"RECEIVED", "REPAIRED"}
                Dim happened = WOE.NewWOE(0)
                happened.WoId = order.WoId
                happened.EventType = type
                happened.Save()
            Next
            Dim labour = WOL.NewWOL(0)
            labour.WoId = order.WoId
            labour.Descriptn = "Repair"
            labour.Save()
            Dim form = WOInfoList.GetWOInfo(order.WoId).MyFormDataSet
            Assert.Equal({"WO", "WOE", "WOL", "WOP"}, form.Select(Function(table) table.TableName).ToArray)
            Assert.Equal({1, 2, 1, 0}, form.Select(Function(table) table.Rows.Count).ToArray)
            Assert.Equal("REF-F1", CStr(form(0).Rows(0)("ReferenceNo")))
            WO.DeleteWO(order.WoId)
            Assert.Empty(WOEInfoList.GetWOEInfoListByWO(order.WoId))
            Assert.Empty(WOLInfoList.GetWOLInfoListByWO(order.WoId))
        End Sub

        <Fact>
        Public Sub Inquiries_list_the_orders_a_saved_query_finds()
            SaveType("T-Q")
            Dim first = SaveOrder("T-Q", "REF-Q1")
            Dim second = SaveOrder("T-Q", "REF-Q2")
            Dim repository As New RFMSCRepository("QD")
            repository.SaveToRepository("WOQ-TEST", "SELECT WO_ID FROM velvatix_CSM_WO WHERE WO_TYPE='T-Q'", False)
            Dim found = WOInfoList.GetWOInfoListByQD(SQLBuilder.QD.GetQD("WOQ-TEST"))
            Assert.Equal({first.WoId, second.WoId}, found.Select(Function(info) info.WoId).ToArray)
            Dim report = found.ToReportDataset()
            Assert.Equal(2, report(0).Rows.Count)
            Assert.Empty(WOInfoList.EmptyWOInfoList())
        End Sub
    End Class
End Namespace
