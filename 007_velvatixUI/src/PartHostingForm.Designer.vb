<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PartHostingForm
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.WP = New Gizmox.WebGUI.Forms.Panel()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.StatusBarPanel1 = New Gizmox.WebGUI.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New Gizmox.WebGUI.Forms.StatusBarPanel()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.AutoScroll = True
        Me.WP.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(CType(0, Short))
        Me.WP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WP.Location = New System.Drawing.Point(0, 0)
        Me.WP.Name = "WP"
        Me.WP.Size = New System.Drawing.Size(992, 432)
        Me.WP.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(CType(0, Short))
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 432)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New Gizmox.WebGUI.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Panels.AddRange(New Gizmox.WebGUI.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusStrip1.ShowPanels = True
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = Gizmox.WebGUI.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Text = "Ready"
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.StatusBarPanel2.AutoSize = Gizmox.WebGUI.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.Text = "Status"
        '
        'PartHostingForm
        '
        Me.AutoScroll = True
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(CType(0, Short))
        Me.Controls.Add(Me.WP)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Sizable
        Me.Size = New System.Drawing.Size(992, 454)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.Manual
        Me.Text = "PartHostingForm"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WP As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As Gizmox.WebGUI.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As Gizmox.WebGUI.Forms.StatusBarPanel
End Class
