Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PB
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.PB

Namespace PI
    ''' <summary>
    ''' The stock movements of velvatix.BO.PI on the SQL Server stand-in, entity PI1: settings and
    ''' movement definitions saved and read back, then movements held and posted, the posted rows
    ''' amended, split and listed, and the item balances they keep. Each test starts without
    ''' movements or balances.
    ''' </summary>
    Public Class MovementTests
        Implements IDisposable

        Private Const Entity As String = ItemMasterTests.Entity
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            MasterData.Ensure()
            For Each table In {"velvatix_PI_ME", "velvatix_PI_MH", "velvatix_PI_MHL", "velvatix_PB_IB", "velvatix_PI_AST"}
                ItemMasterTests.Execute("DELETE FROM " & table & " WHERE DTB=@p0", Entity)
            Next
            IBInfoList.InvalidateCache()
            MQSelector.InvalidateCache()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Function NewMovement(movementType As String, reference As String) As M
            Dim movement = M.NewM()
            movement.MvmntType = movementType
            movement.MvmntRef = reference
            movement.Period = "2024005"
            Return movement
        End Function

        Private Shared Function AddLine(movement As M, item As String, location As String, quantity As Decimal, Optional cost As Decimal = 0, Optional toLocation As String = "") As MLine
            Dim line = movement.Mlines.AddNew()
            line.ItemCode = item
            line.Location = location
            line.ToLocation = toLocation
            line.Quantity = quantity
            line.Cost = cost
            Return line
        End Function

        Private Shared Function Post(movementType As String, reference As String, item As String, location As String, quantity As Decimal, Optional cost As Decimal = 0, Optional toLocation As String = "") As Integer
            Dim movement = NewMovement(movementType, reference)
            AddLine(movement, item, location, quantity, cost, toLocation)
            Return movement.Post()
        End Function

        Private Shared Function Balance(item As String, location As String) As IB
            Return IB.GetIB(item, location)
        End Function

        ''' <summary>Runs the test with the settings changed, and puts them back afterwards.</summary>
        Private Shared Sub WithSettings(change As System.Action(Of BD), test As System.Action)
            Dim settings = BD.GetBD()
            change(settings)
            settings.Save()
            Try
                test()
            Finally
                BD.DeleteBD()
                BD.NewBD().Save()
            End Try
        End Sub

        <Fact>
        Public Sub BD_saved_fetched_changed_deleted_and_cached()
            BD.DeleteBD()
            Assert.False(BD.Exists())
            Dim settings = BD.NewBD()
            Assert.True(settings.LedgerPost_Manual)
            settings.CurrentPeriod = "2024005"
            settings.LockBalance = True
            settings.LedgerPost_Immediately = True
            settings.Save()
            Assert.Throws(Of LanletecException)(Function() BD.NewBD())
            Dim fetched = BD.GetBD()
            Assert.True(fetched.LedgerPost_Immediately)
            Assert.False(fetched.LedgerPost_Manual)
            Assert.True(BDInfo.GetBDInfo.LockBalance)
            fetched.LedgerHold_Immediately = True
            fetched.FromPeriod = "2024006"
            fetched.ToPeriod = "2024003"
            Assert.False(fetched.IsValid)
            fetched.ToPeriod = "2024012"
            fetched.Save()
            Assert.True(BD.GetBD().LedgerHold_Immediately)
            Assert.False(BD.GetBD().LedgerPost_Immediately)
            Assert.Equal(New SmartPeriod("2024005").Text, M.NewM().Period)
            BD.DeleteBD()
            Assert.False(BDInfo.GetBDInfo.LockBalance)
            BD.NewBD().Save()
        End Sub

        <Fact>
        Public Sub MD_and_MDD_saved_fetched_changed_deleted_and_listed()
            If MDD.KeyDuplicated("DX") Then MDD.DeleteMDD("DX")
            If MD.KeyDuplicated("MX") Then MD.DeleteMD("MX")
            Dim document = MDD.NewMDD("DX")
            document.IcexMovDesc1 = "Supplier"
            document.IcexDoc1 = "Delivery note"
            document.Save()
            Dim definition = MD.NewBO("MX")
            definition.Descriptn = "Goods received"
            definition.Rit = "X"
            Assert.False(definition.IsValid)
            definition.Rit = "R"
            definition.MddCode = "DX"
            definition.AnalM3 = "Y"
            definition.Cost1Ctrl = "I"
            definition.Cost2Ctrl = "D"
            definition.Save()
            Dim fetched = MD.GetMD("MX")
            fetched.PhBalance = True
            fetched.Save()
            Dim info = MDInfoList.GetMDinfo("MX")
            Assert.True(info.PhBalance)
            Assert.Equal("Supplier", info.GetMddInfo.IcexMovDesc1)
            Assert.True(info.NeedM("M3"))
            Assert.False(info.NeedM("M4"))
            Assert.Throws(Of ArgumentException)(Function() info.NeedM("M10"))
            Assert.True(info.isVisibleCost AndAlso info.isCostInput)
            Assert.True(info.isVisibleCost2 AndAlso Not info.isCost2Input)
            Assert.False(info.isVisibleCost3)
            Assert.Equal(String.Empty, MDInfoList.GetMDinfo("NONE").Descriptn)
            MD.DeleteMD("MX")
            MDD.DeleteMDD("DX")
            Assert.False(MD.Exists("MX") OrElse MDD.Exists("DX"))
        End Sub

        <Fact>
        Public Sub MP_saved_and_presets_the_new_lines_of_its_type()
            If MP.KeyDuplicated("ISS") Then MP.DeleteMP("ISS")
            Assert.False(MP.NewMP("NONE").IsValid)
            Dim presets = MP.NewBO("ISS")
            presets.Location = "L2"
            presets.Cost1 = 9
            presets.AnalM1 = "CC1"
            presets.Save()
            Dim fetched = MP.GetMP("ISS")
            fetched.Quantity = 3
            fetched.Save()
            Dim movement = NewMovement("ISS", "P1")
            Dim line = AddLine(movement, "PI-A", "L1", 1)
            MPInfoList.GetMPInfo("ISS").ApplyPreset(line)
            Assert.Equal("L2", line.Location)
            Assert.Equal(3D, line.Quantity)
            Assert.Equal(27D, line.TxnAmount)
            Assert.Equal("CC1", line.AnalM1)
            MPInfoList.GetMPInfo("RCV").ApplyPreset(line)
            Assert.Equal("L2", line.Location)
            MP.DeleteMP("ISS")
            Assert.False(MP.Exists("ISS"))
        End Sub

        <Fact>
        Public Sub New_lines_take_the_movement_and_the_line_before_and_copies_are_numbered_after_the_last()
            Dim movement = NewMovement("TRF", "N1")
            movement.AnalM2 = "A2"
            Dim first = AddLine(movement, "PI-A", "L1", 4, 0, "L2")
            movement.Mlines.PrevLine = first
            Dim second = movement.Mlines.AddNew()
            Assert.Equal(2, second.BatchLine)
            Assert.Equal("N1", second.MvmntRef)
            Assert.Equal("A2", second.AnalM2)
            Assert.Equal("L2", second.ToLocation)
            Assert.Equal(-4D, first.SQuantity)
            Dim copy = first.CloneLine()
            Assert.Equal(3, copy.BatchLine)
            Assert.Equal(1, movement.Mlines.IndexOf(copy))
            Assert.Equal("TRF#N1", copy.Get_DOL_Reference)
        End Sub

        <Fact>
        Public Sub Posting_writes_the_rows_and_keeps_the_balances_and_costs()
            Dim batch = Post("RCV", "G1", "PI-A", "L1", 10, 2)
            Post("RCV", "G2", "PI-A", "L1", 10, 4)
            Assert.Equal(20D, Balance("PI-A", "L1").Physical)
            Assert.Equal(3D, Balance("PI-A", "L1").AveCost)
            Assert.Equal(4D, Balance("PI-A", "L1").LatCost)
            ' A transfer without cost is valued at the average cost and posts two rows.
            Post("TRF", "T1", "PI-A", "L1", 5, 0, "L2")
            Dim rows = IAList.GetIAListByMvmntRef("T1")
            Assert.Equal({-5D, 5D}, rows.Select(Function(row) row.Quantity))
            Assert.Equal({-15D, 15D}, rows.Select(Function(row) row.MvmntValue))
            Assert.Equal({5D, 0D}, rows.Select(Function(row) row.Issued))
            Assert.Equal(15D, Balance("PI-A", "L1").Physical)
            Assert.Equal(3D, Balance("PI-A", "L1").AveCost)
            Assert.Equal(5D, Balance("PI-A", "L2").Physical)
            Dim receipt = IAList.GetIAListByMvmntRef("G1").Single()
            Assert.Equal(batch.ToString, receipt.BatchNo)
            Assert.Equal(2.5D, receipt.StdCost)
            Assert.Equal(25D, receipt.StdValue)
            ' Only the order type changes the on-order balance.
            Post("ORD", "O1", "PI-A", "L1", 7, 1)
            Assert.Equal(7D, Balance("PI-A", "L1").OnOrder)
            Assert.Equal(15D, Balance("PI-A", "L1").Physical)
        End Sub

        <Fact>
        Public Sub Held_movement_is_listed_fetched_held_again_and_posted_under_its_batch()
            Dim movement = NewMovement("RCV", "H1")
            AddLine(movement, "PI-A", "L1", 2, 1)
            AddLine(movement, "PI-A", "L1", 0)
            Dim batch = movement.Hold()
            Dim held = MInfoList.GetHeldMovements.Single()
            Assert.Equal(batch.ToString, held.BatchNo)
            Assert.Equal(2, held.Lines)
            Assert.Equal("TESTER", held.HeldBy)
            ' The lines' rules read the item and location lists, which load on first use.
            IRInfoList.InvalidateCache()
            LOInfoList.InvalidateCache()
            MDInfoList.InvalidateCache()
            Dim fetched = M.GetHoldMovement(held.BatchNo)
            Assert.True(fetched.IsValid)
            Assert.Equal(2D, fetched.Mlines(0).Quantity)
            fetched.Mlines.RemoveAt(1)
            AddLine(fetched, "PI-C", "L2", 3, 1)
            Assert.Equal(batch, fetched.Hold())
            Assert.Equal(2, M.GetHoldMovement(held.BatchNo).Mlines.Count)
            Assert.Equal(batch, M.GetHoldMovement(held.BatchNo).Post())
            Assert.Empty(MInfoList.GetHeldMovements)
            Assert.Equal(3D, Balance("PI-C", "L2").Physical)
            Assert.Throws(Of LanletecException)(Function() M.GetHoldMovement(held.BatchNo))
            Dim other = NewMovement("RCV", "H2")
            AddLine(other, "PI-A", "L1", 1, 1)
            Assert.Equal(batch + 1, other.Hold())
            M.DeleteM(other.BatchNo)
            Assert.Empty(MInfoList.GetHeldMovements)
        End Sub

        <Fact>
        Public Sub Stock_shortage_is_reported_and_refused_while_balances_are_locked()
            Post("RCV", "S1", "PI-A", "L1", 3, 1)
            Dim movement = NewMovement("ISS", "S2")
            Dim line = AddLine(movement, "PI-A", "L1", 2)
            AddLine(movement, "PI-A", "L1", 2)
            Dim msg As String = String.Empty
            Assert.True(line.IsQuantityValid(msg))
            Assert.False(movement.IsQuantityValid(msg))
            Assert.Contains("PI-A", msg)
            Assert.True(MLine.CanOverrideInsufficientStock)
            WithSettings(Sub(settings) settings.LockBalance = True,
                         Sub()
                             Assert.False(MLine.CanOverrideInsufficientStock)
                             Assert.Throws(Of LanletecException)(Function() movement.Post())
                             Assert.Equal(3D, Balance("PI-A", "L1").Physical)
                         End Sub)
            movement.Post()
            Assert.Equal(-1D, Balance("PI-A", "L1").Physical)
        End Sub

        <Fact>
        Public Sub Line_rules_follow_the_type_the_item_and_the_settings()
            Dim movement = NewMovement("TRF", "V1")
            Dim line = AddLine(movement, "PI-A", "L1", 1.5D)
            Assert.False(line.IsValid)
            line.ToLocation = "L1"
            Assert.False(line.IsValid)
            line.ToLocation = "L2"
            Assert.True(movement.IsValid)
            line.ItemCode = "PI-B"
            Assert.False(line.IsValid)
            line.ItemCode = "PI-A"
            line.Quantity = -1
            Assert.False(line.IsValid)
            line.Quantity = 1.5D
            WithSettings(Sub(settings)
                             settings.IntegerQty = True
                             settings.FromPeriod = "2024006"
                         End Sub,
                         Sub()
                             line.Quantity = 2.5D
                             Assert.False(line.IsValid)
                             Assert.False(NewMovement("TRF", "V2").IsValid)
                             Assert.Throws(Of Csla.Validation.ValidationException)(Function() movement.Post())
                         End Sub)
            movement.MvmntType = "NONE"
            Assert.False(movement.IsValid)
        End Sub

        <Fact>
        Public Sub References_are_appended_to_and_renamed_with_their_lines_numbered_on()
            Post("RCV", "R1", "PI-A", "L1", 1, 1)
            Post("RCV", "R1", "PI-A", "L1", 1, 1)
            Assert.Equal(2, M.GetLastLineOfMvmntRef("R1", False))
            Assert.Equal({1, 2}, IAList.GetIAListByMvmntRef("R1").Select(Function(row) row.MvmntLine))
            Dim movement = NewMovement("RCV", "R1")
            AddLine(movement, "PI-A", "L1", 1, 1)
            Assert.Equal({"R1"}, movement.GetRefs_ToBeAppendTo())
            movement.Hold()
            Assert.Equal(3, M.GetLastLineOfMvmntRef("R1", True))
            Post("RCV", "R2", "PI-A", "L1", 1, 1)
            Assert.Equal(2, MQSelector.GetMQSelector.Rows.Count)
            Assert.Equal(2, M.UpdateMReference("R2", "R1"))
            Assert.Equal({1, 2, 3}, IAList.GetIAListByMvmntRef("R2").Select(Function(row) row.MvmntLine))
            Assert.Equal("R2", MQSelector.GetMQSelector.Rows.Cast(Of DataRow).Single()("MVMNT_REF"))
            Assert.Empty(NewMovement("RCV", "R9").GetRefs_ToBeAppendTo())
        End Sub

        <Fact>
        Public Sub Posted_rows_are_amended_split_totalled_and_saved()
            Post("RCV", "A1", "PI-A", "L1", 10, 1.5D)
            Dim rows = IAList.GetIAListByMvmntRef("A1")
            Dim row = rows.Single()
            Assert.Throws(Of LanletecException)(Sub() row.Split(10))
            row.Split(4)
            Assert.Equal({4D, 6D}, rows.Select(Function(r) r.Quantity))
            Assert.Equal(15D, rows.Sum(Function(r) r.MvmntValue))
            rows(1).RecptRef = "GRN-7"
            rows.AddTotalLine()
            Assert.True(rows.Last.IsTotalLine)
            Assert.Equal(10D, rows.Last.Received)
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "PI1_rows.xml")
            Assert.Equal(2, rows.Export(file))
            Assert.Equal(2, CInt(rows.PostRevision()))
            Dim saved = IAList.GetIAListByMvmntRef("A1")
            Assert.Equal({1, 2}, saved.Select(Function(r) r.LineNo))
            Assert.Equal("GRN-7", saved(1).RecptRef)
            Dim byDic = IAList.GetByDic(New Dictionary(Of String, String) From {{"ItemCode", "PI-A"}, {"RecptRef", "GRN-7"}, {"show", "N"}})
            Assert.Equal(6D, byDic.Single().Quantity)
            ItemMasterTests.Execute("DELETE FROM velvatix_RFMSC WHERE VELVATIX_DB=@p0 AND VELVATIX_TB='QD' AND KEY_FIELDS='PIQD'", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_RFMSC (VELVATIX_DB, VELVATIX_TB, KEY_FIELDS, PSM_DATA) VALUES (@p0, 'QD', 'PIQD', @p1)", Entity,
                                    "SELECT * FROM velvatix_PI_ME WHERE DTB=@DTB AND QUANTITY > @MIN ORDER BY LINE_NO")
            Dim byQuery = IAList.GetIAListByQD(SQLBuilder.QD.GetQD("PIQD"), New Dictionary(Of String, String) From {{"MIN", "5"}})
            Assert.Equal(6D, byQuery.Single().Quantity)
            saved.Remove(saved(0))
            saved.Save()
            Assert.Single(IAList.GetIAListByMvmntRef("A1"))
        End Sub

        <Fact>
        Public Sub Balances_are_recalculated_from_the_posted_rows()
            Post("RCV", "C1", "PI-A", "L1", 4, 2)
            Post("RCV", "C2", "PI-C", "L2", 8, 1)
            Dim tampered = Balance("PI-A", "L1")
            tampered.Physical = 99
            tampered.AveCost = 0
            tampered.Save()
            IBInfo.Update_PhysicalQty_Bal("PI-A", "L1")
            Assert.Equal(4D, Balance("PI-A", "L1").Physical)
            Assert.Equal(0D, Balance("PI-A", "L1").AveCost)
            IBInfo.Update_IB_AVE_Value("PI-A", "L1")
            Assert.Equal(2D, Balance("PI-A", "L1").AveCost)
            tampered = Balance("PI-C", "L2")
            tampered.OnOrder = 5
            tampered.Save()
            Dim msg As New Text.StringBuilder
            IBInfo.ReCalculateIBs(msg)
            Assert.Contains("PI-C/L2", msg.ToString)
            Assert.DoesNotContain("PI-A/L1", msg.ToString)
            Assert.Equal(0D, Balance("PI-C", "L2").OnOrder)
            IBInfo.Update_On_Order_Bal("PI-A", "L1")
            Assert.Equal(0D, Balance("PI-A", "L1").OnOrder)
        End Sub

        <Fact>
        Public Sub Imported_table_is_posted_or_held_as_one_movement()
            Dim table As New DataTable
            For Each column In {"MvmntType", "MvmntRef", "Period", "ItemCode", "Location", "Quantity", "Cost", "Unknown"}
                table.Columns.Add(column)
            Next
            table.Rows.Add("RCV", "I1", "2024005", "PI-A", "L1", "2", "3", "x")
            table.Rows.Add("RCV", "I1", "2024005", "PI-C", "L2", "1", "5", "y")
            Dim import = MI.Import(table)
            Assert.True(import.IsValid)
            Assert.Equal(2, import.Count)
            Dim posted = import.Post(True)
            Assert.Equal(posted.BatchNo, IAList.GetIAListByMvmntRef("I1")(0).BatchNo)
            Assert.Equal(6D, IAList.GetIAListByMvmntRef("I1")(0).MvmntValue)
            table.Rows(0)("ItemCode") = "NO-ITEM"
            Dim invalid = MI.Import(table)
            Assert.False(invalid.IsValid)
            Assert.NotEmpty(invalid.Hold().BatchNo)
            table.Rows(0)("ItemCode") = "PI-C"
            table.Rows(0)("MvmntType") = "ISS"
            Assert.Throws(Of LanletecException)(Function() MI.Import(table).Post(True))
            Assert.Throws(Of LanletecException)(Function() MI.Import("not a table"))
        End Sub

        <Fact>
        Public Sub Assembled_items_explode_into_their_components()
            ItemMasterTests.Execute("INSERT INTO velvatix_PI_AST (DTB, MASTER_IR, COMPONENT_IR, LOCATION, QUANTITY) VALUES (@p0, 'PI-A', 'PI-B', 'L2', 2)", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_PI_AST (DTB, MASTER_IR, COMPONENT_IR, LOCATION, QUANTITY) VALUES (@p0, 'PI-A', 'PI-C', '', 3)", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_PI_AST (DTB, MASTER_IR, COMPONENT_IR, LOCATION, QUANTITY) VALUES (@p0, 'PI-C', 'PI-A', '', 1)", Entity)
            Dim components = ASTInfoList.GetASTChildOfMasterIR("PI-A")
            Assert.Equal({"PI-B", "PI-C"}, components.Select(Function(c) c.ComponentIRCode))
            Assert.Equal("Item PI-B", components(0).ComponentName)
            Assert.True(components(1).hasChild)
            Assert.False(components(1).myChildrens(0).hasChild)
            Dim movement = NewMovement("ISS", "E1")
            AddLine(movement, "PI-A", "L1", 2, 7)
            AddLine(movement, "PI-B", "L1", 1, 7)
            Dim exploded = movement.ExplodeM()
            Assert.Equal({"PI-B", "PI-C", "PI-B"}, exploded.Mlines.Select(Function(l) l.ItemCode))
            Assert.Equal({4D, 6D, 1D}, exploded.Mlines.Select(Function(l) l.Quantity))
            Assert.Equal({"L2", "L1", "L1"}, exploded.Mlines.Select(Function(l) l.Location))
            Assert.Equal({1, 2, 3}, exploded.Mlines.Select(Function(l) l.BatchLine))
            Assert.Equal(2, movement.Mlines.Count)
        End Sub
    End Class
End Namespace
