Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartGadget
    Inherits velvatix.UI.Gadget.UIGadget

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartGadget))
        Me.Chart1 = New velvatix.UI.MyMSChart()
        Me.mnuChart = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnRefresh = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSettings = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem9 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnChart = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSeries = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnAreas = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnTitle = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnLegend = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnReset = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem11 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem5 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnOpen = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnDelete = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnClose = New Gizmox.WebGUI.Forms.MenuItem()
        Me.GPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GPanel
        '
        Me.GPanel.Controls.Add(Me.Chart1)
        Me.GPanel.Controls.SetChildIndex(Me.Chart1, 0)
        Me.GPanel.Controls.SetChildIndex(Me.btnClose, 0)
        '
        'Head
        '
        Me.Head.DockPadding.Left = 5
        '
        'Chart1
        '
        Me.Chart1.AutoScroll = False
        Me.Chart1.ContextMenu = Me.mnuChart
        Me.Chart1.ControlCode = resources.GetString("Chart1.ControlCode")
        Me.Chart1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Chart1.Size = New System.Drawing.Size(485, 250)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        Me.Chart1.wrpBackColor = System.Drawing.Color.White
        Me.Chart1.wrpBorderColor = System.Drawing.Color.Empty
        Me.Chart1.wrpBorderStyle = System.Web.UI.WebControls.BorderStyle.NotSet
        Me.Chart1.wrpBorderWidth = System.Web.UI.WebControls.Unit.Empty
        Me.Chart1.wrpForeColor = System.Drawing.Color.Empty
        Me.Chart1.wrpHeight = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Me.Chart1.wrpRightToLeft = Gizmox.WebGUI.Forms.RightToLeft.No
        Me.Chart1.wrpWidth = New System.Web.UI.WebControls.Unit(303.0R, System.Web.UI.WebControls.UnitType.Pixel)
        '
        'mnuChart
        '
        Me.mnuChart.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnRefresh, Me.cmnSettings, Me.MenuItem9, Me.cmnChart, Me.cmnSeries, Me.cmnAreas, Me.cmnTitle, Me.cmnLegend, Me.cmnReset, Me.MenuItem11, Me.MenuItem5, Me.cmnOpen, Me.cmnDelete, Me.cmnClose})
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
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "-"
        '
        'cmnChart
        '
        Me.cmnChart.Index = 3
        Me.cmnChart.Tag = "Chart"
        Me.cmnChart.Text = "Chart"
        '
        'cmnSeries
        '
        Me.cmnSeries.Index = 4
        Me.cmnSeries.Tag = "Series"
        Me.cmnSeries.Text = "Series"
        '
        'cmnAreas
        '
        Me.cmnAreas.Index = 5
        Me.cmnAreas.Tag = "Areas"
        Me.cmnAreas.Text = "Areas"
        '
        'cmnTitle
        '
        Me.cmnTitle.Index = 6
        Me.cmnTitle.Tag = "Title"
        Me.cmnTitle.Text = "Title"
        '
        'cmnLegend
        '
        Me.cmnLegend.Index = 7
        Me.cmnLegend.Tag = "Legend"
        Me.cmnLegend.Text = "Legend"
        '
        'cmnReset
        '
        Me.cmnReset.Index = 8
        Me.cmnReset.Tag = "Reset"
        Me.cmnReset.Text = "Reset"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 9
        Me.MenuItem11.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 10
        Me.MenuItem5.Tag = "Print"
        Me.MenuItem5.Text = "Print"
        '
        'cmnOpen
        '
        Me.cmnOpen.Index = 11
        Me.cmnOpen.Tag = "Open"
        Me.cmnOpen.Text = "Open"
        '
        'cmnDelete
        '
        Me.cmnDelete.Index = 12
        Me.cmnDelete.Tag = "Delete"
        Me.cmnDelete.Text = "Delete"
        '
        'cmnClose
        '
        Me.cmnClose.Index = 13
        Me.cmnClose.Tag = "Close"
        Me.cmnClose.Text = "Close"
        '
        'ChartGadget
        '
        Me.BackColor = System.Drawing.Color.White
        Me.GPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart1 As MyMSChart
    Friend WithEvents mnuChart As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnRefresh As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSettings As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem9 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem11 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnOpen As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDelete As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnClose As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnReset As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSeries As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnAreas As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnTitle As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnLegend As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem5 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnChart As Gizmox.WebGUI.Forms.MenuItem

End Class
End Namespace
