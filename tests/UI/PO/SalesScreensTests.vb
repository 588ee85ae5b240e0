Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.SO
Imports velvatix.Tests.Helper

Namespace UI.PO
    ''' <summary>
    ''' The sales screens opened by their codes (entity UPO): an order made with its lines, the
    ''' customer's credit limit holding a line back until the override is confirmed, and a released
    ''' order closed to changes.
    ''' </summary>
    Public Class SalesScreensTests
        Implements IDisposable

        Private Const Entity As String = "UPO"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            If Not SD.Exists("UPOS") Then
                Dim definition = SD.NewSD("UPOS")
                definition.SalesVolumeCode = 3
                definition.Save()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        Private Shared Function NewOrder(customer As String, Optional type As String = "UPOS") As String
            Dim order = SOH.NewSOH(String.Empty)
            order.TransCode = type
            order.CustCode = customer
            Return order.Save().TransRef
        End Function

        Private Shared Sub Client(code As String, block As Boolean, limit As Decimal)
            Global.velvatix.Tests.LA.Ledger.Address(code, "1 Harbour Road")
            Global.velvatix.Tests.LA.Ledger.Account("UPO1311", "Receivable UPO")
            If Global.velvatix.BO.LA.CL.KeyDuplicated(code) Then Global.velvatix.BO.LA.CL.DeleteCL(code)
            Dim item = Global.velvatix.BO.LA.CL.NewCL(code)
            item.AccntCode = "UPO1311"
            item.CredLimBlock = block
            item.CreditLimit = limit
            item.Save()
            Global.velvatix.BO.LA.CLInfoList.InvalidateCache()
        End Sub

        <Fact>
        Public Sub A_sales_order_is_made_on_its_screen_and_given_lines()
            Dim orders = Screen.Open("SOH")
            orders.Run("Create")
            orders.Commit()
            orders.Type("TransCodeKryptonTextBox", "NOSD")
            orders.Commit()
            Assert.NotEqual("", orders.Message)
            orders.Type("TransCodeKryptonTextBox", "UPOS")
            orders.Type("CustCodeKryptonTextBox", "UPO-A")
            orders.Type("OrderNoKryptonTextBox", "A-7")
            orders.Commit()
            Dim transRef = SOHInfoList.GetSOHInfoList.Single(Function(o) o.OrderNo = "A-7").TransRef

            Dim lines = Screen.Open("SOD", transRef)
            lines.Run("Create")
            lines.Commit()
            lines.Type("ItemCodeKryptonTextBox", "NUT")
            lines.Type("SaleQtyKryptonTextBox", "3")
            lines.Type("UnitSaleKryptonTextBox", "2")
            lines.Commit()
            Dim line = SODInfoList.GetSODInfoList_ByRef(transRef).Single
            Assert.Equal("NUT", line.ItemCode)
            Assert.Equal(3D, line.SaleQty)
            SOH.DeleteSOH(transRef)
        End Sub

        <Fact>
        Public Sub A_line_over_the_credit_limit_is_saved_only_once_the_override_is_confirmed()
            Client("UPO-B", True, 100)
            Dim transRef = NewOrder("UPO-B")
            Dim lines = Screen.Open("SOD", transRef)
            lines.Run("Create")
            lines.Commit()
            lines.Type("ItemCodeKryptonTextBox", "NUT")
            lines.Type("Value3KryptonTextBox", "150")
            Screen.Answer(False)
            lines.Commit()
            Assert.Contains("Over Credit Limit", lines.Message)
            Assert.Empty(SODInfoList.GetSODInfoList_ByRef(transRef))
            Screen.Answer(True)
            lines.Commit()
            Assert.Equal(150D, SODInfoList.GetSODInfoList_ByRef(transRef).Single.Value3)

            ' Within the limit no confirmation is asked.
            Client("UPO-B", True, 1000)
            lines.Run("Create")
            lines.Commit()
            lines.Type("ItemCodeKryptonTextBox", "BOLT")
            lines.Type("Value3KryptonTextBox", "150")
            lines.Commit()
            Assert.Equal(2, SODInfoList.GetSODInfoList_ByRef(transRef).Count)
            SOH.DeleteSOH(transRef)
        End Sub

        <Fact>
        Public Sub A_line_over_the_credit_limit_on_the_twentieth_value_asks_for_the_override()
            If Not SD.Exists("UPOT") Then
                Dim definition = SD.NewSD("UPOT")
                definition.SalesVolumeCode = 20
                definition.Save()
            End If
            Client("UPO-C", True, 200)
            Dim transRef = NewOrder("UPO-C", "UPOT")
            Try
                Dim lines = Screen.Open("SOD", transRef)
                For Each value In {"150", "100"}
                    lines.Run("Create")
                    lines.Commit()
                    lines.Type("ItemCodeKryptonTextBox", "NUT")
                    lines.Type("Value20KryptonTextBox", value)
                    If value = "100" Then Screen.Answer(False)
                    lines.Commit()
                Next
                ' The saved 150 and the new 100 make 250, over the limit of 200.
                Assert.Contains("Over Credit Limit", lines.Message)
                Assert.Equal(150D, SODInfoList.GetSODInfoList_ByRef(transRef).Single.Value20)
            Finally
                SOH.DeleteSOH(transRef)
            End Try
        End Sub

        <Fact>
        Public Sub An_order_handed_to_the_import_is_posted_with_its_lines()
            If SOH.Exists("UPO-SO9") Then SOH.DeleteSOH("UPO-SO9")
            Dim lines As New DataTable("SOD")
            For Each name In {"TransRef", "TransCode", "CustCode", "ItemCode"}
                lines.Columns.Add(name)
            Next
            lines.Rows.Add("UPO-SO9", "UPOS", "UPO-A", "NUT")
            lines.Rows.Add("UPO-SO9", "UPOS", "UPO-A", "BOLT")
            Dim importing = Screen.Open("SOI", bo:=New MasterDetailSet With {._master = lines, ._detail = lines})
            importing.Run("Post")
            Assert.Equal("UPO-A", SOH.GetSOH("UPO-SO9").CustCode)
            Assert.Equal({"BOLT", "NUT"}, SODInfoList.GetSODInfoList_ByRef("UPO-SO9").Select(Function(l) l.ItemCode).OrderBy(Function(i) i))
        End Sub

        <Fact>
        Public Sub The_sales_inquiry_selection_wants_a_filter_before_extracting()
            Dim selection = Screen.Open("SOS")
            selection.Run("Extract")
            Assert.Equal("You need to specify filter criteria first", selection.Message)
        End Sub

        <Fact>
        Public Sub A_released_order_refuses_changes_to_its_lines()
            Dim transRef = NewOrder("UPO-A")
            Dim order = Screen.Open("SOH", transRef)
            order.Run("Release")
            Assert.Equal("Released", SOHInfoList.GetSOHInfo_Direct(transRef).Status)
            Dim lines = Screen.Open("SOD", transRef)
            lines.Run("Create")
            lines.Commit()
            Assert.NotEqual("", lines.Message)
            Assert.Empty(SODInfoList.GetSODInfoList_ByRef(transRef))
        End Sub
    End Class
End Namespace
