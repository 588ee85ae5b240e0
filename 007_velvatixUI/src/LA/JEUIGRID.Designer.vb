Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEUIGRID
    Inherits UIPart

    'UserControl Ã¼berschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JEUIGRID))
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.LinesBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.Part.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.GridEX1)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Size = New System.Drawing.Size(896, 562)
        '
        'GridEX1
        '
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEX1.DataSource = Me.LinesBindingSource
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEX1.Location = New System.Drawing.Point(0, 25)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(894, 518)
        Me.GridEX1.TabIndex = 1
        '
        'LinesBindingSource
        '
        Me.LinesBindingSource.DataSource = GetType(velvatix.BO.LA.JLine)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChangeDelay
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(894, 42)
        Me.ActionBar1.TabIndex = 2
        '
        'JEUIGRID
        '
        Me.Size = New System.Drawing.Size(896, 562)
        Me.Part.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents LinesBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
End Class
End Namespace
