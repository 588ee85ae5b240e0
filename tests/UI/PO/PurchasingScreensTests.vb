Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PO
Imports velvatix.Tests.Helper
Imports velvatix.UI.PO

Namespace UI.PO
    ''' <summary>
    ''' The purchasing screens opened by their codes (entity UPO): the definitions kept, a
    ''' requisition made and quoted for with its lines, an order released through the inquiry, and
    ''' the rules refusing what they must.
    ''' </summary>
    Public Class PurchasingScreensTests
        Implements IDisposable

        Private Const Entity As String = "UPO"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub Requisition_type_screen_adds_finds_changes_and_deletes()
            If PRT.Exists("UPOT") Then PRT.DeletePRT("UPOT")
            Dim s = Screen.Open("PRT")
            s.Run("Create")
            s.Type("PrTypeKryptonTextBox", "UPOT")
            s.Commit()
            s.Type("DescriptnKryptonTextBox", "Stationery")
            s.Type("PrVal0KryptonTextBox", "Colour")
            s.Commit()
            Assert.Equal("Colour", PRTInfoList.GetPRTInfo("UPOT").PrVal0)

            s.Run("Examine")
            s.Type("PrTypeKryptonTextBox", "UPOT")
            s.Commit()
            Assert.Equal("Stationery", s.Find(Of Gizmox.WebGUI.Forms.TextBox)("DescriptnKryptonTextBox").Text)
            s.Run("Amend")
            s.Type("DescriptnKryptonTextBox", "Office")
            s.Commit()
            Assert.Equal("Office", PRT.GetPRT("UPOT").Descriptn)

            Screen.Answer(True)
            s.Run("Delete")
            s.Type("PrTypeKryptonTextBox", "UPOT")
            s.Commit()
            Assert.False(PRT.Exists("UPOT"))
        End Sub

        <Fact>
        Public Sub Item_supplier_and_purchase_definition_screens_keep_their_records()
            If ITS.Exists("UPO-NUT", "1") Then ITS.DeleteITS("UPO-NUT", "1")
            Dim suppliers = Screen.Open("ITS")
            suppliers.Run("Create")
            suppliers.Type("ItemCodeKryptonTextBox", "UPO-NUT")
            suppliers.Type("RankingKryptonTextBox", "1")
            suppliers.Commit()
            suppliers.Type("SupplierKryptonTextBox", "ACME")
            suppliers.Type("PurchCostKryptonTextBox", "2.5")
            suppliers.Commit()
            Assert.Equal(2.5D, ITS.GetITS("UPO-NUT", "1").PurchCost)

            If PD.Exists("UPOP") Then PD.DeletePD("UPOP")
            Dim definitions = Screen.Open("PD")
            definitions.Run("Create")
            definitions.Type("TransTypeTextBox", "UPOP")
            definitions.Commit()
            definitions.Type("DescriptnTextBox", "Local purchases")
            definitions.Type("PoFormatTextBox", "POFORM")
            definitions.Commit()
            Assert.Equal("POFORM", PDInfoList.GetPDInfo("UPOP").PoFormat)
        End Sub

        <Fact>
        Public Sub A_requisition_made_on_its_screen_is_quoted_for_with_its_lines()
            If PRH.Exists("UPO-PR1") Then PRH.DeletePRH("UPO-PR1")
            If Not PRT.Exists("UPOR") Then PRT.NewPRT("UPOR").Save()
            If RQH.Exists("UPO-RFQ1") Then RQH.DeleteRQH("UPO-RFQ1")
            Dim requisitions = Screen.Open("PRH")
            requisitions.Run("Create")
            requisitions.Type("PrNoKryptonTextBox", "UPO-PR1")
            requisitions.Commit()
            requisitions.Type("RequestedByKryptonTextBox", "Mai")
            requisitions.Type("ReqTypeKryptonTextBox", "NOPE")
            requisitions.Commit()
            Assert.Contains("'NOPE' is not defined", requisitions.RuleOf("ReqTypeKryptonTextBox"))
            Assert.False(PRH.Exists("UPO-PR1"))
            requisitions.Type("ReqTypeKryptonTextBox", "UPOR")
            requisitions.Commit()
            Assert.Equal("Mai", PRHInfoList.GetPRHInfo("UPO-PR1").RequestedBy)
            For Each item In {"NUT", "BOLT"}
                Dim line = PRD.NewPRD(0)
                line.PrNo = "UPO-PR1"
                line.ItemCode = item
                line.Quantity = 2
                line.Save()
            Next

            ' The requisition's quotations open in their own window, for this requisition.
            Dim shown As String = Nothing
            Screen.NextWindow(Of RQHQUI)(Sub(q) shown = q.ExtendedDescriptn)
            requisitions.Run("RQH")
            Assert.Contains("UPO-PR1", shown)

            Dim quotations = Screen.Open("RQH")
            quotations.Pick("Select", "UPO-PR1")
            quotations.Run("Create")
            quotations.Type("RfqNoKryptonTextBox", "UPO-RFQ1")
            quotations.Commit()
            quotations.Type("VendorKryptonTextBox", "ACME")
            quotations.Commit()
            Assert.Equal("UPO-PR1", RQH.GetRQH("UPO-RFQ1").PrNo)
            quotations.Run("Create.FromTemplate")
            Assert.Equal({"BOLT", "NUT"}, RQDInfoList.GetRQDInfoListByRfqNo("UPO-RFQ1").Select(Function(l) l.ItemCode).OrderBy(Function(c) c).ToArray)
        End Sub

        <Fact>
        Public Sub A_requisition_workbook_uploaded_on_the_import_is_posted_with_its_lines()
            If PRH.Exists("UPO-PR9") Then PRH.DeletePRH("UPO-PR9")
            If Not PRT.Exists("UPOR") Then PRT.NewPRT("UPOR").Save()
            ' The user's workbook: a mapping name a column, a row a line of the requisition.
            Dim book As New FlexCel.XlsAdapter.XlsFile(True)
            Dim columns = {({"PrNo", "UPO-PR9", "UPO-PR9"}), ({"ReqType", "UPOR", "UPOR"}), ({"ItemCode", "NUT", "BOLT"})}
            For c = 1 To columns.Length
                For r = 2 To 3
                    book.SetCellValue(1, r, c, columns(c - 1)(r - 1))
                Next
                book.SetNamedRange(New FlexCel.Core.TXlsNamedRange("map_" & columns(c - 1)(0), 1, 2, c, 3, c, String.Empty))
            Next
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "upo_requisitions.xls")
            book.Save(file)

            Dim importing = Screen.Open("PRHI")
            PartScreens.UploadNext(file)
            importing.Run("Import")
            importing.Run("Post")
            Assert.Equal("UPOR", PRH.GetPRH("UPO-PR9").ReqType)
            Assert.Equal({"BOLT", "NUT"}, PRDInfoList.GetPRDInfoListByPrNo("UPO-PR9").Select(Function(l) l.ItemCode).OrderBy(Function(i) i))
        End Sub

        <Fact>
        Public Sub Lines_and_quotations_wait_for_their_requisition()
            Dim lines = Screen.Open("PRD")
            lines.Run("Query")
            Assert.Equal("Please select an PR first. (Command S)", lines.Message)
            Dim quotations = Screen.Open("RQH")
            quotations.Run("Query")
            Assert.Equal("Please select an PR first. (Command S)", quotations.Message)
        End Sub

        <Fact>
        Public Sub An_imported_order_is_listed_and_released_on_the_inquiry_once()
            SQLCommander.RunInsertUpdate("DELETE FROM velvatix_POI WHERE DTB='UPO'", "")
            SQLCommander.RunInsertUpdate("DELETE FROM velvatix_POH WHERE DTB='UPO'", "")
            If Not PD.Exists("UPOP") Then PD.NewPD("UPOP").Save()
            POBD.NewPeriod("2024005")
            Dim master As New DataTable("POH")
            For Each name In {"ORDER_REF", "SuppCode", "TRANS_TYPE"}
                master.Columns.Add(name)
            Next
            master.Rows.Add("UPO-1", "ACME", "UPOP")
            Dim importing = Screen.Open("POI", bo:=New MasterDetailSet With {._master = master})
            importing.Run("Post")
            Assert.True(POH.Exists("UPO-1"))

            Dim listed As Integer
            Screen.NextWindow(Of PQUI)(Sub(q) listed = DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(q, "GridEX1").Rows.Count)
            Screen.Open("PL").Run("Extract")
            Assert.Equal(1, listed)

            Dim inquiry = Screen.Open("PQUI", "UPO-1")
            Screen.Answer(True)
            inquiry.Run("Release")
            Assert.Equal(POHStatus.Released, POH.GetPOH("UPO-1").Status)
            Assert.Contains("UPO-1", inquiry.Message)
            Screen.Answer(True)
            inquiry.Run("Release")
            Assert.Equal(POHStatus.Released, POH.GetPOH("UPO-1").Status)
            Assert.Contains("not", inquiry.Message)
        End Sub
    End Class
End Namespace
