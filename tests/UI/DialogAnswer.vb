Imports SWF = System.Windows.Forms

Namespace UI
    ''' <summary>
    ''' Answers the next modal dialog of a type once it waits for the user: the dialog's modal loop
    ''' goes idle, the answer runs on it (type, click), as a user would.
    ''' </summary>
    Friend NotInheritable Class DialogAnswer
        Private Sub New()
        End Sub

        ''' <param name="onlyNew">Leaves alone the dialogs of that type already open (a message left beside a screen).</param>
        Public Shared Sub [Next](Of T As Gizmox.WebGUI.Forms.Form)(answer As Action(Of T), Optional onlyNew As Boolean = False)
            Dim open = If(onlyNew, SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList(), New List(Of SWF.Form))
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                              Dim dialog = window.Controls.OfType(Of T)().FirstOrDefault()
                              If dialog Is Nothing OrElse Not window.Visible OrElse open.Contains(window) Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              answer(dialog)
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
        End Sub

        ''' <summary>The control of that name anywhere on the form (headers of headered panels too).</summary>
        Public Shared Function Find(Of TControl As Gizmox.WebGUI.Forms.Control)(form As Gizmox.WebGUI.Forms.Control, name As String) As TControl
            Dim children = form.Controls.Cast(Of Gizmox.WebGUI.Forms.Control)().ToList()
            Dim headered = TryCast(form, Gizmox.WebGUI.Forms.HeaderedPanel)
            If headered IsNot Nothing AndAlso headered.Header IsNot Nothing Then children.Add(headered.Header)
            For Each child As Gizmox.WebGUI.Forms.Control In children
                If child.Name = name AndAlso TypeOf child Is TControl Then Return DirectCast(child, TControl)
                Dim found = Find(Of TControl)(child, name)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function
    End Class
End Namespace
