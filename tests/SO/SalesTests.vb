Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.SO
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace SO
    ''' <summary>
    ''' Sales' business objects on the SQL Server stand-in, for entity PO1: definitions, orders and
    ''' their lines saved, fetched, changed and deleted, their numbering, totals and stored values,
    ''' and the order's moves.
    ''' </summary>
    Public Class SalesTests
        Implements IDisposable

        Private Const Entity As String = "PO1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            If Not SD.Exists("PO1S") Then
                Dim definition = SD.NewSD("PO1S")
                definition.SalesVolumeCode = 3
                definition.Save()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub SD_saved_fetched_changed_and_deleted_and_listed()
            If SD.Exists("PO1X") Then SD.DeleteSD("PO1X")
            Dim definition = SD.NewBO("PO1X")
            definition.Descriptn = "Retail"
            definition.HAnalM2 = True
            definition.Cal01Override = "Y"
            definition.Save()
            Dim fetched = SD.GetBO("PO1X")
            Assert.True(fetched.HAnalM2)
            fetched.EnterDelDueDate = "Y"
            fetched.Save()
            Dim info = SDInfoList.GetSDInfo("PO1X")
            Assert.Equal("Y", info.EnterDelDueDate)
            Assert.Equal("Y", info.Cal01Override)
            Assert.Equal("CAL_PO1X", String.Format("CAL_{0}", info))
            Dim copy = fetched.CloneSD("PO1Y")
            Assert.True(copy.IsNew)
            SD.DeleteSD("PO1X")
            Assert.False(SDInfoList.ContainsCode("PO1X"))
            Assert.Equal("", SDInfoList.GetSDInfo("PO1X").Descriptn)
        End Sub

        <Fact>
        Public Sub SOH_and_SOD_numbered_on_saving_totalled_stored_listed_and_deleted_with_their_lines()
            Dim order = SOH.NewSOH(String.Empty)
            order.TransCode = "NOSD"
            Assert.False(order.IsValid)
            order.TransCode = "PO1S"
            order.CustCode = "C1"
            order.OrderNo = "A-1"
            order.Save()
            Dim transRef = order.TransRef
            Assert.NotEqual("", transRef)
            Assert.True(SOH.Exists(transRef))
            For Each line In {New With {.Qty = 2D, .Price = 5D, .Volume = 7D}, New With {.Qty = 1D, .Price = 3D, .Volume = 4D}}
                ' The second line comes as the transfer-in dialog makes a new row's line.
                Dim item = If(line.Qty = 2D, SOD.NewSOD(transRef, String.Empty, Nothing), SOD.NewBO(transRef & ":-1"))
                item.SaleQty = line.Qty
                item.UnitSale = line.Price
                item.Value3 = line.Volume
                item.Value20 = 1
                item.Save()
            Next
            Assert.True(SOD.KeyDuplicated(transRef, "2"))
            Dim header = SOHInfoList.GetSOHInfo_Direct(transRef)
            Assert.Equal(2, header.Lines)
            Assert.Equal(13D, header.OrderValue)
            Assert.Equal(11D, SQLCommander.GetScalarDecimal("SELECT SUM(VALUE_3) FROM velvatix_SO_DETPO1 WHERE TRANS_REF='" & transRef & "' AND REC_TYPE='O'", ""))
            Dim first = SOD.GetBO(transRef & ":1")
            Assert.Equal(7D, first.GetDisplayValue(3))
            Assert.Equal(1D, first.GetDisplayValue(20))
            Assert.Equal(0D, first.GetDisplayValue(21))
            Assert.Equal("C1", first.GetOrderHeader.CustCode)
            Assert.Equal(3, first.GetTransType.SalesVolumeCode)
            first.Value3 = 8
            first.Save()
            Assert.Equal(8D, SODInfoList.GetSODInfoList_ByRef(transRef).First.Value3)
            Dim report = SOH.GetSOH(transRef).GetMyReportDataset
            Assert.Equal(13D, CDec(report(0).Rows(0)("OrderValue")))
            Assert.Equal(2, report(1).Rows.Count)
            Dim file = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PO1-SOD.xml")
            Assert.Equal(2, SODInfoList.TransferOut(transRef, String.Empty, file))
            SOD.DeleteSOD(transRef, "2")
            Assert.Equal(1, SOHInfoList.GetSOHInfoList.Single(Function(o) o.TransRef = transRef).Lines)
            SOH.DeleteSOH(transRef)
            Assert.Empty(SODInfoList.GetSODInfoList_ByRef(transRef))
            Assert.Equal(0D, SQLCommander.GetScalarDecimal("SELECT COUNT(*) FROM velvatix_SO_DETPO1 WHERE TRANS_REF='" & transRef & "'", ""))
            Assert.Equal("", SOHInfoList.GetSOHInfo_Direct(transRef).TransRef)
        End Sub

        <Fact>
        Public Sub SO_StateMachine_verifies_releases_and_rejects_and_closes_orders_to_changes()
            Dim order = NewOrder()
            SO_StateMachine.CheckBeforeAmendingSO(order)
            SO_StateMachine.VerifySO(order)
            Dim info = SOHInfoList.GetSOHInfo_Direct(order.TransRef)
            Assert.Equal("Verified", info.Status)
            Assert.Throws(Of LanletecException)(Sub() SO_StateMachine.CheckBeforeAmendingSO(info))
            Assert.Throws(Of LanletecException)(Sub() SO_StateMachine.VerifySO(info))
            Assert.Throws(Of LanletecException)(Sub() SO_StateMachine.CheckBeforeDeleteSO(info))
            SO_StateMachine.ReleaseSO(info)
            Dim released = SOH.GetSOH(order.TransRef)
            Assert.Equal("Released", released.Status)
            Assert.Throws(Of LanletecException)(Sub() SO_StateMachine.RejectSO(released))
            Assert.Throws(Of LanletecException)(Sub() SO_StateMachine.ReleaseSO(released))
            Dim other = NewOrder()
            SO_StateMachine.RejectSO(SOHInfoList.GetSOHInfo_Direct(other.TransRef))
            Dim rejected = SOH.GetSOH(other.TransRef)
            Assert.Equal("Reject", rejected.Status)
            SO_StateMachine.CheckBeforeDeleteSO(rejected)
            SOH.DeleteSOH(other.TransRef)
            SOH.DeleteSOH(order.TransRef)
        End Sub

        <Fact>
        Public Sub SOH_imported_with_its_lines_posted_once_and_locked_for_one_user()
            If SOH.Exists("PO1-S1") Then SOH.DeleteSOH("PO1-S1")
            Dim master As New DataTable
            master.Columns.Add("TRANS_REF")
            master.Columns.Add("TransCode")
            master.Rows.Add("PO1-S1", "PO1S")
            Dim detail As New DataTable
            For Each name In {"TransRef", "ITEM_CODE", "SaleQty", "UnitSale"}
                detail.Columns.Add(name)
            Next
            detail.Rows.Add("PO1-S1", "NUT", "4", "2")
            detail.Rows.Add("PO1-S1", "BOLT", "1", "1")
            Assert.Equal({"PO1-S1"}, SOH.ImportFromDataTable(master, detail).PostRevision(False))
            Assert.Equal(9D, SOHInfoList.GetSOHInfo_Direct("PO1-S1").OrderValue)
            Assert.Throws(Of LanletecException)(Function() SOH.ImportFromDataTable(master, detail).PostRevision(False))
            Dim order = SOH.GetBO("PO1-S1")
            LOCK.UnLock(order)
            Assert.True(order.LockMe)
            Assert.True(SOHInfoList.GetSOHInfo_Direct("PO1-S1").isLocked)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("OTHER"), {})
            Assert.False(order.LockMe)
            Assert.Contains("TESTER", order.LockingMessage)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            LOCK.UnLock(order)
            Assert.False(order.isLocked)
            SOH.DeleteSOH("PO1-S1")
        End Sub

        Private Shared Function NewOrder() As SOH
            Dim order = SOH.NewSOH(String.Empty)
            order.TransCode = "PO1S"
            Return order.Save()
        End Function

    End Class
End Namespace
