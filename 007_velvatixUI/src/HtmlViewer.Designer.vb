<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlViewer
    Inherits Gizmox.WebGUI.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non apportare modifiche mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBrowser1 = New velvatix.UI.SHtmlBox()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.ContentType = "text/html"
        Me.WebBrowser1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WebBrowser1.Expires = -1
        Me.WebBrowser1.Html = "<HTML>No content.</HTML>"
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(906, 535)
        Me.WebBrowser1.TabIndex = 0
        '
        'HtmlViewer
        '
        Me.Controls.Add(Me.WebBrowser1)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(906, 535)
        Me.Text = "HtmlViewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As velvatix.UI.SHtmlBox
End Class
