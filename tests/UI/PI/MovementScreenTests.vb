Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.PB
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.PI
    ''' <summary>
    ''' The inventory screens of PI: movements entered, held, posted, listed and
    ''' inquired into, and the definitions, presets and settings they follow.
    ''' </summary>
    Public Class MovementScreenTests
        Inherits PIScreens

        ''' <summary>
        ''' The movement entry as a user starts it: the type, period and reference on "ME", then the
        ''' work on the lines on the screen it sends on ("MED"); false where that screen did not open.
        ''' </summary>
        Private Function StartMovement(movementType As String, reference As String, work As Action(Of Global.velvatix.UI.PI.MEUI)) As Boolean
            Dim start = Open("ME")
            Type(start, "MvmntTypeTextBox", movementType)
            Type(start, "PeriodTextBox", Period)
            Type(start, "MvmntRefKryptonTextBox", reference)
            Dim opened = InNext(work)
            Click(start, "btnStartMovement")
            Return opened()
        End Function

        Private Shared Sub AddLine(entry As UIPart, item As String, location As String, quantity As String, cost As String, Optional beforeOK As System.Action = Nothing)
            Command(entry, "Create")
            Type(entry, "ItemCodeTextBox", item)
            Type(entry, "LocationTextBox", location)
            Type(entry, "QuantityTextBox", quantity)
            Type(entry, "CostTextBox", cost)
            beforeOK?.Invoke()
            Commit(entry)
        End Sub

        <Fact>
        Public Sub Movement_is_entered_line_by_line_and_posted()
            Dim told As StatusBarPanel = Nothing
            Assert.True(StartMovement("RCV", "UR1",
                Sub(entry)
                    AddLine(entry, "PI-A", "L1", "10", "2")
                    AddLine(entry, "PI-C", "L2", "5", "4", Sub()
                                                              ' The focus landing on OK leaves the line in entry.
                                                              DialogAnswer.Find(Of Button)(entry, "btnOK").Focus()
                                                              System.Windows.Forms.Application.DoEvents()
                                                              Assert.False(DialogAnswer.Find(Of TextBox)(entry, "ItemCodeTextBox").ReadOnly)
                                                          End Sub)
                    told = DialogAnswer.Find(Of StatusBar)(entry.Form, "StatusStrip1").Panels(0)
                    Command(entry, "Post")
                    Assert.True(entry.IsDisposed)
                End Sub))
            Dim rows = IAList.GetIAListByMvmntRef("UR1")
            Assert.Equal({10D, 5D}, rows.Select(Function(r) r.Quantity))
            Assert.Equal({20D, 20D}, rows.Select(Function(r) r.MvmntValue))
            Assert.Equal(10D, IB.GetIB("PI-A", "L1").Physical)
            Assert.Equal(String.Format(SatResourceProxy.ResStr("BPOSTED"), rows(0).BatchNo), told.Tag)
        End Sub

        <Fact>
        Public Sub Held_movement_is_listed_reopened_and_deleted()
            Assert.True(StartMovement("RCV", "UH1",
                Sub(entry)
                    AddLine(entry, "PI-A", "L1", "3", "1")
                    Command(entry, "Hold")
                End Sub))
            Dim held = Open("MH")
            Dim grid = DirectCast(held, UISheetDGV).GridEX1
            Dim rows = RowsOf(Of MInfo)(grid)
            Assert.Equal({"UH1"}, rows.Select(Function(r) r.MvmntRef))
            Assert.Equal(1, rows(0).Lines)

            SelectRow(grid, 0)
            Dim reopened = InNext(Of Global.velvatix.UI.PI.MEUI)(Sub(entry) Command(entry, "Post"))
            Command(held, "Select")
            Assert.True(reopened())
            Assert.Equal(3D, IB.GetIB("PI-A", "L1").Physical)
            Assert.Empty(MInfoList.GetHeldMovements())

            Assert.True(StartMovement("RCV", "UH2",
                Sub(entry)
                    AddLine(entry, "PI-A", "L1", "1", "1")
                    Command(entry, "Hold")
                End Sub))
            held = Open("MH")
            grid = DirectCast(held, UISheetDGV).GridEX1
            SelectRow(grid, 0)
            ConfirmNext()
            Command(held, "Delete")
            Assert.Empty(MInfoList.GetHeldMovements())
        End Sub

        <Fact>
        Public Sub Movement_inquiry_shows_a_reference_renames_it_and_reverses_its_batch()
            Receive("UQ2", "PI-B", 6, 1)
            Dim inquiry = DirectCast(Open("MQ", New velvatixCmdArgs("MQ", "UQ2")), UISheetDGV)
            Dim rows = RowsOf(Of IA)(inquiry.GridEX1).Where(Function(r) Not r.IsTotalLine).ToList()
            Assert.Equal({6D}, rows.Select(Function(r) r.Quantity))

            DialogAnswer.Next(Of InputDlg)(
                Sub(d)
                    d.InputTextBox.Text = "UQ3"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Command(inquiry, "AmendReference")
            Assert.Empty(IAList.GetIAListByMvmntRef("UQ2"))

            Command(inquiry, "PostReversal")
            Assert.Equal({6D, -6D}, IAList.GetIAListByMvmntRef("UQ3").Select(Function(r) r.Quantity))
            Assert.Equal(0D, IB.GetIB("PI-B", "L1").Physical)
        End Sub

        <Fact>
        Public Sub Inventory_inquiry_shows_the_movements_the_selection_asks_for()
            Receive("UN1", "PI-C", 2, 5)
            Dim rows As List(Of IA) = Nothing
            Dim shown = InNext(Of Global.velvatix.UI.PI.NQUI)(Sub(inquiry) rows = RowsOf(Of IA)(inquiry.GridEX1).Where(Function(r) Not r.IsTotalLine).ToList())
            Command(Open("NQ"), "Extract")
            Assert.True(shown())
            Assert.Contains(rows, Function(r) r.MvmntRef = "UN1" AndAlso r.Quantity = 2D)
        End Sub

        <Theory>
        <InlineData("ML", "UL2", "UL2")>
        <InlineData("IL", "UL3", "PI-A")>
        Public Sub Listing_is_written_to_a_workbook_the_user_downloads(code As String, reference As String, expected As String)
            Receive(reference, "PI-A", 1, 1)
            Dim downloaded = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads", code & ".xls")
            If File.Exists(downloaded) Then File.Delete(downloaded)
            Command(Open(code), "Excel")
            Dim book As New FlexCel.XlsAdapter.XlsFile(True)
            book.Open(downloaded)
            Dim cells As New List(Of String)
            Dim xf As Integer
            For row = 1 To book.RowCount
                For col = 1 To book.ColCount
                    cells.Add(Convert.ToString(book.GetCellValue(1, row, col, xf)))
                Next
            Next
            Assert.Contains(expected, cells)
        End Sub

        <Fact>
        Public Sub Movement_definitions_are_kept_through_their_screen()
            Maintain(Open("MD"), {"MovementTypeTextBox=UMV"}, {"RitTextBox=R", "DescriptnTextBox=Returns"}, "Returns in",
                     Function() If(MD.Exists("UMV"), MD.GetMD("UMV").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub Movement_presets_are_kept_through_their_screen()
            Maintain(Open("MP"), {"MvmntTypeTextBox=ISS"}, {"MvmntRefTextBox=W1"}, "W2",
                     Function() If(MP.Exists("ISS"), MP.GetMP("ISS").MvmntRef, Nothing))
        End Sub

        <Fact>
        Public Sub Movement_descriptions_are_kept_through_their_screen()
            Maintain(Open("MDD"), {"MddCodeKryptonTextBox=UDD"}, {"IcexMovDesc1KryptonTextBox=Driver"}, "Carrier",
                     Function() If(MDD.Exists("UDD"), MDD.GetMDD("UDD").IcexMovDesc1, Nothing))
        End Sub

        <Fact>
        Public Sub Inventory_settings_are_amended_through_their_screen()
            Dim settings = Open("BDIC")
            Command(settings, "Amend")
            Type(settings, "CurrentPeriodTextBox", Period)
            Commit(settings)
            Assert.Equal(New SmartPeriod(Period).Text, BD.GetBD().CurrentPeriod)
            BD.DeleteBD()
            BD.NewBD().Save()
        End Sub

#Region " Rules "
        <Fact>
        Public Sub A_movement_of_an_unknown_type_is_not_started()
            Assert.False(StartMovement("UZZ", "UX1", Sub(entry)
                                                      End Sub))
        End Sub

        <Fact>
        Public Sub Posting_more_than_the_stock_is_refused_while_balances_are_locked()
            Dim settings = BD.GetBD()
            settings.LockBalance = True
            settings.Save()
            Try
                Assert.True(StartMovement("ISS", "UI1",
                    Sub(entry)
                        AddLine(entry, "PI-A", "L1", "4", "0")
                        Command(entry, "Post")
                        Assert.False(entry.IsDisposed)
                    End Sub))
                Assert.Empty(IAList.GetIAListByMvmntRef("UI1"))
            Finally
                BD.DeleteBD()
                BD.NewBD().Save()
            End Try
        End Sub

        <Fact>
        Public Sub A_line_with_an_item_not_on_file_is_not_kept()
            Assert.True(StartMovement("RCV", "UB1",
                Sub(entry)
                    AddLine(entry, "UPI-NONE", "L1", "1", "1")
                    AssertTold(entry, "mLineInvalid")
                    Command(entry, "Post")
                End Sub))
            Assert.Empty(IAList.GetIAListByMvmntRef("UB1"))
        End Sub
#End Region
    End Class
End Namespace
