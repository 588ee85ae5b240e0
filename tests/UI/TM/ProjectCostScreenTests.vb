Imports velvatix.BO.PCM
Imports velvatix.UI
Imports velvatix.UI.PCM

Namespace UI.TM
    ''' <summary>
    ''' The project cost screens: the labels amended, a work-breakdown item made under
    ''' its project, its budget and forecast values entered through their screens, approved and
    ''' kept from change.
    ''' </summary>
    Public Class ProjectCostScreenTests
        Inherits TaskScreens

        Public Sub New()
            Clear("velvatix_WBI", "velvatix_BIV", "velvatix_FCV", "velvatix_FCA", "velvatix_CMM")
            WBIInfoList.InvalidateCache()
            BIVInfoList.InvalidateCache()
            FCVInfoList.InvalidateCache()
            FCAInfoList.InvalidateCache()
            CMMInfoList.InvalidateCache()
            Dim project = WBI.NewWBI("1")
            project.WbsCode = "UP1"
            project.WbsName = "Plant"
            project.Save()
        End Sub

        <Fact>
        Public Sub The_labels_are_amended_and_name_the_levels()
            Dim part = Open("WLAB")
            Command(part, "Amend")
            Type(part, "Level0KryptonTextBox", "Programme")
            Commit(part)
            LabelInfo.InvalidateCache()
            Assert.Equal("Programme", Labels.GetLabels().Level0)
        End Sub

        <Fact>
        Public Sub A_budget_item_is_made_under_its_project_and_gets_a_budget_and_a_forecast()
            Dim items = Open("WBI")
            PickNext(Of ValueSelector)("1")
            Command(items, "Create")
            Type(items, "WbsCodeKryptonTextBox", "UP1-A")
            Type(items, "WbsNameKryptonTextBox", "Civil works")
            Tick(items, "IsBdgItemKryptonCheckBox")
            Commit(items)
            WBIInfoList.InvalidateCache()
            Dim item = WBIInfoList.GetWBICodeDic()("UP1-A")
            Assert.Equal({"1.1", "Civil works"}, {item.WbsId, item.WbsName})
            Assert.True(item.IsBdgItem)

            Dim budget = Open("BIVQ", New velvatix.Helper.velvatixCmdArgs("BIVQ", "1.1"))
            Dim opened = InNext(Of BIVUI)(
                Sub(value)
                    Type(value, "ReferenceNoKryptonTextBox", "B-1")
                    Type(value, "AmountKryptonTextBox", "1200")
                    Commit(value)
                End Sub)
            Command(budget, "Create")
            Assert.True(opened())
            Assert.Equal(1200D, BIVInfoList.GetBIVInfoListByWbsId("1.1").Single.Amount)
            Command(budget, "Refresh")
            Assert.Equal({"B-1"}, Rows(Of BIVInfo)(budget).Select(Function(v) v.ReferenceNo))

            Dim forecast = Open("FCV")
            PickNext(Of ValueSelector)("1.1")
            Command(forecast, "Create")
            Type(forecast, "ReferenceNoKryptonTextBox", "F-1")
            Type(forecast, "AmountKryptonTextBox", "900")
            Commit(forecast)
            Assert.Equal({"1.1", "900"}, FCVInfoList.GetFCVInfoList().Select(Function(f) f.WbsId & "").Concat(
                         FCVInfoList.GetFCVInfoList().Select(Function(f) f.Amount.ToString("0"))))
        End Sub

        <Fact>
        Public Sub An_approved_budget_value_is_locked_and_kept_from_deletion()
            Dim item = WBI.NewChildWBI("1")
            item.WbsCode = "UP1-A"
            item.IsBdgItem = True
            item.Save()
            Dim value = BIV.NewBudgetItemValue("1.1")
            value.ReferenceNo = "B-1"
            value.Amount = 500
            value.EffectiveDate = New velvatix.Helper.SmartDate(Today).Text
            value = value.Save()

            Dim budget = Open("BIVQ", New velvatix.Helper.velvatixCmdArgs("BIVQ", "1.1"))
            Current(budget, 0)
            ConfirmNext()
            Command(budget, "Approve")
            AnswerShown(Of ApprovalDlg)(
                Sub(d)
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "ReasonKryptonTextBox").Text = "agreed"
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
            Assert.Equal({BIV.Approved, "agreed"}, {BIV.GetBIV(value.Id).ApprStatus, BIV.GetBIV(value.Id).ApprNotes})

            Current(budget, 0)
            Command(budget, "Delete")
            Assert.True(BIV.Exists(value.Id))

            Dim locked As Boolean
            Dim opened = InNext(Of BIVUI)(Sub(v) locked = DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(v, "AmountKryptonTextBox").ReadOnly)
            Current(budget, 0)
            Command(budget, "Amend")
            Assert.True(opened())
            Assert.True(locked)
        End Sub

        <Fact>
        Public Sub A_copy_cancelled_in_its_selector_leaves_the_budget_value_as_shown()
            Dim item = WBI.NewChildWBI("1")
            item.WbsCode = "UP1-A"
            item.IsBdgItem = True
            item.Save()
            Dim value = BIV.NewBudgetItemValue("1.1")
            value.ReferenceNo = "B-1"
            value.Amount = 500
            value.EffectiveDate = New velvatix.Helper.SmartDate(Today).Text
            value = value.Save()

            Dim screen = Open("BIV", New velvatix.Helper.velvatixCmdArgs("BIV", CStr(value.Id)))
            DialogAnswer.Next(Of ValueSelector)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnCancel").PerformClick())
            Command(screen, "Copy")
            Assert.True(DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(screen, "AmountKryptonTextBox").ReadOnly)
            Assert.Equal(CStr(value.Id), Shown(screen, "IdKryptonTextBox").Trim)
        End Sub

        <Fact>
        Public Sub An_estimate_adjustment_is_entered_for_a_budget_item()
            Dim item = WBI.NewChildWBI("1")
            item.WbsCode = "UP1-A"
            item.IsBdgItem = True
            item.Save()
            Dim adjustment = Open("FCA")
            PickNext(Of ValueSelector)("1.1")
            Command(adjustment, "Create")
            Type(adjustment, "ReferenceNoKryptonTextBox", "A-1")
            Type(adjustment, "AmountKryptonTextBox", "-75")
            Commit(adjustment)
            Assert.Equal({"1.1", "A-1"}, FCAInfoList.GetFCAInfoList().Select(Function(a) a.WbsId).Concat(FCAInfoList.GetFCAInfoList().Select(Function(a) a.ReferenceNo)))
        End Sub

        <Fact>
        Public Sub The_business_definition_is_amended_and_a_commitment_kept()
            Dim definition = Open("CMBD")
            Command(definition, "Amend")
            Type(definition, "ParameterKryptonTextBox", "WBS")
            Type(definition, "BILevelKryptonTextBox", "2")
            Commit(definition)
            Assert.Equal("WBS", CMBD.GetCMBD().Parameter)

            Dim commitment = Open("CMM")
            Command(commitment, "Create")
            Type(commitment, "PoNoKryptonTextBox", "UPO1")
            Type(commitment, "PoLineKryptonTextBox", "1")
            Commit(commitment)
            Type(commitment, "DescriptnKryptonTextBox", "Steel")
            Type(commitment, "AmountKryptonTextBox", "250")
            PickNext(Of ValueSelector)("1")
            Command(commitment, "WBSSelect")
            Assert.Equal("UP1", Shown(commitment, "BudgetCodeKryptonTextBox"))
            Type(commitment, "BudgetCodeKryptonTextBox", "UP1")
            Commit(commitment)
            Assert.Equal(250D, CMM.GetCMM("UPO1", 1).Amount)
        End Sub
    End Class
End Namespace
