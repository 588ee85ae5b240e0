<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UIListView
    Inherits velvatix.UI.cmdUIPart

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents CmsListView1 As velvatix.UI.cmsListView

    'Required by the Windows Form Designer
    Protected components As System.ComponentModel.IContainer


    'WARNING: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UIListView))
        Me.ActionBar1 = New velvatix.UI.ActionBar
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView
        Me.CmsListView1 = New velvatix.UI.cmsListView(components)
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.ListView1)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Size = New System.Drawing.Size(1015, 690)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(1013, 43)
        Me.ActionBar1.SpecCmd1 = "btnNoFilter"
        Me.ActionBar1.SpecCmd2 = "btnRefresh"
        Me.ActionBar1.SpecCmd3 = "btnPrint"
        Me.ActionBar1.TabIndex = 1
        '
        'ListView1
        '
        Me.ListView1.AutoGenerateColumns = True
        Me.ListView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.ListView1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.Location = New System.Drawing.Point(0, 43)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = False
        Me.ListView1.Size = New System.Drawing.Size(1013, 645)
        Me.ListView1.TabIndex = 2
        '
        'CmsListView1
        '
        Me.CmsListView1.TargetList = Nothing
        '
        'UIListView
        '
        Me.Size = New System.Drawing.Size(1015, 690)
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView
End Class
