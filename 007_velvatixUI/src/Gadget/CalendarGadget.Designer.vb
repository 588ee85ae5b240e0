Imports Gizmox.WebGUI.Forms
Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarGadget
    Inherits velvatix.UI.Gadget.UIGadget

    'Form overrides dispose to clean up the component list.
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
        Me.MonthCalendar1 = New Gizmox.WebGUI.Forms.MonthCalendar()
        Me.mnuCalendar = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnSettings = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem5 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnDelete = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnOpen = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnClose = New Gizmox.WebGUI.Forms.MenuItem()
        Me.GPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GPanel
        '
        Me.GPanel.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.GPanel.Controls.Add(Me.MonthCalendar1)
        Me.GPanel.Size = New System.Drawing.Size(431, 352)
        Me.GPanel.Controls.SetChildIndex(Me.MonthCalendar1, 0)
        Me.GPanel.Controls.SetChildIndex(Me.btnClose, 0)
        '
        'Head
        '
        Me.Head.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.Head.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Head.Dock = Gizmox.WebGUI.Forms.DockStyle.None
        Me.Head.Location = New System.Drawing.Point(373, 322)
        Me.Head.Padding = New Gizmox.WebGUI.Forms.Padding(0)
        Me.Head.Size = New System.Drawing.Size(25, 20)
        Me.Head.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(404, 332)
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.MonthCalendar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.Size = New System.Drawing.Size(346, 297)
        Me.MonthCalendar1.TabIndex = 0
        Me.MonthCalendar1.Value = New Date(2012, 5, 8, 12, 43, 45, 546)
        '
        'mnuCalendar
        '
        Me.mnuCalendar.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnSettings, Me.MenuItem5, Me.cmnDelete, Me.cmnOpen, Me.cmnClose})
        '
        'cmnSettings
        '
        Me.cmnSettings.Index = 0
        Me.cmnSettings.Tag = "Settings"
        Me.cmnSettings.Text = "Settings"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'cmnDelete
        '
        Me.cmnDelete.Index = 2
        Me.cmnDelete.Tag = "Delete"
        Me.cmnDelete.Text = "Delete"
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
        'CalendarGadget
        '
        Me.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.Size = New System.Drawing.Size(431, 352)
        Me.GPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MonthCalendar1 As Gizmox.WebGUI.Forms.MonthCalendar
    Friend WithEvents mnuCalendar As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnSettings As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem5 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDelete As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnOpen As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnClose As Gizmox.WebGUI.Forms.MenuItem
End Class
End Namespace
