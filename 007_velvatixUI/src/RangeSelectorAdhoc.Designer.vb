<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangeSelectorAdhoc
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.FilterTo = New Gizmox.WebGUI.Forms.Label()
        Me.FilterFrom = New Gizmox.WebGUI.Forms.Label()
        Me.txtTo = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFrom = New Gizmox.WebGUI.Forms.TextBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.FilterTo)
        Me.KryptonPanel1.Controls.Add(Me.FilterFrom)
        Me.KryptonPanel1.Controls.Add(Me.txtTo)
        Me.KryptonPanel1.Controls.Add(Me.txtFrom)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(613, 156)
        Me.KryptonPanel1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(486, 107)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 29)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(346, 107)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 29)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'FilterTo
        '
        Me.FilterTo.Location = New System.Drawing.Point(333, 12)
        Me.FilterTo.Name = "FilterTo"
        Me.FilterTo.Size = New System.Drawing.Size(80, 27)
        Me.FilterTo.TabIndex = 1
        Me.FilterTo.Text = "Code To"
        '
        'FilterFrom
        '
        Me.FilterFrom.Location = New System.Drawing.Point(37, 12)
        Me.FilterFrom.Name = "FilterFrom"
        Me.FilterFrom.Size = New System.Drawing.Size(102, 27)
        Me.FilterFrom.TabIndex = 1
        Me.FilterFrom.Text = "Code From "
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(336, 47)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(252, 22)
        Me.txtTo.TabIndex = 2
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(37, 47)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(275, 22)
        Me.txtFrom.TabIndex = 1
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        Me.ErrorProvider1.ContainerControl = Me
        '
        'RangeSelectorAdhoc
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Size = New System.Drawing.Size(613, 156)
        Me.Text = "SelectAnalCodeDlg"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FilterTo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FilterFrom As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFrom As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
