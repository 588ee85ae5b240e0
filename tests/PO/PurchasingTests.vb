Imports System.IO
Imports System.Security.Principal
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.PO
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace PO
    ''' <summary>
    ''' Purchasing's business objects on the SQL Server stand-in, for entity PO1: each family saved,
    ''' fetched, changed and deleted, then the rules the screens rely on.
    ''' </summary>
    Public Class PurchasingTests
        Implements IDisposable

        Friend Const Entity As String = "PO1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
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

        <Fact>
        Public Sub ITS_saved_fetched_changed_and_deleted_and_listed()
            If ITS.Exists("PO1-ITEM", "1") Then ITS.DeleteITS("PO1-ITEM", "1")
            Dim supplier = ITS.NewBO("PO1-ITEM:1")
            supplier.Supplier = "ACME"
            supplier.PurchCost = 12.5D
            supplier.LeadTime = 7
            supplier.Save()
            Dim fetched = ITS.GetBO("PO1-ITEM:1")
            Assert.False(fetched.IsNew)
            Assert.Equal("ACME", fetched.Supplier)
            Assert.Equal(12.5D, fetched.PurchCost)
            fetched.LeadTime = 9
            fetched.Save()
            Assert.Equal(9, ITS.GetITS("PO1-ITEM", "1").LeadTime)
            Dim report = ITSInfoList.GetMyReportDataset().Single()
            Assert.Equal("ACME", report.Select("ItemCode = 'PO1-ITEM'").Single()("Supplier"))
            ITS.DeleteITS("PO1-ITEM", "1")
            Assert.False(ITS.Exists("PO1-ITEM:1"))
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() ITS.NewITS("", "").Save())
        End Sub

        <Fact>
        Public Sub PD_saved_fetched_changed_and_deleted_and_found_by_its_orders()
            If PD.Exists("PO1") Then PD.DeletePD("PO1")
            Dim definition = PD.NewBO("PO1")
            definition.Descriptn = "Local purchases"
            definition.PoFormat = "POFORM"
            definition.HAnalM3 = True
            definition.Save()
            Dim fetched = PD.GetBO("PO1")
            Assert.True(fetched.HAnalM3)
            Assert.False(fetched.DAnalM3)
            fetched.PoFormat = "POFORM2"
            fetched.Save()
            Assert.Equal("POFORM2", PDInfoList.GetPDInfo("PO1").PoFormat)
            Assert.Equal("", PDInfoList.GetPDInfo("NONE").PoFormat)
            Assert.Throws(Of LanletecException)(Function() PD.GetPD("NONE"))
            Assert.Throws(Of LanletecException)(Function() fetched.ClonePD("PO1"))
            PD.DeletePD("PO1")
            Assert.False(PDInfoList.ContainsCode("PO1"))
        End Sub

        <Fact>
        Public Sub PRT_PRH_and_PRD_saved_fetched_changed_deleted_and_listed()
            If PRH.Exists("PO1-PR1") Then PRH.DeletePRH("PO1-PR1")
            EnsureRequisitionType()
            Assert.Equal("Colour", PRTInfoList.GetPRTInfo("PO1T").PrVal0)
            Dim requisition = PRH.NewBO("PO1-PR1")
            requisition.ReqType = "NOTYPE"
            Assert.False(requisition.IsValid)
            requisition.ReqType = "PO1T"
            requisition.RequestedFor = "Office"
            requisition.DateRequest = "2024-03-01"
            requisition.Save()
            Dim line = PRD.NewPRD(0)
            line.PrNo = "PO1-PR1"
            line.Quantity = 4
            line.UnitPrice = 2.5D
            line.ConvRate = 2
            Assert.Equal(10D, line.TxnAmount)
            Assert.Equal(20D, line.Amount)
            line.Save()
            Dim lineNo = line.LineNo
            Assert.True(lineNo > 0)
            Assert.True(PRD.Exists(lineNo.ToString))
            Assert.False(PRD.Exists("x"))
            Dim fetchedLine = PRD.GetBO(lineNo.ToString)
            Assert.Equal(20D, fetchedLine.Amount)
            fetchedLine.ItemCode = "BOLT"
            fetchedLine.Save()
            Assert.Equal("BOLT", PRDInfoList.GetPRDInfoListByPrNo("PO1-PR1").Single.ItemCode)
            Dim info = PRHInfoList.GetPRHInfo("PO1-PR1")
            Assert.Equal("Office", info.Description)
            Assert.Equal("2024-03-01", info.DateRequest)
            Dim fetched = PRH.GetBO("PO1-PR1")
            fetched.RequestedBy = "Ann"
            fetched.Save()
            Assert.Equal("Ann", PRHInfoList.GetMyReportDataset().Single.Select("PrNo = 'PO1-PR1'").Single()("RequestedBy"))
            PRH.DeletePRH("PO1-PR1")
            Assert.False(PRD.Exists(lineNo))
            Assert.Empty(PRDInfoList.GetPRDInfoListByPrNo("PO1-PR1"))
            Assert.Equal("", PRHInfoList.GetPRHInfo("PO1-PR1").ReqType)
        End Sub

        <Fact>
        Public Sub RQH_copies_its_requisition_lines_and_is_listed_by_requisition_and_by_query()
            For Each rfq In RQHInfoList.GetRQHInfoListByPrNo("PO1-PR2").ToList
                RQH.DeleteRQH(rfq.RfqNo)
            Next
            If PRH.Exists("PO1-PR2") Then PRH.DeletePRH("PO1-PR2")
            EnsureRequisitionType()
            Dim requisition = PRH.NewPRH("PO1-PR2")
            requisition.ReqType = "PO1T"
            requisition.Save()
            For Each item In {"NUT", "BOLT"}
                Dim line = PRD.NewPRD(0)
                line.PrNo = "PO1-PR2"
                line.ItemCode = item
                line.Quantity = 3
                line.Val0 = "Red"
                line.Save()
            Next
            Dim rfq1 = RQH.NewBO("PO1-RFQ1")
            Assert.False(rfq1.IsValid)
            rfq1.PrNo = "PO1-PR2"
            rfq1.Vendor = "ACME"
            rfq1.Save()
            Assert.Equal(2, rfq1.CopyRQD_From_PRH())
            Dim copied = RQDInfoList.GetRQDInfoListByRfqNo("PO1-RFQ1")
            Assert.Equal({"BOLT", "NUT"}, copied.Select(Function(l) l.ItemCode).OrderBy(Function(c) c).ToArray)
            Assert.All(copied, Sub(l) Assert.Equal("Red", l.Val0))
            Dim quoted = RQD.GetBO(copied(0).LineNo.ToString)
            quoted.UnitPrice = 5
            quoted.Save()
            Assert.Equal(15D, RQD.GetRQD(copied(0).LineNo).TxnAmount)
            Assert.Equal("ACME", RQHInfoList.GetRQHInfoListByPrNo("PO1-PR2").Single.Description)
            Call New RFMSCRepository("QD").SaveToRepositoryWithLookup("PO1-RFQ", "SELECT RFQ_NO FROM velvatix_RQH WHERE DTB='PO1' AND VENDOR='ACME'")
            Assert.Equal("PO1-RFQ1", RQHInfoList.GetRQHInfoListByQD(SQLBuilder.QD.GetQD("PO1-RFQ")).Single.RfqNo)
            RQH.DeleteRQH("PO1-RFQ1")
            Assert.Empty(RQDInfoList.GetRQDInfoListByRfqNo("PO1-RFQ1"))
            Assert.Empty(RQHInfoList.GetRQHInfoListByPrNo("PO1-PR2"))
            PRH.DeletePRH("PO1-PR2")
        End Sub

        <Fact>
        Public Sub POH_imported_with_its_lines_totalled_posted_and_moved_from_draft_to_released_to_issued()
            ClearOrders()
            EnsureDefinition()
            POBD.NewPeriod("2024005")
            Dim orders = POH.ImportFromDataTable(OrderTable("PO1"), LineTable())
            Assert.Equal(2, orders.Single.Lines.Count)
            Assert.Equal({"PO1-1"}, orders.PostRevision(False))
            Dim po = POH.GetPOH("PO1-1")
            Assert.Equal(POHStatus.Draft, po.Status)
            Assert.Equal(5D, po.OrderQty)
            Assert.Equal(15.5D, po.OrderVal)
            Assert.Equal("2024005", po.OrderPrd)
            Assert.Equal("POFORM", po.TransTypeInfo.PoFormat)
            Dim report = velvatix.BO.PO.DatasetFactory.GetPODataset("PO1-1")
            Assert.Equal("ACME", report(0).Rows.Cast(Of DataRow).Single()("SUPP_CODE"))
            Assert.Equal({"1", "2"}, report(1).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TRANS_LINE"))).ToArray)
            Assert.Throws(Of LanletecException)(Sub() POStateMachine.IssuePO(po))
            POStateMachine.ReleasePO(po)
            Assert.Throws(Of LanletecException)(Sub() POStateMachine.ReleasePO(po))
            POStateMachine.IssuePO(POH.GetPOH("PO1-1"))
            Dim info = POHInfoList.GetByOrderRef("PO1-1").Single
            Assert.Equal(POHStatus.Issued, info.Status)
            Assert.Equal("POFORM", info.GetTransTypeInfo.PoFormat)
            Assert.Throws(Of LanletecException)(Function() POH.ImportFromDataTable(OrderTable("PO1"), LineTable()).PostRevision(False))
            POH.ImportFromDataTable(OrderTable("PO1"), LineTable()).PostRevision(True)
            Assert.Equal(2, velvatix.BO.PO.DatasetFactory.GetPODataset("PO1-1")(1).Rows.Count)
            Assert.Empty(POHInfoList.EmptyList)
        End Sub

        <Fact>
        Public Sub POH_import_of_an_undefined_transaction_type_posts_nothing_and_queries_find_orders()
            ClearOrders()
            EnsureDefinition()
            Dim orders = POH.ImportFromDataTable(OrderTable("NOPD"), LineTable())
            Assert.False(orders.Single.IsValid)
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() orders.PostRevision(True))
            Assert.False(POH.Exists("PO1-1"))
            POH.ImportFromDataTable(OrderTable("PO1"), Nothing).PostRevision(False)
            Call New RFMSCRepository("QD").SaveToRepositoryWithLookup("PO1-PO", "SELECT ORDER_REF FROM velvatix_POH WHERE DTB='PO1' AND SUPP_CODE='ACME'")
            Dim query = SQLBuilder.QD.GetQD("PO1-PO")
            Assert.Equal("PO1-1", POHInfoList.GetByQD(query).Single.OrderRef)
            Assert.Equal(0, velvatix.BO.PO.DatasetFactory.GetPODataset(query)(1).Rows.Count)
            Assert.Throws(Of LanletecException)(Sub() POBD.NewPeriod(""))
        End Sub

        <Fact>
        Public Sub POH_read_from_a_workbook_one_order_for_each_reference_with_its_rows_as_lines()
            ClearOrders()
            EnsureDefinition()
            Dim xls As New XlsFile(True)
            Dim cells = {New Object() {"PO1-1", "PO1", "NUT", 3, 2.5}, New Object() {"PO1-1", "PO1", "BOLT", 2, 4}, New Object() {"PO1-2", "PO1", "WASHER", 9, 1}}
            For r = 0 To 2
                For c = 0 To 4
                    xls.SetCellValue(1, r + 2, c + 1, cells(r)(c))
                Next
            Next
            Dim column = 1
            For Each field In {"OrderRef", "TransType", "ItemCode", "PurchQty", "BaseCost"}
                xls.SetNamedRange(New TXlsNamedRange("map_" & field, 1, 2, column, 4, column, String.Empty))
                column += 1
            Next
            Dim file = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PO1-orders.xls")
            xls.Save(file)
            Dim orders = POH.ImportFromExcelFile(file)
            Assert.Equal({2, 1}, orders.Select(Function(o) o.Lines.Count).ToArray)
            Assert.Equal({"PO1-1", "PO1-2"}, orders.PostRevision(False))
            Assert.Equal(15.5D, POH.GetPOH("PO1-1").OrderVal)
        End Sub

        Private Shared Function OrderTable(transType As String) As DataTable
            Dim master As New DataTable("POH")
            master.Columns.Add("ORDER_REF")
            master.Columns.Add("SuppCode")
            master.Columns.Add("TRANS_TYPE")
            master.Rows.Add("PO1-1", "ACME", transType)
            Return master
        End Function

        Private Shared Function LineTable() As DataTable
            Dim detail As New DataTable("POI")
            For Each name In {"OrderRef", "ItemCode", "PURCH_QTY", "BaseCost"}
                detail.Columns.Add(name)
            Next
            detail.Rows.Add("PO1-1", "NUT", "3", "2.5")
            detail.Rows.Add("PO1-1", "BOLT", "2", "4")
            detail.Rows.Add("PO1-2", "WASHER", "9", "1")
            Return detail
        End Function

        Private Shared Sub ClearOrders()
            SQLCommander.RunInsertUpdate("DELETE FROM velvatix_POI WHERE DTB='PO1'", "")
            SQLCommander.RunInsertUpdate("DELETE FROM velvatix_POH WHERE DTB='PO1'", "")
        End Sub

        Private Shared Sub EnsureDefinition()
            If PD.Exists("PO1") Then PD.DeletePD("PO1")
            Dim definition = PD.NewPD("PO1")
            definition.PoFormat = "POFORM"
            definition.Save()
        End Sub

        Private Shared Sub EnsureRequisitionType()
            If PRT.Exists("PO1T") Then PRT.DeletePRT("PO1T")
            Dim type = PRT.NewPRT("PO1T")
            type.PrVal0 = "Colour"
            type.VCriteria1 = "Quality"
            type.Save()
        End Sub

    End Class
End Namespace
