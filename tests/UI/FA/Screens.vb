Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Tests.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.FA
    ''' <summary>
    ''' Runs the asset, equipment and work order screens as their user does, on the SQL Server
    ''' stand-in under Xvfb: a part made as UIPartFactory.GetPart makes it for its code, hosted by
    ''' PartHostingForm.ShowPartForm; its action bar's commands run, text typed into its boxes and
    ''' the commit key (v) pressed. Entity UFA, ledger A, current period 3/2024.
    ''' </summary>
    Public MustInherit Class Screens
        Implements IDisposable

        Friend Const Entity As String = "UFA"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "LDG", "A")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Protected Sub New()
            For Each key In {"CP", "MNP"}
                _context.Set(key, Csla.ApplicationContext.ClientContext(key))
            Next
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            velvatix.Tests.LA.Ledger.Define("A", "2024003")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            RemoveHandler SWF.Application.Idle, _window
            For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                window.Close()
            Next
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>The part hosted in its own window, loaded and refreshed.</summary>
        Protected Shared Function Open(Of T As UIPart)(part As T) As T
            PartHostingForm.ShowPartForm(part, False)
            SWF.Application.DoEvents()
            Return part
        End Function

        ''' <summary>A command of the part's action bar, as its button runs it.</summary>
        Protected Shared Sub Run(part As UIPart, command As String)
            Find(Of ActionBar)(part).RunCommand(command)
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The commit key: the keys typed are taken, or the data saved.</summary>
        Protected Shared Sub Commit(part As UIPart)
            part.velvatixKeyDownHandler(part, New KeyPressEventArgs("v"c))
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>Text typed into the box of that name (its tab page brought up first); the box is left, so its binding takes it.</summary>
        Protected Shared Sub Type(part As Control, box As String, text As String)
            Dim target = DialogAnswer.Find(Of TextBox)(part, box)
            Dim page = target.Parent
            While page IsNot Nothing AndAlso Not TypeOf page Is TabPage
                page = page.Parent
            End While
            If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
            target.Text = text
            For Each binding As Binding In target.DataBindings
                binding.WriteValue()
            Next
        End Sub

        Protected Shared Function Shown(part As Control, box As String) As String
            Return DialogAnswer.Find(Of TextBox)(part, box).Text.Trim
        End Function

        ''' <summary>The first control of the type anywhere in the part.</summary>
        Protected Shared Function Find(Of T As Control)(root As Control) As T
            For Each child As Control In root.Controls
                If TypeOf child Is T Then Return DirectCast(child, T)
                Dim found = Find(Of T)(child)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Private _window As EventHandler

        ''' <summary>
        ''' The part of type T in the next window a screen opens (a part launched from a host opens
        ''' modal): look runs on it while the window waits for its user, then the window is closed.
        ''' A window the test's end has not seen opened is not waited for any more.
        ''' </summary>
        Protected Sub NextWindow(Of T As UIPart)(look As Action(Of T))
            RemoveHandler SWF.Application.Idle, _window
            _window = Sub(s, e)
                          For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                              Dim host = window.Controls.OfType(Of PartHostingForm)().FirstOrDefault()
                              Dim part = If(host Is Nothing OrElse Not window.Visible, Nothing, Find(Of T)(host))
                              If part Is Nothing Then Continue For
                              RemoveHandler SWF.Application.Idle, _window
                              look(part)
                              host.Close()
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, _window
        End Sub

        ''' <summary>The rows of the part's sheet, as the business objects they show.</summary>
        Protected Shared Function Rows(Of T)(part As Control) As List(Of T)
            Return DialogAnswer.Find(Of DataGridView)(part, "GridEX1").Rows.Cast(Of DataGridViewRow)() _
                .Select(Function(row) row.DataBoundItem).OfType(Of T)().ToList()
        End Function

        ''' <summary>
        ''' A record added through the screen (its key boxes typed, then its data boxes: box and text
        ''' in turn), found again by its id (where the screen takes one) and deleted; stored tells
        ''' the last data box's field as it is on file, Nothing where no record is.
        ''' </summary>
        Protected Shared Sub KeptAndDeleted(make As Func(Of velvatix.Helper.velvatixCmdArgs, UIPart), id As String,
                                         keys As String(), data As String(), stored As Func(Of String))
            Dim screen = Open(make(Args()))
            Run(screen, "Create")
            For i = 0 To keys.Length - 1 Step 2
                Type(screen, keys(i), keys(i + 1))
            Next
            Commit(screen)
            For i = 0 To data.Length - 1 Step 2
                Type(screen, data(i), data(i + 1))
            Next
            Commit(screen)
            Dim field = data(data.Length - 2)
            Dim value = data(data.Length - 1)
            Assert.Equal(value, stored())

            If id IsNot Nothing Then screen = Open(make(Args(id)))
            Assert.Equal(value, Shown(screen, field))
            Delete(screen)
            Assert.Null(stored())
        End Sub

        ''' <summary>The delete of the record on screen, confirmed as the user does.</summary>
        Protected Shared Sub Delete(part As UIPart)
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick())
            Run(part, "Delete")
            Commit(part)
        End Sub

        Protected Shared Function Args(Optional id As String = "") As velvatix.Helper.velvatixCmdArgs
            Return New velvatix.Helper.velvatixCmdArgs With {.ID = id}
        End Function

        ''' <summary>An asset record on file under code (any old one replaced).</summary>
        Protected Shared Function SaveAsset(code As String, configure As Action(Of velvatix.BO.FA.AR)) As velvatix.BO.FA.AR
            If velvatix.BO.FA.AR.KeyDuplicated(code) Then velvatix.BO.FA.AR.DeleteAR(code)
            Dim asset = velvatix.BO.FA.AR.NewAR(code)
            asset.Name = "Asset " & code
            configure(asset)
            Return asset.Save()
        End Function
    End Class
End Namespace
