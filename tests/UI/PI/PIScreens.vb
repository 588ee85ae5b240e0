Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.PI
    ''' <summary>
    ''' The PI and PB screens on entity UPI, opened through the shared PartScreens. The master data
    ''' of the PB tests (locations L1 and L2, items PI-A to PI-C, movement types RCV, ISS, TRF, ORD,
    ''' the inventory settings) is made where missing, and each test starts without movements,
    ''' balances, item templates or presets.
    ''' </summary>
    Public MustInherit Class PIScreens
        Inherits PartScreens

        Protected Const Period As String = "2024005"

        Protected Sub New()
            MyBase.New("UPI")
            Global.velvatix.Tests.PB.MasterData.Ensure()
            ' Without templates and presets the item and movement entries open as the tests expect.
            For Each table In {"velvatix_PI_ME", "velvatix_PI_MH", "velvatix_PI_MHL", "velvatix_PB_IB", "velvatix_PB_IRT", "velvatix_PI_MP"}
                Global.velvatix.Tests.PB.ItemMasterTests.Execute("DELETE FROM " & table & " WHERE DTB=@p0", "UPI")
            Next
            Global.velvatix.BO.PB.IBInfoList.InvalidateCache()
            Global.velvatix.BO.PB.IRTInfoList.InvalidateCache()
            Global.velvatix.BO.PI.MPInfoList.InvalidateCache()
            Global.velvatix.BO.PI.MQSelector.InvalidateCache()
        End Sub

        ''' <summary>The part's host shows the resource's message, filled with the arguments, last.</summary>
        Protected Shared Sub AssertTold(part As UIPart, resource As String, ParamArray args() As Object)
            Assert.Equal(String.Format(SatResourceProxy.ResStr(resource), args), Told(part))
        End Sub

        ''' <summary>A receipt of the item into location L1, posted under the reference.</summary>
        Protected Shared Sub Receive(reference As String, item As String, quantity As Decimal, cost As Decimal)
            Dim receipt = Global.velvatix.BO.PI.M.NewM()
            receipt.MvmntType = "RCV"
            receipt.MvmntRef = reference
            receipt.Period = Period
            Dim line = receipt.Mlines.AddNew()
            line.ItemCode = item
            line.Location = "L1"
            line.Quantity = quantity
            line.Cost = cost
            receipt.Post()
        End Sub

        ''' <summary>Makes the row current, as the user clicks it.</summary>
        Protected Shared Sub SelectRow(grid As DataGridView, index As Integer)
            Dim column = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible)
            grid.CurrentCell = grid.Rows(index).Cells(column.Index)
        End Sub

        ''' <summary>The business objects the grid's rows show.</summary>
        Protected Shared Function RowsOf(Of T)(grid As DataGridView) As List(Of T)
            Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DataBoundItem).OfType(Of T)().ToList()
        End Function

        ''' <summary>
        ''' A record kept through its screen as a user keeps it: Create with its key, its data,
        ''' OK; found again with Examine and amended; deleted with the question answered yes.
        ''' keys and data are "Box=value" pairs; the last data box is the one amended. stored gives
        ''' that value as the business object keeps it, Nothing once the record is gone.
        ''' </summary>
        Protected Sub Maintain(part As UIPart, keys As String(), data As String(), amended As String, stored As Func(Of String))
            Command(part, "Create")
            TypeKeys(part, keys)
            Commit(part)
            For Each pair In data
                Type(part, pair.Split("="c)(0), pair.Split("="c)(1))
            Next
            Commit(part)
            Assert.Equal(data.Last().Split("="c)(1), stored())

            Command(part, "Examine")
            TypeKeys(part, keys)
            Commit(part)
            Command(part, "Amend")
            Type(part, data.Last().Split("="c)(0), amended)
            Commit(part)
            Assert.Equal(amended, stored())

            ConfirmNext()
            Command(part, "Delete")
            TypeKeys(part, keys)
            Commit(part)
            Assert.Null(stored())
        End Sub

        ''' <summary>Keys are read from their boxes (their bound properties can not be written).</summary>
        Protected Shared Sub TypeKeys(part As Control, pairs As String())
            For Each pair In pairs
                DialogAnswer.Find(Of TextBox)(part, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
            Next
        End Sub
    End Class
End Namespace
