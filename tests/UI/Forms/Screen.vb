Imports System.Reflection
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.Forms
    ''' <summary>
    ''' A query, report, form, dashboard or document screen as a user drives it: made by
    ''' UIPartFactory.GetPart for its code and hosted by PartHostingForm.ShowPartForm; a command of
    ''' its bar, a box typed and left, its own fields read; the host's status line read.
    ''' </summary>
    Friend NotInheritable Class Screen
        Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Public ReadOnly Part As UIPart

        Private Sub New(part As UIPart)
            Me.Part = part
        End Sub

        Public Shared Function Open(code As String, Optional id As String = "", Optional bo As Object = Nothing) As Screen
            Return Open(If(bo Is Nothing, New velvatixCmdArgs(code, id), New velvatixCmdArgs(code, bo)))
        End Function

        ''' <summary>The screen a link opens (lanletec://CODE?id=...&amp;p1=...).</summary>
        Public Shared Function Open(args As velvatixCmdArgs) As Screen
            Dim part = UIPartFactory.GetPart(args.ShortCut, args)
            PartHostingForm.ShowPartForm(part, False)
            SWF.Application.DoEvents()
            Return New Screen(part)
        End Function

        ''' <summary>A command of the action bar, as its BarCommand reaches the screen; then the application idles, waiting for the user (a question shown beside the screen gets its answer).</summary>
        Public Sub Run(command As String)
            Dim route As MethodInfo = Nothing
            Dim t = Part.GetType()
            While route Is Nothing
                route = t.GetMethod("RouteCommand", Hidden Or BindingFlags.DeclaredOnly, Nothing, {GetType(String)}, Nothing)
                t = t.BaseType
            End While
            route.Invoke(Part, {command})
            SWF.Application.DoEvents()
            SWF.Application.RaiseIdle(EventArgs.Empty)
        End Sub

        ''' <summary>Types into the box and leaves it: its Validated handlers run.</summary>
        Public Shared Sub Type(box As TextBox, text As String)
            box.Text = text
            Call GetType(SWF.Control).GetMethod("OnValidated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
        End Sub

        Public Function Find(Of T As Control)(name As String) As T
            Return DialogAnswer.Find(Of T)(Part, name)
        End Function

        ''' <summary>The controls of type T anywhere on the screen.</summary>
        Public Function All(Of T As Control)() As List(Of T)
            Dim found As New List(Of T)
            Collect(Part, found)
            Return found
        End Function

        Private Shared Sub Collect(Of T As Control)(root As Control, found As List(Of T))
            For Each child As Control In root.Controls
                If TypeOf child Is T Then found.Add(DirectCast(child, T))
                Collect(child, found)
            Next
        End Sub

        ''' <summary>A field of the screen's own class or of its bases (a WithEvents field is a property).</summary>
        Public Function Field(Of T)(name As String) As T
            Dim type = Part.GetType()
            While type IsNot Nothing
                Dim f = type.GetField(name, Hidden Or BindingFlags.DeclaredOnly)
                If f IsNot Nothing Then Return CType(f.GetValue(Part), T)
                Dim p = type.GetProperty(name, Hidden Or BindingFlags.DeclaredOnly)
                If p IsNot Nothing Then Return CType(p.GetValue(Part), T)
                type = type.BaseType
            End While
            Throw New MissingFieldException(Part.GetType().Name, name)
        End Function

        ''' <summary>What the host's status line shows last.</summary>
        Public ReadOnly Property Message As String
            Get
                Dim host = GetType(UIPart).GetField("_host", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Part)
                Dim panel = host.GetType().GetProperty("StatusBarPanel1", Hidden).GetValue(host)
                Return CStr(CallByName(panel, "Tag", CallType.Get))
            End Get
        End Property

        ''' <summary>Answers the next confirmation with its OK or Cancel button.</summary>
        Public Shared Sub Answer(ok As Boolean)
            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, If(ok, "btnOK", "btnCancel")).PerformClick())
        End Sub
    End Class
End Namespace
