Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QDEX
    Inherits velvatix.UI.UIPart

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
        Me.GridEx1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.Part.SuspendLayout()
        CType(Me.GridEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.GridEx1)
        '
        'GridEx1
        '
        Me.GridEx1.AllowUserToAddRows = False
        Me.GridEx1.AllowUserToDeleteRows = False
        Me.GridEx1.AllowUserToOrderColumns = True
        Me.GridEx1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEx1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.GridEx1.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEx1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GridEx1.ItemsPerPage = 50
        Me.GridEx1.LazyMode = True
        Me.GridEx1.Location = New System.Drawing.Point(0, 0)
        Me.GridEx1.Name = "GridEx1"
        Me.GridEx1.ReadOnly = True
        Me.GridEx1.RowHeadersWidth = 25
        Me.GridEx1.RowTemplate.ReadOnly = True
        Me.GridEx1.RowTemplate.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.GridEx1.Size = New System.Drawing.Size(820, 533)
        Me.GridEx1.TabIndex = 0
        '
        'QDEX
        '
        Me.Part.ResumeLayout(False)
        CType(Me.GridEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridEx1 As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents miniPrint As Gizmox.WebGUI.Forms.Button
    Private WithEvents miniRefresh As Gizmox.WebGUI.Forms.Button
    Private WithEvents settings As Gizmox.WebGUI.Forms.Button

    Private WithEvents CmsGridEx1 As cmsDataGridView
End Class
