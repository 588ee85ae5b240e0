<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarPlaceHolder
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar1 = New Gizmox.WebGUI.Forms.ToolBar()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = Gizmox.WebGUI.Forms.ToolBarAppearance.Normal
        Me.ToolBar1.DragHandle = True
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.MenuHandle = True
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(766, 42)
        Me.ToolBar1.TabIndex = 0
        '
        'BarPlaceHolder
        '
        Me.Controls.Add(Me.ToolBar1)
        Me.Size = New System.Drawing.Size(766, 48)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolBar1 As Gizmox.WebGUI.Forms.ToolBar
End Class
