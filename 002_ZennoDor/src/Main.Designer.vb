<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits Gizmox.WebGUI.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WorkSpace = New Gizmox.WebGUI.Forms.Panel()
        Me.commandLabel = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.WelcomeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.txtStatus = New Gizmox.WebGUI.Forms.StatusBar()
        Me.StatusBarPanel1 = New Gizmox.WebGUI.Forms.StatusBarPanel()
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.ShowFullMessage = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuDownloadLogFile = New Gizmox.WebGUI.Forms.MenuItem()
        Me.IndicatorPanel = New Gizmox.WebGUI.Forms.StatusBarPanel()
        Me.ContextMenu2 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.btnExitLanletec = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnChangePassword = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnChangeDB = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnChangeBudget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnRefreshRefData = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnCommand = New Gizmox.WebGUI.Forms.MenuItem()
        Me.btnAbout = New Gizmox.WebGUI.Forms.MenuItem()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1.SuspendLayout()
        Me.WorkSpace.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndicatorPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WorkSpace)
        Me.Panel1.Controls.Add(Me.txtStatus)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(908, 641)
        Me.Panel1.TabIndex = 0
        '
        'WorkSpace
        '
        Me.WorkSpace.Controls.Add(Me.commandLabel)
        Me.WorkSpace.Controls.Add(Me.WelcomeLabel)
        Me.WorkSpace.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WorkSpace.Location = New System.Drawing.Point(0, 0)
        Me.WorkSpace.Name = "WorkSpace"
        Me.WorkSpace.Size = New System.Drawing.Size(908, 616)
        Me.WorkSpace.TabIndex = 2
        '
        'commandLabel
        '
        Me.commandLabel.AutoSize = True
        Me.commandLabel.LinkColor = System.Drawing.Color.Blue
        Me.commandLabel.Location = New System.Drawing.Point(37, 68)
        Me.commandLabel.Name = "commandLabel"
        Me.commandLabel.Size = New System.Drawing.Size(56, 13)
        Me.commandLabel.TabIndex = 1
        Me.commandLabel.TabStop = True
        Me.commandLabel.Text = "Click here to launch command"
        '
        'WelcomeLabel
        '
        Me.WelcomeLabel.AutoSize = True
        Me.WelcomeLabel.Location = New System.Drawing.Point(37, 29)
        Me.WelcomeLabel.Name = "WelcomeLabel"
        Me.WelcomeLabel.Size = New System.Drawing.Size(38, 13)
        Me.WelcomeLabel.TabIndex = 0
        Me.WelcomeLabel.Text = "Welcome to ZennoDor."
        '
        'txtStatus
        '
        Me.txtStatus.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(1, 0, 1, 1)
        Me.txtStatus.Location = New System.Drawing.Point(0, 616)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Panels.AddRange(New Gizmox.WebGUI.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.IndicatorPanel})
        Me.txtStatus.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.txtStatus.ShowPanels = True
        Me.txtStatus.Size = New System.Drawing.Size(908, 25)
        Me.txtStatus.TabIndex = 0
        Me.txtStatus.Text = ".:|Ready|:."
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = Gizmox.WebGUI.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.ContextMenu = Me.ContextMenu1
        Me.StatusBarPanel1.Text = " "
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.ShowFullMessage, Me.mnuDownloadLogFile})
        '
        'ShowFullMessage
        '
        Me.ShowFullMessage.Index = 0
        Me.ShowFullMessage.Text = "Show Full Message"
        '
        'mnuDownloadLogFile
        '
        Me.mnuDownloadLogFile.Index = 1
        Me.mnuDownloadLogFile.Text = "Download the Log File"
        '
        'IndicatorPanel
        '
        Me.IndicatorPanel.Alignment = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.IndicatorPanel.AutoSize = Gizmox.WebGUI.Forms.StatusBarPanelAutoSize.Contents
        Me.IndicatorPanel.ContextMenu = Me.ContextMenu2
        Me.IndicatorPanel.Width = 300
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.btnExitLanletec, Me.btnChangePassword, Me.btnChangeDB, Me.btnChangeBudget, Me.btnRefreshRefData, Me.btnCommand, Me.btnAbout})
        '
        'btnExitLanletec
        '
        Me.btnExitLanletec.Icon = New Gizmox.WebGUI.Common.Resources.IconResourceHandle(resources.GetString("btnExitLanletec.Icon"))
        Me.btnExitLanletec.Index = 0
        Me.btnExitLanletec.Text = "LogOut"
        '
        'btnChangePassword
        '
        Me.btnChangePassword.Icon = New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(resources.GetString("btnChangePassword.Icon"))
        Me.btnChangePassword.Index = 1
        Me.btnChangePassword.Text = "Change Password"
        '
        'btnChangeDB
        '
        Me.btnChangeDB.Icon = New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(resources.GetString("btnChangeDB.Icon"))
        Me.btnChangeDB.Index = 2
        Me.btnChangeDB.Text = "Change Entity"
        '
        'btnChangeBudget
        '
        Me.btnChangeBudget.Index = 3
        Me.btnChangeBudget.Text = "Change Ledger"
        '
        'btnRefreshRefData
        '
        Me.btnRefreshRefData.Icon = New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(resources.GetString("btnRefreshRefData.Icon"))
        Me.btnRefreshRefData.Index = 4
        Me.btnRefreshRefData.Text = "Refresh Reference Data"
        '
        'btnCommand
        '
        Me.btnCommand.Index = 5
        Me.btnCommand.Text = "Lanletec Command"
        '
        'btnAbout
        '
        Me.btnAbout.Index = 6
        Me.btnAbout.Text = "About"
        '
        'Main
        '
        Me.Controls.Add(Me.Panel1)
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.MdiChild
        Me.Icon = New Gizmox.WebGUI.Common.Resources.IconResourceHandle(resources.GetString("$this.Icon"))
        Me.KeyFilter = CType(32L, Gizmox.WebGUI.Forms.KeyFilter)
        Me.Size = New System.Drawing.Size(908, 641)
        Me.Text = "LanletecRS"
        Me.WindowState = Gizmox.WebGUI.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.WorkSpace.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndicatorPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtStatus As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents IndicatorPanel As Gizmox.WebGUI.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel1 As Gizmox.WebGUI.Forms.StatusBarPanel
    Friend WithEvents ContextMenu1 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents ShowFullMessage As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuDownloadLogFile As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents WorkSpace As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ContextMenu2 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents btnExitLanletec As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnChangePassword As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnChangeDB As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnChangeBudget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem4 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem5 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem6 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnRefreshRefData As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnCommand As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents btnAbout As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents commandLabel As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents WelcomeLabel As Gizmox.WebGUI.Forms.Label

End Class
