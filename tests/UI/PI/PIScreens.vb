Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.PI
    ''' <summary>
    ''' The PI and PB screens on entity UPI, opened through the shared PartScreens. Each screen is
    ''' wired to this class as its host, which keeps what it tells the user and opens, beside it,
    ''' the screen of each command it sends (MEMD's "MED" with the movement, MHUI's held movement,
    ''' NQSUI's query...). The master data of the PB tests (locations L1 and L2, items PI-A to
    ''' PI-C, movement types RCV, ISS, TRF, ORD, the inventory settings) is made where missing, and
    ''' each test starts without movements, balances, item templates or presets.
    ''' </summary>
    Public MustInherit Class PIScreens
        Inherits PartScreens
        Implements IPartHost

        Protected Const Period As String = "2024005"
        ''' <summary>What the screens told the user, in order.</summary>
        Protected ReadOnly Messages As New List(Of String)
        ''' <summary>The commands the screens sent to their host, and the screens that closed themselves.</summary>
        Protected ReadOnly Launched As New List(Of String)
        Protected ReadOnly Closed As New List(Of UIPart)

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

        ''' <summary>Opens the screen of the code as the host does, wired to this class.</summary>
        Protected Shadows Function Open(code As String, Optional args As velvatixCmdArgs = Nothing) As UIPart
            Dim part = MyBase.Open(code, args)
            part.WireUpTo(Me)
            Return part
        End Function

        ''' <summary>The screen of that type opened last.</summary>
        Protected Function Last(Of T As UIPart)() As T
            Return Opened.OfType(Of T)().Last()
        End Function

        ''' <summary>The screens told the user the resource's message, filled with the arguments.</summary>
        Protected Sub AssertTold(resource As String, ParamArray args() As Object)
            Assert.Contains(String.Format(SatResourceProxy.ResStr(resource), args), Messages)
        End Sub

        ''' <summary>Answers with OK the question a screen shows beside itself (ConfirmDialog.Confirm1).</summary>
        Protected Shared Sub ConfirmShown()
            SWF.Application.DoEvents()
            Dim dialog = SWF.Application.OpenForms.Cast(Of SWF.Form)().Where(Function(w) w.Visible).SelectMany(Function(w) w.Controls.OfType(Of ConfirmDialog)()).First()
            DialogAnswer.Find(Of Button)(dialog, "btnOK").PerformClick()
            SWF.Application.DoEvents()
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

#Region " IPartHost "
        ''' <summary>A screen's command opens the screen of its code; one with none (Reset...) is only kept.</summary>
        Public Sub LaunchCmd(cmdShortCut As String, cmdArgs As velvatixCmdArgs, Optional FormClosingHandler As Form.FormClosingEventHandler = Nothing) Implements IPartHost.LaunchCmd
            Launched.Add(cmdShortCut)
            If UIPartFactory.GetPart(cmdShortCut, cmdArgs) IsNot Nothing Then Open(cmdShortCut, cmdArgs)
        End Sub

        Public Sub DisplayMsg(msg As String) Implements IPartHost.DisplayMsg
            Messages.Add(msg)
        End Sub

        Public Sub DisplayException(ex As Exception) Implements IPartHost.DisplayException
            Messages.Add(ex.Message)
        End Sub

        Public Sub Alert(Args As velvatixCmdArgs) Implements IPartHost.Alert
            Messages.Add(Args._AlertText)
        End Sub

        Public Sub PartClose(part As UIPart) Implements IPartHost.PartClose
            Closed.Add(part)
            part.UnWire()
            If part.Form IsNot Nothing Then part.Form.Close()
        End Sub

        Public Sub PartContextMenu() Implements IPartHost.PartContextMenu
        End Sub

        Public Sub SetResult(theResult As DialogResult, data As Object) Implements IPartHost.SetResult
        End Sub

        Public Sub DialogClosed(Sender As Object, e As FormClosingEventArgs) Implements IPartHost.DialogClosed
        End Sub

        Public Function GetModality() As ModalityMode Implements IPartHost.GetModality
            Return ModalityMode.Modeless
        End Function
#End Region
    End Class
End Namespace
