Imports velvatix.Helper

Public Class HtmlViewer
    Inherits Gizmox.WebGUI.Forms.Form

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#Region " Public "

    ''' <summary>
    ''' Each call opens a new modeless window. The content replaces the designer's placeholder HTML
    ''' as is.
    ''' </summary>
    Public Shared Sub ShowHtmlText(ByVal title As String, ByVal content As String)
        ' show in modeless form
        Dim hv As New HtmlViewer
        hv.Icon = velvatixRes.ResImg("Html", False, Nothing)
        hv.Text = title
        hv.WebBrowser1.Html = content
        hv.Show()
    End Sub

#End Region ' Public -------------------------------------------------------------------

#Region " Form Event Handler "

    ''' <summary>
    ''' Esc closes the window; it is handled on KeyPress.
    ''' </summary>
    Private Sub HtmlViewer_KeyDown(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(27) Then
            Me.Close()
        End If
    End Sub

#End Region ' Form Event Handler ------------------------------------------------------

End Class
