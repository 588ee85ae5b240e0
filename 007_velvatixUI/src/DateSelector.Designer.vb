<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateSelector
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.MonthCalendar1 = New Gizmox.WebGUI.Forms.MonthCalendar()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 268)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(319, 37)
        Me.Panel1.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(209, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 37)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MonthCalendar1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.DockPadding.All = 5
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(319, 268)
        Me.Panel2.TabIndex = 3
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.BackColor = System.Drawing.Color.Transparent
        Me.MonthCalendar1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.MonthCalendar1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.MonthCalendar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.MonthCalendar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MonthCalendar1.Location = New System.Drawing.Point(5, 5)
        Me.MonthCalendar1.Margin = New Gizmox.WebGUI.Forms.Padding(12, 11, 12, 11)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.SelectionEnd = New Date(2011, 8, 28, 11, 39, 9, 515)
        Me.MonthCalendar1.SelectionRange = New Gizmox.WebGUI.Forms.SelectionRange(New Date(2011, 8, 28, 0, 0, 0, 0), New Date(2011, 8, 28, 0, 0, 0, 0))
        Me.MonthCalendar1.SelectionStart = New Date(2011, 8, 28, 11, 39, 9, 515)
        Me.MonthCalendar1.Size = New System.Drawing.Size(227, 162)
        Me.MonthCalendar1.TabIndex = 1
        Me.MonthCalendar1.TodayDate = New Date(2014, 9, 21, 0, 0, 0, 0)
        Me.MonthCalendar1.Value = New Date(2011, 8, 28, 11, 39, 9, 515)
        Me.MonthCalendar1.WinFormsCompatibility.RecursiveResizeEvent = Gizmox.WebGUI.Forms.WinFormsCompatibilityStates.[True]
        '
        'DateSelector
        '
        Me.AcceptButton = Me.btnOK
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(319, 305)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "Calendar"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MonthCalendar1 As Gizmox.WebGUI.Forms.MonthCalendar
End Class
