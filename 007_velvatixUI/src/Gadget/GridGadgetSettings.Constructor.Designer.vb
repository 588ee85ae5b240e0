Namespace Gadget
Partial Class GridGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
End Namespace
