Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.PI
    ''' <summary>
    ''' The PI and PB screens as a user meets them, on entity UPI: each opened as the host's
    ''' LaunchCmd opens it (UIPartFactory.GetPart, then PartHostingForm.ShowPartForm), and wired to
    ''' this class as its host, which keeps the messages and opens the screens a screen sends on
    ''' (MEMD's "MED", MHUI's held movement...). The master data of the PB tests (locations L1 and
    ''' L2, items PI-A to PI-C, movement types RCV, ISS, TRF, ORD, the inventory settings) is made
    ''' where missing, and each test starts without movements, balances, item templates or presets.
    ''' </summary>
    Public MustInherit Class PIScreens
        Implements IDisposable, IPartHost

        Protected Const Entity As String = "UPI"
        Protected Const Period As String = "2024005"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        ''' <summary>What the screens told the user, in order.</summary>
        Protected ReadOnly Messages As New List(Of String)
        ''' <summary>The screens opened, by the test or by another screen, in order.</summary>
        Protected ReadOnly Opened As New List(Of UIPart)
        ''' <summary>The screens that closed themselves (a movement posted or held...).</summary>
        Protected ReadOnly Closed As New List(Of UIPart)
        ''' <summary>The commands the screens sent to the host.</summary>
        Protected ReadOnly Launched As New List(Of String)

        Protected Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then Global.velvatix.BO.DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            Global.velvatix.Tests.PB.MasterData.Ensure()
            ' Without templates and presets the item and movement entries open as the tests expect.
            For Each table In {"velvatix_PI_ME", "velvatix_PI_MH", "velvatix_PI_MHL", "velvatix_PB_IB", "velvatix_PB_IRT", "velvatix_PI_MP"}
                Global.velvatix.Tests.PB.ItemMasterTests.Execute("DELETE FROM " & table & " WHERE DTB=@p0", Entity)
            Next
            Global.velvatix.BO.PB.IBInfoList.InvalidateCache()
            Global.velvatix.BO.PB.IRTInfoList.InvalidateCache()
            Global.velvatix.BO.PI.MPInfoList.InvalidateCache()
            Global.velvatix.BO.PI.MQSelector.InvalidateCache()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each part In Opened
                If part.Form IsNot Nothing AndAlso Not part.Form.IsDisposed Then part.Form.Close()
            Next
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>Opens the screen of the code as the host does, shown beside the others.</summary>
        Protected Function Open(code As String, Optional args As velvatixCmdArgs = Nothing) As UIPart
            Dim part As UIPart = UIPartFactory.GetPart(code, args)
            Assert.NotNull(part)
            Show(part)
            Return part
        End Function

        Private Sub Show(part As UIPart)
            PartHostingForm.ShowPartForm(part, False)
            part.WireUpTo(Me)
            Opened.Add(part)
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The screen of that type opened last.</summary>
        Protected Function Last(Of T As UIPart)() As T
            Return Opened.OfType(Of T)().Last()
        End Function

        ''' <summary>Types into the box and leaves it, so that its binding writes the value on.</summary>
        Protected Shared Sub Type(part As Control, box As String, value As String)
            Dim field = DialogAnswer.Find(Of TextBox)(part, box)
            Assert.NotNull(field)
            field.Text = value
            For Each b As Binding In field.DataBindings
                b.WriteValue()
            Next
        End Sub

        ''' <summary>Goes on to the OK button as the user tabs to it: the movement entry commits a line there.</summary>
        Protected Shared Sub TabToOK(part As Control)
            DialogAnswer.Find(Of Button)(part, "btnOK").Focus()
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

        Protected Shared Sub Click(part As Control, button As String)
            DialogAnswer.Find(Of Button)(part, button).PerformClick()
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The screens told the user the resource's message, filled with the arguments.</summary>
        Protected Sub AssertTold(resource As String, ParamArray args() As Object)
            Assert.Contains(String.Format(SatResourceProxy.ResStr(resource), args), Messages)
        End Sub

        ''' <summary>
        ''' A record kept through its screen as a user keeps it: Create with its key, its data,
        ''' OK; found again with Examine and amended; deleted with the question answered yes.
        ''' keys and data are "Box=value" pairs; the last data box is the one amended. stored gives
        ''' that value as the business object keeps it, Nothing once the record is gone.
        ''' </summary>
        Protected Sub Maintain(part As UIPart, keys As String(), data As String(), amended As String, stored As Func(Of String))
            part.LaunchPartCommand("Create")
            TypeKeys(part, keys)
            Click(part, "btnOKAndClose")
            TypeAll(part, data)
            Click(part, "btnOKAndClose")
            Assert.Equal(data.Last().Split("="c)(1), stored())

            part.LaunchPartCommand("Examine")
            TypeKeys(part, keys)
            Click(part, "btnOKAndClose")
            part.LaunchPartCommand("Amend")
            Type(part, data.Last().Split("="c)(0), amended)
            Click(part, "btnOKAndClose")
            Assert.Equal(amended, stored())

            part.LaunchPartCommand("Delete")
            TypeKeys(part, keys)
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick())
            Click(part, "btnOKAndClose")
            Assert.Null(stored())
        End Sub

        ''' <summary>Keys are read from their boxes (their bound properties can not be written).</summary>
        Private Shared Sub TypeKeys(part As Control, pairs As String())
            For Each pair In pairs
                Dim p = pair.Split("="c)
                DialogAnswer.Find(Of TextBox)(part, p(0)).Text = p(1)
            Next
        End Sub

        Private Shared Sub TypeAll(part As Control, pairs As String())
            For Each pair In pairs
                Dim p = pair.Split("="c)
                Type(part, p(0), p(1))
            Next
        End Sub

#Region " IPartHost "
        ''' <summary>A screen's command opens the screen of its code; one with none (Reset...) is only kept.</summary>
        Public Sub LaunchCmd(cmdShortCut As String, cmdArgs As velvatixCmdArgs, Optional FormClosingHandler As Form.FormClosingEventHandler = Nothing) Implements IPartHost.LaunchCmd
            Launched.Add(cmdShortCut)
            Dim part As UIPart = UIPartFactory.GetPart(cmdShortCut, cmdArgs)
            If part IsNot Nothing Then Show(part)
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
