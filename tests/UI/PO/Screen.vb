Imports System.Reflection
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.PO
    ''' <summary>
    ''' A screen as a user drives it: made by UIPartFactory.GetPart for its code and hosted by
    ''' PartHostingForm.ShowPartForm; a command chosen on its action bar, a field typed and left, OK
    ''' pressed, a picker's choice handed back; the host's status line read.
    ''' </summary>
    Friend NotInheritable Class Screen
        Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Public ReadOnly Part As UIPart

        Private Sub New(part As UIPart)
            Me.Part = part
        End Sub

        Public Shared Function Open(code As String, Optional id As String = "", Optional bo As Object = Nothing) As Screen
            Dim args = If(bo Is Nothing, New velvatixCmdArgs(code, id), New velvatixCmdArgs(code, bo))
            Dim part = UIPartFactory.GetPart(code, args)
            PartHostingForm.ShowPartForm(part, False)
            SWF.Application.DoEvents()
            Return New Screen(part)
        End Function

        ''' <summary>A command of the action bar, as its BarCommand reaches the screen; then the user's turn (WaitForUser).</summary>
        Public Sub Run(command As String)
            Call Part.GetType().GetMethod("RouteCommand", Hidden, Nothing, {GetType(String)}, Nothing).Invoke(Part, {command})
            WaitForUser()
        End Sub

        ''' <summary>The OK button of a record screen; then the user's turn (WaitForUser).</summary>
        Public Sub Commit()
            Call GetType(UIGenPart).GetMethod("btnOK_Click", Hidden).Invoke(Part, {Nothing, EventArgs.Empty})
            WaitForUser()
        End Sub

        ''' <summary>
        ''' The screen's work is done and the application idles, waiting for the user: a question
        ''' shown beside the screen (ConfirmDialog.Confirm1 shows it and returns) gets its answer.
        ''' </summary>
        Private Shared Sub WaitForUser()
            SWF.Application.DoEvents()
            SWF.Application.RaiseIdle(EventArgs.Empty)
        End Sub

        ''' <summary>Types into the field and leaves it: its binding takes the text, then Validated.</summary>
        Public Sub Type(field As String, text As String)
            Dim box = Find(Of TextBox)(field)
            box.Text = text
            For Each b As SWF.Binding In box.DataBindings
                If b.DataSourceUpdateMode <> SWF.DataSourceUpdateMode.Never Then b.WriteValue()
            Next
            Call GetType(SWF.Control).GetMethod("OnValidated", Hidden).Invoke(box, {EventArgs.Empty})
        End Sub

        ''' <summary>The broken rule of the field's bound property, as the object tells it beside the field (IDataErrorInfo).</summary>
        Public Function RuleOf(field As String) As String
            Dim b As Binding = Find(Of Control)(field).DataBindings(0)
            Return DirectCast(b.BindingManagerBase.Current, ComponentModel.IDataErrorInfo).Item(b.BindingMemberInfo.BindingField)
        End Function

        Public Function Find(Of T As Control)(name As String) As T
            Return DialogAnswer.Find(Of T)(Part, name)
        End Function

        ''' <summary>A picker named selectorName closing with OK on code, as ValueSelector hands it back.</summary>
        Public Sub Pick(selectorName As String, code As String)
            Dim selector As New ValueSelector(New List(Of Object), String.Empty) With {.Name = selectorName, .Code = code, .ReturnID = code}
            selector.DialogResult = DialogResult.OK
            Part.DialogClosed(selector, New FormClosingEventArgs(CloseReason.UserClosing, False))
        End Sub

        ''' <summary>What the host's status line shows last.</summary>
        Public ReadOnly Property Message As String
            Get
                Dim host = GetType(UIPart).GetField("_host", Hidden).GetValue(Part)
                Dim panel = host.GetType().GetProperty("StatusBarPanel1", Hidden).GetValue(host)
                Return CStr(CallByName(panel, "Tag", CallType.Get))
            End Get
        End Property

        ''' <summary>
        ''' The screen of type T that the next modal window shows, once it waits for the user; its
        ''' host is closed then. The windows of the screens opened before it are passed over.
        ''' </summary>
        Public Shared Sub NextWindow(Of T As UIPart)(look As Action(Of T))
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                              Dim host = window.Controls.OfType(Of PartHostingForm)().FirstOrDefault()
                              Dim shown = If(host Is Nothing OrElse Not window.Visible, Nothing, PartScreens.PartIn(Of T)(host))
                              If shown Is Nothing Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              look(shown)
                              host.Close()
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
        End Sub

        ''' <summary>Answers the next confirmation with its OK or Cancel button.</summary>
        Public Shared Sub Answer(ok As Boolean)
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, If(ok, "btnOK", "btnCancel")).PerformClick())
        End Sub
    End Class
End Namespace
