Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.LA
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.LA
    ''' <summary>
    ''' The ledger's screens as a user meets them, on the SQL Server stand-in under Xvfb: a part made
    ''' by UIPartFactory.GetPart for its code and hosted by PartHostingForm.ShowPartForm; its
    ''' commands run, boxes typed into and left, the commit key (v) pressed, its host's status line
    ''' read. Entity ULA, ledger A in period 3 of 2024, user TESTER, with the accounts and journal
    ''' type the tests enter journals on.
    ''' </summary>
    Public MustInherit Class LedgerScreens
        Implements IDisposable

        Private Shared _installed As Boolean
        Private Shared ReadOnly _shown As New List(Of PartHostingForm)
        Private ReadOnly _context As New ClientContextScope("DTB", "ULA", "LDG", "A")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        ''' <summary>
        ''' Stands as the program's main form, the host a screen's commands reach once the screen
        ''' has closed (GP and GD close before they send their journal to the grid).
        ''' </summary>
        Private ReadOnly _main As New PartHostingForm
        Private ReadOnly _mainBefore As Form = VWGContext.Current.MainForm

        Protected Sub New()
            For Each key In {"CP", "MNP"}
                _context.Set(key, Csla.ApplicationContext.ClientContext(key))
            Next
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            VWGContext.Current.MainForm = _main
            If Not _installed Then Global.velvatix.BO.DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            Ledger.Define("A", "2024003")
            Ledger.Account("1111", "Cash")
            Ledger.Account("5111", "Sales")
            Ledger.JournalType("JV", "Journal voucher")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                window.Close()
            Next
            ' The windows a command opened modal are closed only; they are let go here, not by the
            ' finalizer.
            For Each host In _shown
                host.Dispose()
            Next
            _shown.Clear()
            VWGContext.Current.MainForm = _mainBefore
            _main.Dispose()
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>The screen of the code, made and hosted as the host's LaunchCmd does.</summary>
        Protected Shared Function Open(code As String, Optional args As velvatixCmdArgs = Nothing) As UIPart
            Dim part = UIPartFactory.GetPart(code, If(args, New velvatixCmdArgs(code)))
            Assert.NotNull(part)
            PartHostingForm.ShowPartForm(part, False)
            SWF.Application.DoEvents()
            Return part
        End Function

        ''' <summary>A command of the screen's action bar.</summary>
        Protected Shared Sub Command(part As UIPart, cmd As String)
            part.LaunchPartCommand(cmd)
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The commit key: the keys typed are taken, or the entry saved.</summary>
        Protected Shared Sub Commit(part As UIPart)
            part.velvatixKeyDownHandler(part, New KeyPressEventArgs("v"c))
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>Text typed into the box, which is left: its binding takes the text.</summary>
        Protected Shared Sub Type(part As Control, box As String, value As String)
            Dim field = DialogAnswer.Find(Of TextBoxBase)(part, box)
            Assert.NotNull(field)
            field.Text = value
            For Each b As Binding In field.DataBindings
                b.WriteValue()
            Next
        End Sub

        Protected Shared Function Shown(part As Control, box As String) As String
            Return DialogAnswer.Find(Of Control)(part, box).Text
        End Function

        ''' <summary>The last message the screen's host shows.</summary>
        Protected Shared Function Told(part As UIPart) As String
            Return CStr(DialogAnswer.Find(Of StatusBar)(part.Form, "StatusStrip1").Panels(0).Tag)
        End Function

        ''' <summary>
        ''' Looks at the screen the part opens next in a window of its own (a command sent to the
        ''' host, shown modal), then closes that window.
        ''' </summary>
        Protected Shared Sub NextScreen(look As Action(Of UIPart))
            Dim before = SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window In SWF.Application.OpenForms.Cast(Of SWF.Form)().Except(before).ToList()
                              Dim host = window.Controls.OfType(Of PartHostingForm)().FirstOrDefault()
                              If host Is Nothing OrElse Not window.Visible Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              look(host.Controls.Find("WP", True).SelectMany(Function(wp) wp.Controls.OfType(Of UIPart)()).First)
                              If Not host.IsDisposed Then
                                  host.Close()
                                  _shown.Add(host)
                              End If
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
        End Sub

        ''' <summary>Answers the next confirmation with OK.</summary>
        Protected Shared Sub ConfirmNext()
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick())
        End Sub
    End Class
End Namespace
