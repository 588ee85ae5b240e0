<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RangeSelectorDate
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

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button
        Me.btnOK = New Gizmox.WebGUI.Forms.Button
        Me.TVALUE = New Gizmox.WebGUI.Forms.Label
        Me.FVALUE = New Gizmox.WebGUI.Forms.Label
        Me.txtTo = New Gizmox.WebGUI.Forms.TextBox
        Me.txtFrom = New Gizmox.WebGUI.Forms.TextBox
        Me.MonthCalendar1 = New Gizmox.WebGUI.Forms.MonthCalendar
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.KryptonPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.TVALUE)
        Me.KryptonPanel1.Controls.Add(Me.FVALUE)
        Me.KryptonPanel1.Controls.Add(Me.txtTo)
        Me.KryptonPanel1.Controls.Add(Me.txtFrom)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.KryptonPanel1.Location = New System.Drawing.Point(300, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(183, 286)
        Me.KryptonPanel1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(33, 229)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(132, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(32, 175)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(133, 36)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'TVALUE
        '
        Me.TVALUE.Location = New System.Drawing.Point(25, 81)
        Me.TVALUE.Name = "TVALUE"
        Me.TVALUE.Size = New System.Drawing.Size(66, 20)
        Me.TVALUE.TabIndex = 1
        Me.TVALUE.Text = "Code To"
        '
        'FVALUE
        '
        Me.FVALUE.Location = New System.Drawing.Point(21, 15)
        Me.FVALUE.Name = "FVALUE"
        Me.FVALUE.Size = New System.Drawing.Size(83, 20)
        Me.FVALUE.TabIndex = 1
        Me.FVALUE.Text = "Code From "
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(32, 112)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(133, 23)
        Me.txtTo.TabIndex = 1
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(32, 42)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(133, 23)
        Me.txtFrom.TabIndex = 0
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MonthCalendar1.Margin = New Gizmox.WebGUI.Forms.Padding(12, 11, 12, 11)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.SelectionEnd = New Date(2011, 8, 28, 11, 36, 35, 0)
        Me.MonthCalendar1.SelectionRange = New Gizmox.WebGUI.Forms.SelectionRange(New Date(2011, 8, 28, 0, 0, 0, 0), New Date(2011, 8, 28, 0, 0, 0, 0))
        Me.MonthCalendar1.SelectionStart = New Date(2011, 8, 28, 11, 36, 35, 0)
        Me.MonthCalendar1.Size = New System.Drawing.Size(227, 162)
        Me.MonthCalendar1.TabIndex = 1
        Me.MonthCalendar1.TodayDate = New Date(2014, 9, 21, 0, 0, 0, 0)
        Me.MonthCalendar1.Value = New Date(2011, 8, 28, 11, 36, 35, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 286)
        Me.Panel1.TabIndex = 2
        '
        'RangeSelectorDate
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Size = New System.Drawing.Size(483, 286)
        Me.Text = "SelectAnalCodeDlg"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TVALUE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FVALUE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFrom As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents MonthCalendar1 As Gizmox.WebGUI.Forms.MonthCalendar
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
End Class
