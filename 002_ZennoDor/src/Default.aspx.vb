' Sends every request for this page straight on to Main.ashx, and passing True ends the current
' response at once.
Partial Class _Default : Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '' Just redirect to Main.ashx
        Web.HttpContext.Current.Response.Redirect("Main.ashx", True)
    End Sub

End Class
