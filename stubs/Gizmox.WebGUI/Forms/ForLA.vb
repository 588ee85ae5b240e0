' Stand-in for Visual WebGUI (Gizmox.WebGUI): what the ledger's screens (velvatix.UI.LA) need of it
' beyond the rest of the stand-in.
Namespace Gizmox.WebGUI.Forms

    Partial Public Class BindingSource
        ''' <summary>
        ''' The item added becomes the current one, so the boxes bound to the source edit it (a
        ''' journal entry's new line); the Windows Forms one under Mono leaves the position as it was.
        ''' </summary>
        Public Overrides Function AddNew() As Object
            Dim item As Object = MyBase.AddNew()
            Dim index As Integer = IndexOf(item)
            If index >= 0 Then Position = index
            Return item
        End Function
    End Class
End Namespace
