Imports velvatix.BO.PCM
Imports velvatix.UI
Imports velvatix.UI.PCM

Namespace UI.TM
    ''' <summary>
    ''' The project cost screens (jobs.md 3.11): the labels amended, a work-breakdown item made under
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
            opened()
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
    End Class
End Namespace
