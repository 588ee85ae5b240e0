Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

<MetadataTagAttribute("PRINTUI")> _
Partial Class PRINTUI
    Inherits UIPart

    'Control overrides dispose to clean up component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HtmlBox1 = New SHtmlBox()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.HtmlBox1)
        '
        'HtmlBox1
        '
        Me.HtmlBox1.ContentType = "text/html"
        Me.HtmlBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.HtmlBox1.Expires = -1
        Me.HtmlBox1.Html = "<HTML>No content.</HTML>"
        Me.HtmlBox1.Location = New System.Drawing.Point(0, 0)
        Me.HtmlBox1.Name = "HtmlBox1"
        Me.HtmlBox1.Size = New System.Drawing.Size(1054, 585)
        Me.HtmlBox1.TabIndex = 0
        '
        'PRINTUI
        '
        Me.Size = New System.Drawing.Size(1056, 587)
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HtmlBox1 As SHtmlBox

End Class
