<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TIDL(Of T As Csla.BusinessBase(Of T))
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
        Me.btnImport = New Gizmox.WebGUI.Forms.Button()
        Me.HeadPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.chkUpdate = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkInsert = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnUploadFile = New Gizmox.WebGUI.Forms.Button()
        Me.BodyPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.CmsGridEx1 = New velvatix.UI.cmsDataGridView(Me.components)
        Me.HeadPanel.SuspendLayout()
        Me.BodyPanel.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(834, 6)
        Me.btnImport.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(120, 37)
        Me.btnImport.TabIndex = 5
        Me.btnImport.Text = "&Import"
        '
        'HeadPanel
        '
        Me.HeadPanel.Controls.Add(Me.btnImport)
        Me.HeadPanel.Controls.Add(Me.chkUpdate)
        Me.HeadPanel.Controls.Add(Me.chkInsert)
        Me.HeadPanel.Controls.Add(Me.btnUploadFile)
        Me.HeadPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.HeadPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeadPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.HeadPanel.Name = "HeadPanel"
        Me.HeadPanel.Size = New System.Drawing.Size(967, 49)
        Me.HeadPanel.TabIndex = 1
        '
        'chkUpdate
        '
        Me.chkUpdate.Checked = True
        Me.chkUpdate.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkUpdate.Location = New System.Drawing.Point(115, 13)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Size = New System.Drawing.Size(71, 20)
        Me.chkUpdate.TabIndex = 8
        Me.chkUpdate.Text = "Update"
        '
        'chkInsert
        '
        Me.chkInsert.Checked = True
        Me.chkInsert.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.chkInsert.Location = New System.Drawing.Point(21, 13)
        Me.chkInsert.Name = "chkInsert"
        Me.chkInsert.Size = New System.Drawing.Size(60, 20)
        Me.chkInsert.TabIndex = 8
        Me.chkInsert.Text = "Insert"
        '
        'btnUploadFile
        '
        Me.btnUploadFile.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnUploadFile.Location = New System.Drawing.Point(678, 7)
        Me.btnUploadFile.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnUploadFile.Name = "btnUploadFile"
        Me.btnUploadFile.Size = New System.Drawing.Size(120, 34)
        Me.btnUploadFile.TabIndex = 6
        Me.btnUploadFile.Text = "Upload"
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.GridEX1)
        Me.BodyPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BodyPanel.Location = New System.Drawing.Point(0, 49)
        Me.BodyPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.BodyPanel.Name = "BodyPanel"
        Me.BodyPanel.Size = New System.Drawing.Size(967, 523)
        Me.BodyPanel.TabIndex = 2
        '
        'GridEX1
        '
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(967, 523)
        Me.GridEX1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.400001!)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 572)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(967, 23)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'CmsGridEx1
        '
        '
        'TIDL
        '
        Me.Controls.Add(Me.BodyPanel)
        Me.Controls.Add(Me.HeadPanel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(967, 595)
        Me.Text = "TIDL"
        Me.HeadPanel.ResumeLayout(False)
        Me.BodyPanel.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HeadPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BodyPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnUploadFile As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnImport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents CmsGridEx1 As cmsDataGridView
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents chkUpdate As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkInsert As Gizmox.WebGUI.Forms.CheckBox
End Class
