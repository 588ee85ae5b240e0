Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlGadget
    Inherits velvatix.UI.Gadget.UIGadget

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBrowser1 = New SHtmlBox
        Me.mnuHTML = New Gizmox.WebGUI.Forms.ContextMenu
        Me.cmnRefresh = New Gizmox.WebGUI.Forms.MenuItem
        Me.cmnSettings = New Gizmox.WebGUI.Forms.MenuItem
        Me.MenuItem3 = New Gizmox.WebGUI.Forms.MenuItem
        Me.cmnOpen = New Gizmox.WebGUI.Forms.MenuItem
        Me.cmnClose = New Gizmox.WebGUI.Forms.MenuItem
        Me.cmnDelete = New Gizmox.WebGUI.Forms.MenuItem
        Me.GPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GPanel
        '
        Me.GPanel.Controls.Add(Me.WebBrowser1)
        Me.GPanel.Location = New System.Drawing.Point(0, 20)
        Me.GPanel.Size = New System.Drawing.Size(642, 403)
        Me.GPanel.Controls.SetChildIndex(Me.WebBrowser1, 0)
        Me.GPanel.Controls.SetChildIndex(Me.btnClose, 0)
        '
        'Head
        '
        Me.Head.DockPadding.Left = 5
        Me.Head.Size = New System.Drawing.Size(642, 20)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(601, 0)
        '
        'WebBrowser1
        '
        Me.WebBrowser1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.WebBrowser1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.WebBrowser1.ContentType = "text/html"
        Me.WebBrowser1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WebBrowser1.Expires = -1
        Me.WebBrowser1.Html = "<HTML><a href=""lanletec://refresh"">Refresh</a></HTML>"
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(642, 403)
        Me.WebBrowser1.TabIndex = 0
        '
        'mnuHTML
        '
        Me.mnuHTML.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnRefresh, Me.cmnSettings, Me.MenuItem3, Me.cmnOpen, Me.cmnClose, Me.cmnDelete})
        '
        'cmnRefresh
        '
        Me.cmnRefresh.Index = 0
        Me.cmnRefresh.Tag = "Refresh"
        Me.cmnRefresh.Text = "Refresh"
        '
        'cmnSettings
        '
        Me.cmnSettings.Index = 1
        Me.cmnSettings.Tag = "Settings"
        Me.cmnSettings.Text = "Settings"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'cmnOpen
        '
        Me.cmnOpen.Index = 3
        Me.cmnOpen.Tag = "Open"
        Me.cmnOpen.Text = "Open"
        '
        'cmnClose
        '
        Me.cmnClose.Index = 4
        Me.cmnClose.Tag = "Close"
        Me.cmnClose.Text = "Close"
        '
        'cmnDelete
        '
        Me.cmnDelete.Index = 5
        Me.cmnDelete.Tag = "Delete"
        Me.cmnDelete.Text = "Delete"
        '
        'HtmlGadget
        '
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4, 2, 4, 2)
        Me.Size = New System.Drawing.Size(642, 403)
        Me.GPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As SHtmlBox
    Friend WithEvents mnuHTML As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnRefresh As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSettings As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem3 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnOpen As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnClose As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDelete As Gizmox.WebGUI.Forms.MenuItem

End Class
End Namespace
