Imports System.Data.SqlClient
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PB
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace PB
    ''' <summary>
    ''' The item master of velvatix.BO.PB on the SQL Server stand-in, entity PI1: each family saved,
    ''' fetched, changed, deleted and read back from its cached Info list, then the rules the
    ''' movements and the sales lines rely on (locations, unit conversions, item templates).
    ''' </summary>
    Public Class ItemMasterTests
        Implements IDisposable

        Friend Const Entity As String = "PI1"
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

        ''' <summary>Runs a statement with @p0, @p1... as the values given.</summary>
        Friend Shared Sub Execute(ByVal sql As String, ParamArray values() As Object)
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = sql
                    For i = 0 To values.Length - 1
                        cm.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        <Fact>
        Public Sub LO_saved_fetched_changed_deleted_and_listed()
            MasterData.Ensure()
            If LO.KeyDuplicated("LX") Then LO.DeleteLO("LX")
            Dim location = LO.NewBO("LX")
            location.Descriptn = "Back store"
            location.Save()
            Dim fetched = LO.GetLO("LX")
            Assert.False(fetched.IsNew)
            Assert.Equal(Today, Date.Parse(fetched.Updated, Globalization.CultureInfo.InvariantCulture))
            fetched.Descriptn = "Yard"
            fetched.Save()
            Assert.Equal("Yard", LO.GetBO("LX").Descriptn)
            Dim info As LOInfo = Nothing
            Assert.True(LOInfoList.ContainsCode("LX", info))
            Assert.Equal("Yard", info.Descriptn)
            LO.DeleteLO("LX")
            Assert.False(LO.Exists("LX"))
            Assert.Throws(Of LanletecException)(Function() LO.NewLO("L1"))
        End Sub

        <Fact>
        Public Sub LO_parent_is_another_location_on_file()
            MasterData.Ensure()
            Dim location = LO.BlankLO()
            Assert.False(location.IsValid)
            location = LO.GetLO("L2")
            location.ParentLocationCode = "L2"
            Assert.False(location.IsValid)
            location.ParentLocationCode = "NOWHERE"
            Assert.False(location.IsValid)
            location.ParentLocationCode = "L1"
            Assert.True(location.IsValid)
        End Sub

        <Fact>
        Public Sub UC_saved_fetched_changed_deleted_and_listed()
            If UC.KeyDuplicated("PK", "EA") Then UC.DeleteUC("PK", "EA")
            Dim conversion = UC.NewBO("PK:EA")
            conversion.ConvertOperator = "*"
            conversion.Factor = 6
            conversion.Save()
            Dim fetched = UC.GetUC("PK", "EA")
            Assert.Equal(6D, fetched.Factor)
            fetched.Factor = 8
            fetched.Save()
            Assert.True(UC.Exists("PK:EA"))
            Assert.Equal(16D, UCInfoList.ConvertQuantity(2, "PK", "EA"))
            UC.DeleteUC("PK", "EA")
            Assert.False(UC.Exists("PK", "EA"))
        End Sub

        <Fact>
        Public Sub UC_converts_both_ways_and_refuses_what_it_does_not_know()
            MasterData.Ensure()
            Assert.Equal(36D, UCInfoList.ConvertQuantity(3, "BOX", "EA"))
            Assert.Equal(2D, UCInfoList.ConvertQuantity(24, "EA", "BOX"))
            Assert.Equal(5D, UCInfoList.ConvertQuantity(5, "EA", "EA"))
            Assert.Throws(Of LanletecException)(Function() UCInfoList.ConvertQuantity(1, "EA", "KG"))
            Dim conversion = UC.BlankUC()
            conversion.ConvertOperator = "+"
            Assert.False(conversion.IsValid)
            Assert.Contains("ConvertOperator", conversion.BrokenRulesCollection.Select(Function(rule) rule.Property))
            Assert.Contains("Factor", conversion.BrokenRulesCollection.Select(Function(rule) rule.Property))
        End Sub

        <Fact>
        Public Sub ID_saved_fetched_changed_deleted_and_listed_for_an_item_on_file()
            MasterData.Ensure()
            If ID.KeyDuplicated("PI-A", "1") Then ID.DeleteID("PI-A", "1")
            Dim description = ID.NewID("PI-A", "1")
            description.Descriptn = "Bolt, zinc"
            description.Save()
            Dim fetched = ID.GetBO("PI-A:1")
            Assert.Equal("Bolt, zinc", fetched.Descriptn)
            fetched.AdditionalCode = "EAN 123"
            fetched.Save()
            Assert.True(ID.Exists("PI-A:1"))
            Assert.Equal("EAN 123", IDInfoList.GetIDInfoList.Single(Function(info) info.Code = "PI-A:1").AdditionalCode)
            ID.DeleteID("PI-A", "1")
            Assert.False(ID.Exists("PI-A", "1"))
            Assert.False(ID.NewID("NO-SUCH-ITEM", "1").IsValid)
        End Sub

        <Fact>
        Public Sub IR_saved_fetched_changed_deleted_and_listed()
            If IR.KeyDuplicated("PI-X") Then IR.DeleteIR("PI-X")
            Dim item = IR.NewIR("PI-X")
            Assert.False(item.IsValid)
            item.Descriptn = "Washer"
            item.WholeUnit = True
            item.StdCost = 1.25D
            item.Save()
            Dim fetched = IR.GetIR("PI-X")
            Assert.True(fetched.WholeUnit)
            Assert.Equal(1.25D, fetched.StdCost)
            fetched.Descriptn = "Washer, steel"
            fetched.Save()
            Assert.Equal("Washer, steel", IRInfoList.GetDescription("PI-X"))
            IR.DeleteIR("PI-X")
            Assert.False(IR.Exists("PI-X"))
            Assert.Equal(SatResourceProxy.ResStr("No Description"), IRInfoList.GetDescription("PI-X"))
        End Sub

        <Fact>
        Public Sub IRT_saved_and_numbers_the_items_made_from_it()
            If IRT.KeyDuplicated("TPL") Then IRT.DeleteIRT("TPL")
            For Each code In {"TP-001", "TP-007", "TP-008"}
                If IR.KeyDuplicated(code) Then IR.DeleteIR(code)
            Next
            Dim template = IRT.NewIRT("TPL")
            template.ItemTemplateName = "Fasteners"
            template.ItemCodeFormat = "TP-###"
            template.Descriptn = "Fastener"
            template.UnitStock = "EA"
            template.Save()
            Dim fetched = IRT.GetBO("TPL")
            fetched.StdCost = 0.5D
            fetched.Save()
            Dim info As IRTInfo = Nothing
            Assert.True(IRTInfoList.ContainsCode("TPL", info))
            Assert.Single(IRTInfoList.GetMyReportDataset())

            Dim first = IR.NewIR(info)
            Assert.Equal("TP-001", first.ItemCode)
            Assert.Equal("Fastener", first.Descriptn)
            Assert.Equal(0.5D, first.StdCost)
            Dim seventh = IR.NewIR("TP-007")
            seventh.Descriptn = "Seventh"
            seventh.Save()
            Assert.Equal("TP-008", IR.NewIR(info).ItemCode)
            IR.DeleteIR("TP-007")
            IRT.DeleteIRT("TPL")
            Assert.False(IRT.Exists("TPL"))
        End Sub

        <Fact>
        Public Sub IB_saved_fetched_changed_deleted_and_listed()
            MasterData.Ensure()
            If IB.KeyDuplicated("PI-B", "L1") Then IB.DeleteIB("PI-B", "L1")
            Dim balance = IB.NewBO("PI-B:L1")
            balance.BinName = "A-01"
            balance.Minimum = 5
            balance.Maximum = 2
            Assert.False(balance.IsValid)
            balance.Maximum = 50
            balance.Save()
            Dim fetched = IB.GetIB("PI-B", "L1")
            Assert.Equal("A-01", fetched.BinName)
            fetched.Physical = 7
            fetched.Allocated = 3
            fetched.Save()
            Assert.Equal(7D, IBInfoList.GetIBInfoList.Single(Function(info) info.Code = "PI-B:L1").Physical)
            Assert.Equal(4D, IBDynamicInfo.GetIBDynamicInfo("PI-B", "L1", False).Free)
            IB.DeleteIB("PI-B", "L1")
            Assert.False(IB.Exists("PI-B:L1"))
            Assert.False(IB.NewIB("PI-B", "NOWHERE").IsValid)
        End Sub

        <Fact>
        Public Sub IBDynamicInfo_gives_the_balance_in_the_sale_unit()
            MasterData.Ensure()
            Execute("DELETE FROM velvatix_PB_IB WHERE DTB=@p0 AND ITEM_CODE=@p1", Entity, "PI-A")
            Dim balance = IB.NewIB("PI-A", "L1")
            balance.Physical = 48
            balance.OnOrder = 24
            balance.Save()
            Dim inStockUnit = IBDynamicInfo.GetIBDynamicInfo("PI-A", "L1", False)
            Dim inSaleUnit = IBDynamicInfo.GetIBDynamicInfo("PI-A", "L1", True)
            Assert.Equal(48D, inStockUnit.Free)
            Assert.Equal(4D, inSaleUnit.Free)
            Assert.Equal(2D, inSaleUnit.OnOrder)
            Assert.Equal(0D, IBDynamicInfo.GetIBDynamicInfo("PI-A", "L2", True).Free)
        End Sub

        <Fact>
        Public Sub CDInfoList_finds_the_calculation_definitions_of_the_entity()
            Execute("DELETE FROM velvatix_PB_CD WHERE DTB=@p0", Entity)
            Execute("INSERT INTO velvatix_PB_CD (DTB, CODE, SHORT_DESCRIPTN, DESCRIPTN) VALUES (@p0, @p1, @p2, @p3)", Entity, "VAT", "VAT 10%", "Value added tax")
            CDInfoList.InvalidateCache()
            Dim info As CDInfo = CDInfo.EmptyCDInfo
            Assert.True(CDInfoList.ContainsCode("VAT", info))
            Assert.Equal("VAT 10%", info.ShortDescriptn)
            Assert.False(CDInfoList.ContainsCode("DISC", info))
            Assert.Equal("VAT", info.Code)
        End Sub
    End Class

    ''' <summary>
    ''' The items, locations, conversions, movement types and settings the PI and PB tests share,
    ''' made where they are missing.
    ''' </summary>
    Friend Module MasterData
        Friend Sub Ensure()
            For Each code In {"L1", "L2"}
                If Not LO.KeyDuplicated(code) Then
                    Dim location = LO.NewLO(code)
                    location.Descriptn = "Location " & code
                    location.Save()
                End If
            Next
            If Not UC.KeyDuplicated("BOX", "EA") Then
                Dim conversion = UC.NewUC("BOX", "EA")
                conversion.ConvertOperator = "*"
                conversion.Factor = 12
                conversion.Save()
            End If
            For Each code In {"PI-A", "PI-B", "PI-C"}
                If Not IR.KeyDuplicated(code) Then
                    Dim item = IR.NewIR(code)
                    item.Descriptn = "Item " & code
                    item.UnitStock = "EA"
                    item.UnitSale = "BOX"
                    item.WholeUnit = (code = "PI-B")
                    item.StdCost = 2.5D
                    item.Save()
                End If
            Next
            ' R receipt, I issue, T transfer; ORD changes the on-order balance only.
            For Each definition In {({"RCV", "R", "P"}), ({"ISS", "I", "P"}), ({"TRF", "T", "P"}), ({"ORD", "R", "O"})}
                If Not MD.KeyDuplicated(definition(0)) Then
                    Dim movementType = MD.NewMD(definition(0))
                    movementType.Descriptn = "Type " & definition(0)
                    movementType.Rit = definition(1)
                    movementType.PhBalance = (definition(2) = "P")
                    movementType.OrderBalance = (definition(2) = "O")
                    movementType.Save()
                End If
            Next
            If Not BD.Exists() Then BD.NewBD().Save()
        End Sub
    End Module
End Namespace
