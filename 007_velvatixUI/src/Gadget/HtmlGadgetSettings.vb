' Settings dialog that localizes itself and loads its button, navigation and window images from
' velvatixRes when shown; Save closes it with an OK result.
Namespace Gadget
Public Class HtmlGadgetSettings

    Private Sub ListBoxGadgetSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Localization.Localize(Me)
        btnSave.Image = velvatixRes.ResImg("miniSave.gif", True, Nothing)
        navDataSource.Image = velvatixRes.ResImg("miniDataSource", False, Nothing)
        navVisual.Image = velvatixRes.ResImg("miniVisual", False, Nothing)
        Me.Icon = velvatixRes.ResIco("Parameters", False)
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Setting DialogResult before Close lets the code that opened the dialog tell a save apart
        ' from other ways of closing it.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnOpenHtmlFile_Click(sender As Object, e As EventArgs)
    End Sub
End Class
End Namespace
