Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.CSM
Imports velvatix.UI
Imports velvatix.UI.CSM

Namespace UI.FA
    ''' <summary>
    ''' The service screens: work-order types and presets, a work order with its
    ''' events, labour and parts lines, the work order inquiry with its selection, and an order
    ''' returned to its client that is not changed any more.
    ''' </summary>
    Public Class WorkOrderScreenTests
        Inherits Screens

        ''' <summary>SRV, with no orders, the only work-order type of the entity.</summary>
        Private Shared Sub OnlyType()
            PB.ItemMasterTests.Execute("DELETE FROM velvatix_CSM_WO WHERE DTB=@p0", Entity)
            PB.ItemMasterTests.Execute("DELETE FROM velvatix_CSM_WOT WHERE DTB=@p0", Entity)
            WOInfoList.InvalidateCache()
            WOTInfoList.InvalidateCache()
            Dim type = WOT.NewWOT("SRV")
            type.Descriptn = "Service"
            type.Save()
        End Sub

        Private Shared Function SaveOrder(reference As String) As WO
            Dim order = WO.NewWO(0)
            order.WoType = "SRV"
            order.ApplyPreset()
            order.ReferenceNo = reference
            Return order.Save()
        End Function

        <Fact>
        Public Sub AWorkOrderTypeIsKept()
            If WOT.KeyDuplicated("UFT") Then WOT.DeleteWOT("UFT")
            KeptAndDeleted(Function(a) New WOTUI(a), "UFT", {"WoTypeKryptonTextBox", "UFT"}, {"DescriptnKryptonTextBox", "Repairs"},
                                            Function() If(WOT.Exists("UFT"), WOT.GetWOT("UFT").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub AWorkOrderPresetIsKept()
            OnlyType()
            If WOTP.KeyDuplicated("SRV") Then WOTP.DeleteWOTP("SRV")
            KeptAndDeleted(Function(a) New WOTPUI(a), "SRV", {"WoTypeKryptonTextBox", "SRV"}, {"ReferenceNoKryptonTextBox", "SRV-"},
                                            Function() If(WOTP.Exists("SRV"), WOTP.GetWOTP("SRV").ReferenceNo, Nothing))
        End Sub

        ''' <summary>The line screen a button of the order opens, with a new line of it to fill in and commit.</summary>
        Private Sub AddLine(Of T As UIPart)(order As UIPart, button As String, ParamArray data() As String)
            NextWindow(Of T)(Sub(lines)
                                 For i = 0 To data.Length - 1 Step 2
                                     Type(lines, data(i), data(i + 1))
                                 Next
                                 Commit(lines)
                             End Sub)
            DialogAnswer.Find(Of Button)(order, button).PerformClick()
        End Sub

        <Fact>
        Public Sub AWorkOrderIsTakenWithItsEventsLabourAndPartsLines()
            OnlyType()
            Dim screen = Open(New WOUI(Args()))
            Run(screen, "Create")
            Commit(screen)
            Type(screen, "ReferenceNoKryptonTextBox", "UFW-1")
            Type(screen, "ProblemKryptonTextBox", "Noisy pump")
            Commit(screen)
            Dim order = WOInfoList.GetWOInfoListByRef("UFW-1").Single()
            Assert.Equal("SRV", order.WoType)

            AddLine(Of WOEUI)(screen, "miniWOE", "EventTypeKryptonTextBox", "Visit")
            AddLine(Of WOLUI)(screen, "miniWOL", "DescriptnKryptonTextBox", "Repair", "WorkingHoursKryptonTextBox", "2", "TransAmtKryptonTextBox", "60")
            AddLine(Of WOPUI)(screen, "miniWOP", "DescriptnKryptonTextBox", "Seal", "QtyKryptonTextBox", "2", "TransAmtKryptonTextBox", "10")
            Assert.Equal("Visit", WOEInfoList.GetWOEInfoListByWO(order.WoId).Single().EventType)
            Assert.Equal(60D, WOLInfoList.GetWOLInfoListByWO(order.WoId).Single().Amount)
            Assert.Equal("Seal", WOPInfoList.GetWOPInfoListByWO(order.WoId).Single().Descriptn)
        End Sub

        <Fact>
        Public Sub TheInquiryListsTheOrdersAndReturnsThemToTheirClientAfterWhichTheyAreNotChanged()
            OnlyType()
            Dim first = SaveOrder("UFQ-1")
            SaveOrder("UFQ-2")
            Dim screen = New WOQUI(Args())
            ' The filters the caller hands over, as UIPartFactory.GetPart gives them to the part.
            screen._dic = New Dictionary(Of String, String) From {{"WoType", "SRV"}}
            Open(screen)
            Dim grid = DialogAnswer.Find(Of DataGridView)(screen, "GridEX1")
            Assert.Equal({"UFQ-1", "UFQ-2"}, Rows(Of WOInfo)(screen).Select(Function(info) info.ReferenceNo.Trim).ToArray)

            For Each row As DataGridViewRow In grid.Rows
                row.Selected = DirectCast(row.DataBoundItem, WOInfo).WoId = first.WoId
            Next
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick())
            Run(screen, "Finish")
            Assert.Equal("Returned", WO.GetWO(first.WoId).WorStatus.Trim)

            Dim order = Open(New WOUI(Args(first.WoId.ToString)))
            Run(order, "Amend")
            Type(order, "ReferenceNoKryptonTextBox", "Changed")
            Commit(order)
            Assert.Equal("UFQ-1", WO.GetWO(first.WoId).ReferenceNo.Trim)
        End Sub

        <Fact>
        Public Sub TheSelectionListsTheOrdersItsFiltersFindAndNoneWithoutAFilter()
            OnlyType()
            SaveOrder("UFS-1")
            Dim found As List(Of WOInfo) = Nothing
            NextWindow(Of WOQUI)(Sub(part) found = Rows(Of WOInfo)(part))
            Dim unfiltered = Open(New WOQSUI(Args()))
            Run(unfiltered, "Extract")
            Assert.Null(found)

            Dim selection = Open(New WOQSUI(New velvatix.Helper.velvatixCmdArgs With {
                ._RelatedData = New Dictionary(Of String, String) From {{"WoType", "SRV"}}}))
            Run(selection, "Extract")
            Assert.Equal("UFS-1", found.Single().ReferenceNo.Trim)
        End Sub
    End Class
End Namespace
