' About box that shows the application version and, when serial information can be fetched, the
' registered company name. The fetched info is also stored in the client context. Popup shows the
' box modally and disposes of it afterwards.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Public Class About : Inherits Gizmox.WebGUI.Forms.Form

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        Me.lbVersion.Text = "Version:" + My.Application.Info.Version.ToString
        ' If fetching fails, the exception is swallowed, so the licence label and the client
        ' context are left as they were.
        Try
            Dim info As velvatix.Helper.LanletecSerialInfo = velvatix.Helper.LanletecSerialInfo.FetchSerialInfo
            Csla.ApplicationContext.ClientContext("SerialInfo") = info
            Me.lbLisence.Text = String.Format("Registered for the sole use of {0}.", info.CompanyName)
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub Popup()
        Using aboutForm As New About
            aboutForm.ShowDialog()
        End Using
    End Sub
End Class
