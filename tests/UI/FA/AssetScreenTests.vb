Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.Tests.LA
Imports velvatix.UI
Imports velvatix.UI.FA

Namespace UI.FA
    ''' <summary>
    ''' The fixed asset screens: the asset register and the records kept beside it,
    ''' the ledger's asset settings, the asset inquiry, and the depreciation and disposal runs
    ''' through their dialogs into a journal.
    ''' </summary>
    Public Class AssetScreenTests
        Inherits Screens

        <Fact>
        Public Sub AnAssetIsAddedFoundChangedUndoneAndDeleted()
            If AR.KeyDuplicated("UFA-1") Then AR.DeleteAR("UFA-1")
            Dim screen = Open(New ARUI(Args()))
            Run(screen, "Create")
            Type(screen, "AssetCodeTextBox", "UFA-1")
            Commit(screen)
            Type(screen, "NameTextBox", "Lathe")
            Type(screen, "BaseMethTextBox", "S")
            Commit(screen)
            Assert.Equal("Lathe", AR.GetAR("UFA-1").Name)

            screen = Open(New ARUI(Args("UFA-1")))
            Assert.Equal("Lathe", Shown(screen, "NameTextBox"))
            Run(screen, "Amend")
            Type(screen, "NameTextBox", "Press")
            Run(screen, "Escape")
            Assert.Equal("Lathe", Shown(screen, "NameTextBox"))
            Run(screen, "Amend")
            Type(screen, "NameTextBox", "Press")
            Commit(screen)
            Assert.Equal("Press", AR.GetAR("UFA-1").Name)

            Delete(screen)
            Assert.False(AR.Exists("UFA-1"))
        End Sub

        <Fact>
        Public Sub AnAssetAgainstItsRulesIsNotSavedAndACodeOnFileIsNotCreatedAgain()
            SaveAsset("UFA-2", Sub(a) a.BaseMeth = "S")
            Dim screen = Open(New ARUI(Args("UFA-2")))
            Run(screen, "Amend")
            Type(screen, "BaseMethTextBox", "X")
            Commit(screen)
            Assert.Equal("S", AR.GetAR("UFA-2").BaseMeth)
            Assert.Equal("X", Shown(screen, "BaseMethTextBox"))
            Run(screen, "Escape")

            Run(screen, "Create")
            Type(screen, "AssetCodeTextBox", "UFA-2")
            Commit(screen)
            Type(screen, "NameTextBox", "Replaced")
            Commit(screen)
            Assert.Equal("Asset UFA-2", AR.GetAR("UFA-2").Name)
        End Sub

        <Fact>
        Public Sub AnAssetTemplateIsKept()
            If ART.KeyDuplicated("UFT") Then ART.DeleteART("UFT")
            KeptAndDeleted(Function(a) New ARTUI(a), "UFT", {"AssetTemplateKryptonTextBox", "UFT"}, {"NameKryptonTextBox", "Computer"},
                           Function() If(ART.Exists("UFT"), ART.GetART("UFT").Name, Nothing))
        End Sub

        <Fact>
        Public Sub AnAssetsBudgetIsKept()
            SaveAsset("UFA-B", Sub(a) a.BaseMeth = "S")
            If AB.KeyDuplicated("UFA-B", "B") Then AB.DeleteAB("UFA-B", "B")
            KeptAndDeleted(Function(a) New ABUI(a), "UFA-B:B", {"AssetCodeTextBox", "UFA-B", "BudgetTextBox", "B"}, {"BsAcTextBox", "1290"},
                           Function() If(AB.KeyDuplicated("UFA-B", "B"), AB.GetAB("UFA-B", "B").BsAc, Nothing))
        End Sub

        <Fact>
        Public Sub AnAssetsDetailsAreKept()
            SaveAsset("UFA-D", Sub(a) a.BaseMeth = "S")
            If AD.Exists("UFA-D", "P1") Then AD.DeleteAD("UFA-D", "P1")
            KeptAndDeleted(Function(a) New ADUI(a), "UFA-D:P1", {"AssetCodeTextBox", "UFA-D", "PageTextBox", "P1"}, {"Descriptn1TextBox", "Serial 42"},
                           Function() If(AD.Exists("UFA-D", "P1"), AD.GetAD("UFA-D", "P1").Descriptn1, Nothing))
        End Sub

        <Fact>
        Public Sub AnAssetsAnalysisIsKept()
            SaveAsset("UFA-A", Sub(a) a.BaseMeth = "S")
            If AA.Exists("UFA-A", "01") Then AA.DeleteAA("UFA-A", "01")
            KeptAndDeleted(Function(a) New AAUI(a), "UFA-A:01", {"AssetCodeTextBox", "UFA-A", "AssetSubCodeTextBox", "01"}, {"FactorTextBox", "1", "DescriptnTextBox", "Workshop"},
                           Function() If(AA.Exists("UFA-A", "01"), AA.GetAA("UFA-A", "01").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub ARatioTableIsKept()
            If SR.KeyDuplicated("UR") Then SR.DeleteSR("UR")
            KeptAndDeleted(Function(a) New SRUI(), Nothing, {"RatioCodeTextBox", "UR"}, {"RatioNameTextBox", "Seasonal"},
                           Function() If(SR.Exists("UR"), SR.GetSR("UR").RatioName, Nothing))
        End Sub

        <Fact>
        Public Sub TheLedgersAssetSettingsAreAmended()
            Dim screen = Open(New RGUI())
            Run(screen, "Amend")
            Type(screen, "RatioCodeTextBox", "UR")
            Commit(screen)
            Assert.Equal("UR", LD.GetLD().RatioCode)
        End Sub

        <Fact>
        Public Sub TheAssetListingListsTheAssetsItsFilterSelects()
            SaveAsset("UFA-L1", Sub(a) a.BaseMeth = "S")
            SaveAsset("UFA-L2", Sub(a) a.BaseMeth = "S")
            Dim screen = Open(New SLSUI(Args()))
            DialogAnswer.Next(Of TreeSelector)(Sub(d) DialogAnswer.Find(Of TreeView)(d, "TreeView1").Nodes("_AR\ASSET_CODE").Checked = True)
            Run(screen, "Create")
            DialogAnswer.Find(Of DataGridView)(screen, "FiltersGrid").Rows(0).Cells("colFilterFrom").Value = "UFA-L1"
            Dim listed As DataTable = Nothing
            NextWindow(Of QDEX)(Sub(part) listed = DirectCast(DialogAnswer.Find(Of DataGridView)(part, "GridEx1").DataSource, DataTable))
            Run(screen, "Extract")
            Assert.Equal({"UFA-L1"}, listed.Rows.Cast(Of DataRow).Select(Function(row) CStr(row("ASSET_CODE")).Trim))
        End Sub

        ''' <summary>A depreciable asset of 1200 over 2024 (100 a period), its accounts 6800 and 1290; no lines booked against it.</summary>
        Private Shared Sub DepreciableAsset(code As String)
            Ledger.Account("6800", "Depreciation")
            Ledger.Account("1290", "Accumulated depreciation")
            PB.ItemMasterTests.Execute("DELETE FROM velvatix_LA_LEDGER WHERE DTB=@p0 AND ASSET_CODE=@p1", Entity, code)
            SaveAsset(code, Sub(a)
                                a.BaseGross = 1200
                                a.BaseMeth = "S"
                                a.StartPerd = "1/2024"
                                a.EndPerd = "12/2024"
                                a.PlAc = "6800"
                                a.BsAc = "1290"
                            End Sub)
        End Sub

        ''' <summary>The depreciation dialog filled in for March 2024 and run.</summary>
        Private Shared Sub DepreciateMarch()
            DialogAnswer.Next(Of DepreciateAsset)(
                Sub(d)
                    Type(d, "DepnPeriodKryptonTextBox", "3/2024")
                    Type(d, "TransDateKryptonTextBox", "31/03/2024")
                    Type(d, "DescriptnKryptonTextBox", "Depreciation")
                    DialogAnswer.Find(Of Button)(d, "btnRun").PerformClick()
                End Sub)
        End Sub

        <Fact>
        Public Sub TheAssetInquiryListsTheAssetsLinesAndDepreciatesIt()
            DepreciableAsset("UFA-Q")
            Ledger.Account("1200", "Plant")
            Ledger.JournalType("PURCH", "Purchase")
            Dim purchase = JI.NewJI()
            For Each side In {"D", "C"}
                Dim line = purchase.AddNew()
                line.JrnalType = "PURCH"
                line.AccntCode = If(side = "D", "1200", "6800")
                line.D_C = side
                line.Amount = 1200
                line.Period = "3/2024"
                line.TransDate = "15/03/2024"
                If side = "D" Then line.AssetCode = "UFA-Q"
            Next
            purchase.Post(False)

            Dim screen = Open(New SQUI(Args("UFA-Q")))
            Assert.Single(Rows(Of LQ)(screen).Where(Function(line) Not line.IsTotalLine))
            Assert.Contains("Asset UFA-Q", screen.ExtendedDescriptn)

            Dim journal As List(Of JILine) = Nothing
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) journal = Rows(Of JILine)(part))
            DepreciateMarch()
            Run(screen, "CalculateDepn")
            Assert.Equal({"6800", "1290"}, journal.Select(Function(line) line.AccntCode).ToArray)
            Assert.All(journal, Sub(line) Assert.Equal(300D, line.Amount))
        End Sub

        <Fact>
        Public Sub TheDepreciationRunBooksTheSelectedAssetsDue()
            DepreciableAsset("UFA-C")
            SaveAsset("UFA-M", Sub(a) a.BaseMeth = "M")
            Dim screen = Open(New velvatix.UI.FA.CDUI(Args("UFA-C,UFA-M")))
            Dim grid = DialogAnswer.Find(Of DataGridView)(screen, "GridEX1")
            Assert.Equal(2, grid.Rows.Count)

            For Each row As DataGridViewRow In grid.Rows
                row.Selected = False
            Next
            Dim journal As List(Of JILine) = Nothing
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) journal = Rows(Of JILine)(part))
            Run(screen, "CalculateDepn")
            Assert.Null(journal)

            For Each row As DataGridViewRow In grid.Rows
                row.Selected = DirectCast(row.DataBoundItem, ARInfo).AssetCode = "UFA-C"
            Next
            Ledger.JournalType("DPRCN", "Depreciation")
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part)
                                                   journal = Rows(Of JILine)(part)
                                                   Run(part, "Post")
                                               End Sub)
            DepreciateMarch()
            Run(screen, "CalculateDepn")
            Assert.Equal(600D, journal.Sum(Function(line) line.Amount))
            Assert.All(journal.Where(Function(line) line.D_C = "C"), Sub(line) Assert.Equal("UFA-C", line.AssetCode))

            ' Posted, it is booked: the same run finds nothing more due, the asset's values not worked out again.
            journal = Nothing
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) journal = Rows(Of JILine)(part))
            DepreciateMarch()
            Run(screen, "CalculateDepn")
            Assert.Null(journal)
        End Sub

        <Fact>
        Public Sub ARunWithoutItsPeriodIsRefusedByTheDialog()
            DepreciableAsset("UFA-P")
            Dim stayedOpen As Boolean
            DialogAnswer.Next(Of DepreciateAsset)(
                Sub(d)
                    Type(d, "DepnPeriodKryptonTextBox", "")
                    Type(d, "TransDateKryptonTextBox", "31/03/2024")
                    DialogAnswer.Find(Of Button)(d, "btnRun").PerformClick()
                    stayedOpen = d.Visible
                    d.Close()
                End Sub)
            Dim screen = Open(New SQUI(Args("UFA-P")))
            Dim journal As List(Of JILine) = Nothing
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) journal = Rows(Of JILine)(part))
            Run(screen, "CalculateDepn")
            Assert.True(stayedOpen)
            Assert.Null(journal)
        End Sub

        ''' <summary>The disposal dialog filled in and run on the asset listed first.</summary>
        Private Shared Sub DisposeFirst(screen As DIUI)
            DialogAnswer.Find(Of DataGridView)(screen, "GridEX1").Rows(0).Selected = True
            DialogAnswer.Next(Of DisposeAsset)(
                Sub(d)
                    Type(d, "TransDateKryptonTextBox", "31/03/2024")
                    Type(d, "TreferenceKryptonTextBox", "SOLD-1")
                    Type(d, "DisposalSuspenseAccountKryptonTextBox", "1299")
                    Type(d, "PlDisposalAccountKryptonTextBox", "7900")
                    DialogAnswer.Find(Of Button)(d, "btnRun").PerformClick()
                End Sub)
            Run(screen, "Dispose")
        End Sub

        <Fact>
        Public Sub TheSelectedAssetsAreDisposedOfIntoAJournalAndDisposedWhenItIsPosted()
            DepreciableAsset("UFA-X")
            Ledger.Account("7900", "Disposals")
            Ledger.JournalType("DPRCN", "Depreciation")
            Ledger.JournalType("DISPO", "Disposal")
            Dim booked = JI.NewSystemGeneratedJI("DPRCN")
            For Each side In {"D", "C"}
                Dim line = booked.AddNew()
                line.AccntCode = If(side = "D", "6800", "1290")
                line.D_C = side
                line.Amount = 300
                If side = "C" Then
                    line.AssetCode = "UFA-X"
                    line.AssetInd = "D"
                End If
            Next
            booked.Post(False)
            Dim screen = Open(New DIUI(Args("UFA-X")))
            Dim journal As List(Of JILine) = Nothing
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) journal = Rows(Of JILine)(part))
            DisposeFirst(screen)

            ' The depreciation booked comes off; closed unposted, the journal leaves the asset as it was.
            Assert.Equal({"1290", "1290", "7900"}, journal.Select(Function(line) line.AccntCode).ToArray)
            Assert.Equal({1200D, 300D, 900D}, journal.Select(Function(line) line.Amount).ToArray)
            Assert.Equal(String.Empty, ARInfoList.GetARInfo("UFA-X").Disposed.Trim)
            Assert.Single(Rows(Of ARInfo)(screen))

            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) Run(part, "Post"))
            DisposeFirst(screen)
            Assert.Equal("Y", ARInfoList.GetARInfo("UFA-X").Disposed)
            Assert.Empty(Rows(Of ARInfo)(screen))
        End Sub

        <Fact>
        Public Sub AHeldDisposalJournalDisposesOfItsAssetsOnceItIsPostedFromHold()
            DepreciableAsset("UFA-H")
            Ledger.Account("7900", "Disposals")
            Ledger.JournalType("DISPO", "Disposal")
            Dim screen = Open(New DIUI(Args("UFA-H")))
            NextWindow(Of velvatix.UI.LA.JIUI)(Sub(part) Run(part, "Hold"))
            DisposeFirst(screen)
            Assert.Equal(String.Empty, ARInfoList.GetARInfo("UFA-H").Disposed.Trim)

            J.GetHoldJ(JInfoList.GetJInfoList().Last.JrnalNo).Post(False)
            Assert.Equal("Y", ARInfoList.GetARInfo("UFA-H").Disposed)
            Assert.Empty(Rows(Of ARInfo)(Open(New DIUI(Args("UFA-H")))))
        End Sub

        <Fact>
        Public Sub ADisposalWhosePeriodsAreOutOfOrderIsRefusedByTheDialog()
            DepreciableAsset("UFA-Y")
            Dim screen = Open(New DIUI(Args("UFA-Y")))
            DialogAnswer.Find(Of DataGridView)(screen, "GridEX1").Rows(0).Selected = True
            Dim stayedOpen As Boolean
            DialogAnswer.Next(Of DisposeAsset)(
                Sub(d)
                    Type(d, "TransDateKryptonTextBox", "31/03/2024")
                    Type(d, "DisposalSuspenseAccountKryptonTextBox", "1299")
                    Type(d, "PlDisposalAccountKryptonTextBox", "7900")
                    Type(d, "DisposalPeriodFromKryptonTextBox", "5/2024")
                    Type(d, "DisposalPeriodToKryptonTextBox", "4/2024")
                    DialogAnswer.Find(Of Button)(d, "btnRun").PerformClick()
                    stayedOpen = d.Visible
                    d.Close()
                End Sub)
            Run(screen, "Dispose")
            Assert.True(stayedOpen)
            Assert.Equal(String.Empty, ARInfoList.GetARInfo("UFA-Y").Disposed.Trim)
        End Sub
    End Class
End Namespace
