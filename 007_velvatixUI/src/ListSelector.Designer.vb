<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListSelector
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView()
        Me.panelButtons = New Gizmox.WebGUI.Forms.Panel()
        Me.btnRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.CmsListView1 = New velvatix.UI.cmsListView(Me.components)
        Me.KryptonPanel.SuspendLayout()
        Me.panelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.ListView1)
        Me.KryptonPanel.Controls.Add(Me.panelButtons)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(1280, 430)
        Me.KryptonPanel.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.AutoGenerateColumns = True
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "GridEX1"
        Me.ListView1.ShowItemToolTips = False
        Me.ListView1.Size = New System.Drawing.Size(1280, 387)
        Me.ListView1.TabIndex = 1
        '
        'panelButtons
        '
        Me.panelButtons.Controls.Add(Me.btnRefresh)
        Me.panelButtons.Controls.Add(Me.btnOK)
        Me.panelButtons.Controls.Add(Me.btnCancel)
        Me.panelButtons.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(0, 387)
        Me.panelButtons.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Size = New System.Drawing.Size(1280, 43)
        Me.panelButtons.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.btnRefresh.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(236, 43)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(834, 0)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(219, 43)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(1053, 0)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(227, 43)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'CmsListView1
        '
        Me.CmsListView1.TargetList = Nothing
        '
        'ListSelector
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.Size = New System.Drawing.Size(1280, 430)
        Me.Text = "ListSelector"
        Me.KryptonPanel.ResumeLayout(False)
        Me.panelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents panelButtons As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView
    Friend WithEvents CmsListView1 As cmsListView
End Class
