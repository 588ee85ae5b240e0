Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.PB
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.PI
    ''' <summary>
    ''' The item master screens of PB: locations, items, item templates, descriptions,
    ''' balances, unit conversions, the lookup lists, the sales definitions and the item inquiry.
    ''' </summary>
    Public Class ItemScreenTests
        Inherits PIScreens

        <Fact>
        Public Sub Locations_are_kept_through_their_screen()
            Maintain(Open("LO"), {"LocationCodeTextBox=UL1"}, {"DescriptnTextBox=Store"}, "Back store",
                     Function() If(LO.Exists("UL1"), LO.GetLO("UL1").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub Items_are_kept_through_their_screen()
            Maintain(Open("IR"), {"ItemCodeTextBox=UPI-X"}, {"DescriptnTextBox=Bolt"}, "Bolt M8",
                     Function() If(IR.Exists("UPI-X"), IR.GetIR("UPI-X").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub Item_templates_are_kept_through_their_screen()
            Maintain(Open("IRT"), {"ItemTemplateTextBox=UT1"}, {"ItemTemplateNameKryptonTextBox=Screws"}, "Nuts",
                     Function() If(IRT.Exists("UT1"), IRT.GetIRT("UT1").ItemTemplateName, Nothing))
        End Sub

        <Fact>
        Public Sub Item_descriptions_are_kept_through_their_screen()
            Maintain(Open("ID"), {"ItemCodeTextBox=PI-A", "RecordNumberTextBox=1"}, {"DescriptnTextBox=Steel"}, "Zinc",
                     Function() If(ID.Exists("PI-A", "1"), ID.GetID("PI-A", "1").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub Item_balances_are_kept_through_their_screen()
            Maintain(Open("IB"), {"ItemCodeTextBox=PI-A", "LocationTextBox=L1"}, {"BinNameTextBox=B-01"}, "B-02",
                     Function() If(IB.Exists("PI-A", "L1"), IB.GetIB("PI-A", "L1").BinName, Nothing))
        End Sub

        <Fact>
        Public Sub Unit_conversions_are_kept_through_their_screen()
            Maintain(Open("UC"), {"ConvertFromTextBox=UPK", "ConvertToTextBox=EA"}, {"ConvertOperatorTextBox=*", "FactorTextBox=6"}, "8",
                     Function() If(UC.Exists("UPK", "EA"), CStr(CInt(UC.GetUC("UPK", "EA").Factor)), Nothing))
        End Sub

        <Fact>
        Public Sub Lookup_lists_are_kept_through_the_screen_of_their_code()
            Dim market = Open("LMK")
            Assert.Equal("MARKET", market.GetIdValue())
            Maintain(market, {"CodeKryptonTextBox=UM1"}, {"LookupAltKryptonTextBox=North"}, "South",
                     Function() If(LOOKUP.Exists("MARKET", "UM1"), LOOKUP.GetLOOKUP("MARKET", "UM1").LookupAlt, Nothing))
        End Sub

        <Fact>
        Public Sub Unit_codes_are_kept_through_the_screen_of_their_section()
            If LOOKUP.Exists("UNIT_CODE", "UBX") Then LOOKUP.DeleteLOOKUP("UNIT_CODE", "UBX")
            Dim units = Open("UNI")
            Command(units, "Create")
            TypeKeys(units, {"CodeKryptonTextBox=UBX"})
            Commit(units)
            Type(units, "LookupAltKryptonTextBox", "Dozen")
            Commit(units)
            Assert.Equal("Dozen", LOOKUP.GetLOOKUP("UNIT_CODE", "UBX").LookupAlt)
        End Sub

        <Fact>
        Public Sub Sales_definitions_are_kept_through_their_screen()
            Maintain(Open("SD"), {"TransTypeTextBox=US1"}, {"DescriptnTextBox=Counter sales"}, "Web sales",
                     Function() If(Global.velvatix.BO.SO.SD.Exists("US1"), Global.velvatix.BO.SO.SD.GetSD("US1").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub Item_inquiry_lists_the_movements_of_the_item_and_splits_a_row()
            Receive("UQ1", "PI-A", 10, 3)

            Dim inquiry = DirectCast(Open("IQ", New velvatixCmdArgs("IQ", "PI-A")), UISheetDGV)
            Dim rows = RowsOf(Of IA)(inquiry.GridEX1).Where(Function(r) Not r.IsTotalLine).ToList()
            Assert.Equal({10D}, rows.Select(Function(r) r.Quantity))
            Assert.Equal(30D, rows(0).MvmntValue)

            SelectRow(inquiry.GridEX1, 0)
            DialogAnswer.Next(Of InputDlg)(
                Sub(d)
                    d.InputTextBox.Text = "4"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Command(inquiry, "Split")
            Command(inquiry, "PostRevision")
            Assert.Equal({4D, 6D}, IAList.GetIAListByMvmntRef("UQ1").Select(Function(r) r.Quantity))
        End Sub

#Region " Rules "
        <Fact>
        Public Sub An_item_without_description_is_refused_and_stays_in_entry()
            Dim items = Open("IR")
            Command(items, "Create")
            DialogAnswer.Find(Of TextBox)(items, "ItemCodeTextBox").Text = "UPI-Y"
            Commit(items)
            Commit(items)
            Assert.False(IR.Exists("UPI-Y"))
            Dim description = DialogAnswer.Find(Of TextBox)(items, "DescriptnTextBox")
            Assert.False(description.ReadOnly)
            description.Focus()
            Type(items, "DescriptnTextBox", "Washer")
            Commit(items)
            Assert.True(IR.Exists("UPI-Y"))
            IR.DeleteIR("UPI-Y")
        End Sub

        <Fact>
        Public Sub A_key_on_file_is_not_created_again_and_one_missing_is_not_found()
            Dim locations = Open("LO")
            Command(locations, "Create")
            DialogAnswer.Find(Of TextBox)(locations, "LocationCodeTextBox").Text = "L1"
            Commit(locations)
            AssertTold(locations, "CreateAlreadyExists", SatResourceProxy.ResStr("LO"))
            Command(locations, "Examine")
            DialogAnswer.Find(Of TextBox)(locations, "LocationCodeTextBox").Text = "UL9"
            Command(locations, "Amend")
            AssertTold(locations, "NotExists", SatResourceProxy.ResStr("LO"), "Amend")
        End Sub

        <Fact>
        Public Sub A_balance_of_a_location_not_on_file_is_refused()
            Dim balances = Open("IB")
            Command(balances, "Create")
            DialogAnswer.Find(Of TextBox)(balances, "ItemCodeTextBox").Text = "PI-A"
            DialogAnswer.Find(Of TextBox)(balances, "LocationTextBox").Text = "UL9"
            Commit(balances)
            Type(balances, "BinNameTextBox", "B-09")
            Commit(balances)
            Assert.False(IB.Exists("PI-A", "UL9"))
        End Sub
#End Region
    End Class
End Namespace
