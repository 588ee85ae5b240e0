' Stand-in for Visual WebGUI (Gizmox.WebGUI): what the PI screens need beyond the rest of the
' stand-in. A BindingSource's AddNew makes the new item the current one: the movement entry adds a
' line and types its values into the current line.

Namespace Gizmox.WebGUI.Forms

    Partial Public Class BindingSource

        Public Overrides Function AddNew() As Object
            If mblnFirstItems Then Return Nothing
            Dim objItem As Object = MyBase.AddNew()
            Dim intIndex As Integer = List.IndexOf(objItem)
            If intIndex >= 0 Then Position = intIndex
            Return objItem
        End Function

    End Class

End Namespace
