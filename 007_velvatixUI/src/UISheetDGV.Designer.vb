<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UISheetDGV
    Inherits cmdUIPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Protected components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UISheetDGV))
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView
        Me.QueryWorkSheetBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ActionBar1 = New velvatix.UI.ActionBar
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.Part.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QueryWorkSheetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.Panel1)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Size = New System.Drawing.Size(961, 579)
        Me.Part.Text = ""
        '
        'GridEX1
        '
        Me.GridEX1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent)
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEX1.DataSource = Me.QueryWorkSheetBindingSource
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEX1.LazyMode = True
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.ReadOnly = True
        Me.GridEX1.RowTemplate.Height = 26
        Me.GridEX1.Size = New System.Drawing.Size(959, 537)
        Me.GridEX1.TabIndex = 1
        Me.GridEX1.VirtualMode = True
        '
        'QueryWorkSheetBindingSource
        '
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.DockPadding.Bottom = 2
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 2)
        Me.ActionBar1.Size = New System.Drawing.Size(959, 41)
        Me.ActionBar1.SpecCmd1 = "btnPrint"
        Me.ActionBar1.SpecCmd2 = "btnRefresh"
        Me.ActionBar1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.Panel1.Controls.Add(Me.GridEX1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 537)
        Me.Panel1.TabIndex = 4
        '
        'UISheetDGV
        '
        Me.Size = New System.Drawing.Size(961, 579)
        Me.Part.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QueryWorkSheetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents QueryWorkSheetBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Public WithEvents ActionBar1 As velvatix.UI.ActionBar
    Public WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Public WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
