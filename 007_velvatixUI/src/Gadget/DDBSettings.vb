' A settings dialog that binds the passed DDB object to the form's binding source on Load and
' closes with an OK result when OK is pressed.
Imports velvatix.BO
Namespace Gadget
Public Class DDBSettings
    Friend _DDB As velvatix.BO.Gadget.DDB
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler MyBase.Load, AddressOf DDBSettings_Load
    End Sub
    Public Sub New(ByVal pDDB As velvatix.BO.Gadget.DDB)
        MyBase.New()
        InitializeComponent()

        ' Stored before Load fires, so the Load handler can bind it.
        _DDB = pDDB

        AddHandler MyBase.Load, AddressOf DDBSettings_Load
    End Sub
    ''' <summary>The boxes show the dashboard given (its variables, sharing, owner) and write back to it.</summary>
    Private Sub DDBSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With the parameterless constructor _DDB stays Nothing, so binding is skipped.
        If _DDB IsNot Nothing Then DDBBindingSource.DataSource = _DDB
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Set before Close so the caller sees OK once the dialog ends.
        MyBase.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        MyBase.Close()
    End Sub
End Class
End Namespace
