Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.EAM
Imports velvatix.BO.PB
Imports velvatix.Helper
Imports velvatix.Tests.FA
Imports velvatix.Tests.Helper
Imports velvatix.Tests.PB

Namespace EAM
    ''' <summary>
    ''' Equipment and its certificates (velvatix.BO.EAM) on the SQL Server stand-in, entity FA1:
    ''' each saved, fetched, changed, deleted and listed, then what they refer to (other equipment,
    ''' assets, locations, items and their bills of materials) and the captions of their fields.
    ''' </summary>
    Public Class EquipmentTests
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

        Private Shared Function SaveEquipment(ByVal code As String, Optional ByVal bomId As String = "") As EQU
            If EQU.Exists(code) Then EQU.DeleteEQU(code)
            Dim equipment = EQU.NewEQU(code)
            equipment.Descriptn = "Equipment " & code
            equipment.BomId = bomId
            Return equipment.Save()
        End Function

        Private Shared Sub SaveItem(ByVal code As String)
            If IR.KeyDuplicated(code) Then Return
            Dim item = IR.NewIR(code)
            item.Descriptn = "Item " & code
            item.UnitStock = "EA"
            item.Save()
        End Sub

        <Fact>
        Public Sub EQU_saved_fetched_changed_deleted_and_listed()
            SaveEquipment("EQ-1")
            Dim fetched = EQU.GetEQU("EQ-1")
            Assert.False(fetched.IsNew)
            Assert.Equal("Equipment EQ-1", fetched.Description)
            fetched.PurchasePrice = 4500
            fetched.WarrantyExpiry = "20271231"
            fetched.Save()
            Dim report = EQUInfoList.GetMyReportDataset()(0)
            Dim row = report.Select("EquNo = 'EQ-1'").Single
            Assert.Equal(4500D, CDec(row("PurchasePrice")))
            Assert.Throws(Of LanletecException)(Function() EQU.NewEQU("EQ-1"))
            Dim copy = fetched.CloneEQU("EQ-2")
            Assert.True(copy.IsNew)
            Assert.Equal(4500D, copy.PurchasePrice)
            EQU.DeleteEQU("EQ-1")
            Assert.False(EQU.Exists("EQ-1"))
        End Sub

        <Fact>
        Public Sub EQU_refers_to_other_equipment_assets_locations_and_items_on_file()
            SaveEquipment("EQ-P")
            FixedAssetTests.SaveAsset("FT-EQ", Sub(a) a.BaseMeth = "S")
            Dim equipment = EQU.NewEQU("EQ-C")
            Dim broken = Function() equipment.BrokenRulesCollection.Select(Function(rule) rule.Property).ToList
            equipment.ParentEqu = "EQ-C"
            equipment.AssetCode = "NO-SUCH"
            equipment.Location = "NOWHERE"
            equipment.BomId = "NO-ITEM"
            For Each name In {"ParentEqu", "AssetCode", "Location", "BomId"}
                Assert.Contains(name, broken())
            Next
            equipment.ParentEqu = "NO-SUCH"
            Assert.Contains("ParentEqu", broken())
            equipment.ParentEqu = "EQ-P"
            equipment.AssetCode = "FT-EQ"
            equipment.Location = String.Empty
            equipment.BomId = String.Empty
            Assert.True(equipment.IsValid)
        End Sub

        <Fact>
        Public Sub EQU_bill_of_materials_is_the_structure_of_its_item()
            For Each code In {"EQ-A", "EQ-B", "EQ-C"}
                SaveItem(code)
            Next
            ItemMasterTests.Execute("DELETE FROM velvatix_PI_AST WHERE DTB=@p0 AND MASTER_IR LIKE 'EQ-%'", FixedAssetTests.Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_PI_AST (DTB, MASTER_IR, COMPONENT_IR, LOCATION, QUANTITY) VALUES (@p0, 'EQ-A', 'EQ-B', 'L1', 2)", FixedAssetTests.Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_PI_AST (DTB, MASTER_IR, COMPONENT_IR, LOCATION, QUANTITY) VALUES (@p0, 'EQ-B', 'EQ-C', '', 3)", FixedAssetTests.Entity)
            Dim bom = SaveEquipment("EQ-BOM", "EQ-A").GetMyBOM()
            Assert.Equal({"EQ-B", "EQ-C"}, bom.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ItemCode"))).ToArray)
            Assert.Equal(2, CInt(bom.Rows(1)("LineNo")))
            Assert.Equal("Item EQ-C", bom.Rows(1)("Description"))
            Assert.Equal(3D, CDec(bom.Rows(1)("Quantity")))
            Assert.Equal("L1", bom.Rows(0)("StoreRoom"))
            Assert.Equal(0, SaveEquipment("EQ-BOM").GetMyBOM().Rows.Count)
        End Sub

        <Fact>
        Public Sub CER_saved_fetched_changed_deleted_and_listed_with_the_captions_of_its_fields()
            SaveEquipment("EQ-CER")
            If CER.Exists("C-1") Then CER.DeleteCER("C-1")
            Dim certificate = CER.NewCER("C-1")
            certificate.EquCode = "EQ-CER"
            certificate.CerType = "PRESSURE"
            certificate.IssuedDate = "20240101"
            certificate.ExpiryDate = "20251231"
            certificate.Save()
            certificate = CER.GetCER("C-1")
            certificate.ExtDesc0 = "J. Smith"
            certificate.Save()
            Dim info As CERInfo = Nothing
            Assert.True(CERInfoList.ContainsCode("C-1", info))
            Assert.Equal("J. Smith", info.ExtDesc0)
            Assert.Contains(CERInfoList.GetCERInfoList, Function(listed) listed.CerNo = "C-1")
            certificate.ExpiryDate = "20231231"
            Assert.False(certificate.IsValid)
            certificate.IssuedDate = "20230101"
            Assert.True(certificate.IsValid)
            certificate.EquCode = "NO-SUCH"
            Assert.False(certificate.IsValid)
            CER.DeleteCER("C-1")
            Assert.False(CER.Exists("C-1"))

            Call New RFMSCRepository().SaveToRepository("EAMLAB", "<EAMLAB><CerExtDesc0>Inspector</CerExtDesc0><EquExtDate1>Next test</EquExtDate1></EAMLAB>", False)
            Dim labels = EAMLAB.GetLBL()
            Assert.Equal("Inspector", labels.CerExtDesc0)
            Assert.Equal("Next test", labels.EquExtDate1)
            Assert.Equal(String.Empty, labels.CerExtDesc9)
        End Sub
    End Class
End Namespace
