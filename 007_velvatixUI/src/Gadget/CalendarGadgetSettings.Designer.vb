Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarGadgetSettings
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
        Me.labFrom = New Gizmox.WebGUI.Forms.Label()
        Me.FromKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.chkBorder = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbBorder = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'labFrom
        '
        Me.labFrom.Location = New System.Drawing.Point(29, 26)
        Me.labFrom.Name = "lbFrom"
        Me.labFrom.Size = New System.Drawing.Size(45, 20)
        Me.labFrom.TabIndex = 54
        Me.labFrom.Text = "From"
        '
        'FromKryptonTextBox
        '
        Me.FromKryptonTextBox.Location = New System.Drawing.Point(184, 23)
        Me.FromKryptonTextBox.Name = "FromKryptonTextBox"
        Me.FromKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.FromKryptonTextBox.TabIndex = 53
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(209, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 55
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkBorder.Location = New System.Drawing.Point(184, 88)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(32, 17)
        Me.chkBorder.TabIndex = 2
        Me.chkBorder.Text = "_"
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(29, 88)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(38, 13)
        Me.lbBorder.TabIndex = 42
        Me.lbBorder.Text = "Show Border"
        '
        'CalendarGadgetSettings
        '
        Me.Controls.Add(Me.lbBorder)
        Me.Controls.Add(Me.chkBorder)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.labFrom)
        Me.Controls.Add(Me.FromKryptonTextBox)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(370, 180)
        Me.Text = "Calendar Settings"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labFrom As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkBorder As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbBorder As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
