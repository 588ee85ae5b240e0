Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelGadget
    Inherits UIGadget

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'VWG: The following procedure is required by the VisionWebGUI Designer.
    'It can be modified using the VisionWebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuBrowser = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnRefresh = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSettings = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem2 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnPrint = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnReport = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnExcel = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSaveAsPdf = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSendEmail = New Gizmox.WebGUI.Forms.MenuItem()
        Me.ToolStripSeparator1 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnZoomIn = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnZoomOut = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnOriginal = New Gizmox.WebGUI.Forms.MenuItem()
        Me.ToolStripSeparator2 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnOpen = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnClose = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnDelete = New Gizmox.WebGUI.Forms.MenuItem()
        Me.WebBrowser1 = New SHtmlBox()
        Me.GPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GPanel
        '
        Me.GPanel.ContextMenu = Me.mnuBrowser
        Me.GPanel.Controls.Add(Me.WebBrowser1)
        Me.GPanel.Size = New System.Drawing.Size(613, 388)
        Me.GPanel.Controls.SetChildIndex(Me.WebBrowser1, 0)
        Me.GPanel.Controls.SetChildIndex(Me.btnClose, 0)
        '
        'Head
        '
        Me.Head.ContextMenu = Me.mnuBrowser
        Me.Head.DockPadding.Left = 5
        Me.Head.ForeColor = System.Drawing.Color.DimGray
        Me.Head.Size = New System.Drawing.Size(613, 20)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(572, 1)
        '
        'mnuBrowser
        '
        Me.mnuBrowser.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnRefresh, Me.cmnSettings, Me.MenuItem2, Me.cmnPrint, Me.cmnReport, Me.cmnExcel, Me.cmnSaveAsPdf, Me.cmnSendEmail, Me.ToolStripSeparator1, Me.cmnZoomIn, Me.cmnZoomOut, Me.cmnOriginal, Me.ToolStripSeparator2, Me.cmnOpen, Me.cmnClose, Me.cmnDelete})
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
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'cmnPrint
        '
        Me.cmnPrint.Index = 3
        Me.cmnPrint.Tag = "Print"
        Me.cmnPrint.Text = "Print"
        '
        'cmnReport
        '
        Me.cmnReport.Index = 4
        Me.cmnReport.Tag = "Report"
        Me.cmnReport.Text = "Report"
        '
        'cmnExcel
        '
        Me.cmnExcel.Index = 5
        Me.cmnExcel.Tag = "Excel"
        Me.cmnExcel.Text = "To Excel"
        '
        'cmnSaveAsPdf
        '
        Me.cmnSaveAsPdf.Index = 6
        Me.cmnSaveAsPdf.Tag = "SaveAsPdf"
        Me.cmnSaveAsPdf.Text = "To Pdf"
        '
        'cmnSendEmail
        '
        Me.cmnSendEmail.Index = 7
        Me.cmnSendEmail.Tag = "SendEmail"
        Me.cmnSendEmail.Text = "Send Email"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Index = 8
        Me.ToolStripSeparator1.Text = "-"
        '
        'cmnZoomIn
        '
        Me.cmnZoomIn.Index = 9
        Me.cmnZoomIn.Tag = "ZoomIn"
        Me.cmnZoomIn.Text = "Zoom In"
        '
        'cmnZoomOut
        '
        Me.cmnZoomOut.Index = 10
        Me.cmnZoomOut.Tag = "ZoomOut"
        Me.cmnZoomOut.Text = "Zoom Out"
        '
        'cmnOriginal
        '
        Me.cmnOriginal.Index = 11
        Me.cmnOriginal.Tag = "Original"
        Me.cmnOriginal.Text = "Original"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Index = 12
        Me.ToolStripSeparator2.Text = "-"
        '
        'cmnOpen
        '
        Me.cmnOpen.Index = 13
        Me.cmnOpen.Tag = "Open"
        Me.cmnOpen.Text = "Open"
        '
        'cmnClose
        '
        Me.cmnClose.Index = 14
        Me.cmnClose.Tag = "Close"
        Me.cmnClose.Text = "Close"
        '
        'cmnDelete
        '
        Me.cmnDelete.Index = 15
        Me.cmnDelete.Tag = "Delete"
        Me.cmnDelete.Text = "Delete"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.ContentType = "text/html"
        Me.WebBrowser1.ContextMenu = Me.mnuBrowser
        Me.WebBrowser1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.WebBrowser1.Expires = -1
        Me.WebBrowser1.Html = "<HTML><a href=""lanletec://action.refresh"">Refresh</a></HTML>"
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(613, 388)
        Me.WebBrowser1.TabIndex = 0
        '
        'ExcelGadget
        '
        Me.Size = New System.Drawing.Size(613, 408)
        Me.GPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuBrowser As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnPrint As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSendEmail As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents ToolStripSeparator1 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnZoomIn As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnZoomOut As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnOriginal As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnExcel As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSaveAsPdf As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents ToolStripSeparator2 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnReport As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents WebBrowser1 As SHtmlBox
    Friend WithEvents cmnRefresh As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem2 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSettings As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnClose As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnOpen As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDelete As Gizmox.WebGUI.Forms.MenuItem
End Class
End Namespace
