Imports Gizmox.WebGUI.Forms

Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ABBRUI
    Inherits velvatix.UI.UIPart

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
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.ABBRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CmsGridEx1 = New velvatix.UI.cmsDataGridView(Me.components)
        Me.Part.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        CType(Me.GridEX1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ABBRBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Part
        '
        Me.Part.Controls.Add(Me.GridEX1)
        Me.Part.Controls.Add(Me.ConfirmPanel)
        Me.Part.Size = New System.Drawing.Size(700, 571)
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 541)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(698, 28)
        Me.ConfirmPanel.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(603, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'GridEX1
        '
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEX1.DataSource = Me.ABBRBindingSource
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(698, 541)
        Me.GridEX1.TabIndex = 4
        '
        'ABBRBindingSource
        '
        Me.ABBRBindingSource.DataSource = GetType(velvatix.BO.HR.ABBR)
        '
        'CmsGridEx1
        '
        Me.CmsGridEx1.TargetDGV = Nothing
        '
        'ABBRUI
        '
        Me.Location = New System.Drawing.Point(0, -154)
        Me.Size = New System.Drawing.Size(700, 571)
        Me.Part.ResumeLayout(false)
        Me.ConfirmPanel.ResumeLayout(false)
        CType(Me.GridEX1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ABBRBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Private WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Public WithEvents CmsGridEx1 As velvatix.UI.cmsDataGridView
    Friend WithEvents ABBRBindingSource As Gizmox.WebGUI.Forms.BindingSource
End Class
End Namespace
