Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI
    ''' <summary>
    ''' The screens as a user meets them, for the tests of every area (tests/UI/&lt;Area&gt;): a part
    ''' made by UIPartFactory.GetPart for its code (the class, constructor and arguments the host's
    ''' LaunchCmd uses), shown by PartHostingForm.ShowPartForm, which hosts it (its IPartHost shows
    ''' the part's messages in its status bar), on the entity the test names, by user TESTER, with
    ''' the schema DBO installs.
    ''' </summary>
    Public MustInherit Class PartScreens
        Implements IDisposable

        Private Shared ReadOnly _installed As New HashSet(Of String)
        Private ReadOnly _context As ClientContextScope
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        ''' <summary>The screens the test opened, closed when it ends.</summary>
        Protected ReadOnly Opened As New List(Of UIPart)
        ''' <summary>The windows the screens' commands opened, closed but (as dialogs are) not disposed.</summary>
        Private ReadOnly _dialogs As New List(Of SWF.Form)

        Protected Sub New(entity As String)
            ' The session's date format, as the entity's settings give it at login.
            _context = New ClientContextScope("DTB", entity, "DF", "yyyy-MM-dd")
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If _installed.Add(entity) Then Global.velvatix.BO.DBO.VerifyAndRepair_CurrentEntity()
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            For Each part In Opened
                If part.Form IsNot Nothing AndAlso Not part.Form.IsDisposed Then part.Form.Close()
            Next
            For Each window In _dialogs
                window.Dispose()
            Next
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>Opens the screen of the code as the host does, in its own hosting form.</summary>
        Protected Function Open(code As String, Optional args As velvatixCmdArgs = Nothing) As UIPart
            Dim part As UIPart = UIPartFactory.GetPart(code, args)
            Assert.NotNull(part)
            PartHostingForm.ShowPartForm(part, False)
            Opened.Add(part)
            SWF.Application.DoEvents()
            Return part
        End Function

        ''' <summary>
        ''' Works in the screen of type T that the next command opens (its host shows it modal, in a
        ''' window of its own), as the user does there, then closes its window if the screen has not.
        ''' The function given back, called once the command is done, tells whether the screen
        ''' opened, and throws what failed in the work.
        ''' </summary>
        Protected Function InNext(Of T As UIPart)(work As Action(Of T)) As Func(Of Boolean)
            Dim opened = False
            Dim failure As Exception = Nothing
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().Reverse().ToList()
                              Dim part = If(window.Visible, PartIn(Of T)(window), Nothing)
                              If part Is Nothing Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              opened = True
                              Try
                                  work(part)
                              Catch ex As Exception
                                  failure = ex
                              End Try
                              If window.Visible Then window.Close()
                              _dialogs.Add(window)
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
            Return Function()
                       RemoveHandler SWF.Application.Idle, handler
                       If failure IsNot Nothing Then Throw failure
                       Return opened
                   End Function
        End Function

        ''' <summary>The screen of type T in the window (or control), Nothing where there is none.</summary>
        Friend Shared Function PartIn(Of T As UIPart)(root As SWF.Control) As T
            For Each child As SWF.Control In root.Controls
                If TypeOf child Is T Then Return DirectCast(child, T)
                Dim found = PartIn(Of T)(child)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        ''' <summary>Runs a command of the screen's action bar, as its button does.</summary>
        Protected Shared Sub Command(part As UIPart, cmd As String)
            part.LaunchPartCommand(cmd)
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>Types into the box (which takes the focus) and leaves it, so that its binding writes the value on.</summary>
        Protected Shared Sub Type(part As Control, box As String, value As String)
            Dim field = DialogAnswer.Find(Of TextBoxBase)(part, box)
            Assert.NotNull(field)
            field.Focus()
            field.Text = value
            For Each b As Binding In field.DataBindings
                b.WriteValue()
            Next
        End Sub

        ''' <summary>The text a box shows.</summary>
        Protected Shared Function Shown(part As Control, box As String) As String
            Return DialogAnswer.Find(Of Control)(part, box).Text
        End Function

        ''' <summary>Confirms what the screen asks, as the user's click on its OK button does (the button takes the focus, then the click).</summary>
        Protected Shared Sub Commit(part As Control)
            Dim ok = DialogAnswer.Find(Of Button)(part, "btnOK")
            ok.Focus()
            ok.PerformClick()
            SWF.Application.DoEvents()
        End Sub

        Protected Shared Sub Click(part As Control, button As String)
            DialogAnswer.Find(Of Button)(part, button).PerformClick()
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The broken rule of the field a box shows, as the bound object tells it (IDataErrorInfo).</summary>
        Protected Shared Function RuleOf(part As Control, box As String) As String
            Dim b As Binding = DialogAnswer.Find(Of Control)(part, box).DataBindings(0)
            Return DirectCast(b.BindingManagerBase.Current, ComponentModel.IDataErrorInfo).Item(b.BindingMemberInfo.BindingField)
        End Function

        ''' <summary>The last message the part's host shows (its status bar's first panel).</summary>
        Protected Shared Function Told(part As UIPart) As String
            Dim bar = DialogAnswer.Find(Of StatusBar)(part.Form, "StatusStrip1")
            Return CStr(bar.Panels(0).Tag)
        End Function

        ''' <summary>
        ''' Answers the next selector of that type (its list ListView1, its button btnOK) with the
        ''' row that shows the code, as the user picks it.
        ''' </summary>
        Protected Shared Sub PickNext(Of TSelector As Form)(code As String)
            DialogAnswer.Next(Of TSelector)(
                Sub(d)
                    Dim list = DialogAnswer.Find(Of ListView)(d, "ListView1")
                    list.Items.Cast(Of ListViewItem)().First(
                        Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Any(Function(s) s.Text = code)).Selected = True
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
        End Sub

        ''' <summary>
        ''' Answers the next file dialog (the browser's upload) with the file, as the user picks it:
        ''' its name typed into the dialog's file name box, then Open.
        ''' </summary>
        Friend Shared Sub UploadNext(fileName As String)
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                              If Not window.GetType().Name.EndsWith("DialogForm") OrElse Not window.Visible Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              window.Controls.OfType(Of SWF.ComboBox)().First(Function(c) c.DropDownStyle = SWF.ComboBoxStyle.DropDown).Text = fileName
                              window.Controls.OfType(Of SWF.Button)().First(Function(b) b.Text = "Open").PerformClick()
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
        End Sub

        ''' <summary>Answers the next confirmation the part asks with OK (not a message still open from before).</summary>
        Protected Shared Sub ConfirmNext()
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick(), onlyNew:=True)
        End Sub
    End Class
End Namespace
