<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HolidaysUI
    Inherits velvatix.UI.UIPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As ComponentModel.Container

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HolidaysUI))
        Me.KryptonDataGridView1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DayDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.MonthDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DescriptnDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.HolidayBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.chkSun = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbSun = New Gizmox.WebGUI.Forms.Label()
        Me.ckhMon = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbMon = New Gizmox.WebGUI.Forms.Label()
        Me.chkTue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbTue = New Gizmox.WebGUI.Forms.Label()
        Me.chkWed = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbWed = New Gizmox.WebGUI.Forms.Label()
        Me.chkThu = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbThu = New Gizmox.WebGUI.Forms.Label()
        Me.chkFri = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbFri = New Gizmox.WebGUI.Forms.Label()
        Me.chkSat = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbSat = New Gizmox.WebGUI.Forms.Label()
        Me.lbWeekend = New Gizmox.WebGUI.Forms.Label()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.btnAdd = New Gizmox.WebGUI.Forms.Button()
        CType(Me.HolidayBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.btnAdd)
        Me.Part.Controls.Add(Me.btnSave)
        Me.Part.Controls.Add(Me.lbSat)
        Me.Part.Controls.Add(Me.lbFri)
        Me.Part.Controls.Add(Me.lbThu)
        Me.Part.Controls.Add(Me.lbWed)
        Me.Part.Controls.Add(Me.lbTue)
        Me.Part.Controls.Add(Me.lbMon)
        Me.Part.Controls.Add(Me.lbWeekend)
        Me.Part.Controls.Add(Me.lbSun)
        Me.Part.Controls.Add(Me.chkSat)
        Me.Part.Controls.Add(Me.chkFri)
        Me.Part.Controls.Add(Me.chkThu)
        Me.Part.Controls.Add(Me.chkWed)
        Me.Part.Controls.Add(Me.chkTue)
        Me.Part.Controls.Add(Me.ckhMon)
        Me.Part.Controls.Add(Me.chkSun)
        Me.Part.Controls.Add(Me.KryptonDataGridView1)
        Me.Part.Padding = New Gizmox.WebGUI.Forms.Padding(20)
        Me.Part.Size = New System.Drawing.Size(856, 610)
        '
        'KryptonDataGridView1
        '
        Me.KryptonDataGridView1.AutoGenerateColumns = False
        Me.KryptonDataGridView1.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KryptonDataGridView1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DayDataGridViewTextBoxColumn, Me.MonthDataGridViewTextBoxColumn, Me.DescriptnDataGridViewTextBoxColumn})
        Me.KryptonDataGridView1.DataSource = Me.HolidayBindingSource
        Me.KryptonDataGridView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonDataGridView1.Location = New System.Drawing.Point(20, 20)
        Me.KryptonDataGridView1.Name = "KryptonDataGridView1"
        Me.KryptonDataGridView1.Size = New System.Drawing.Size(384, 540)
        Me.KryptonDataGridView1.TabIndex = 0
        '
        'DayDataGridViewTextBoxColumn
        '
        Me.DayDataGridViewTextBoxColumn.DataPropertyName = "Day"
        Me.DayDataGridViewTextBoxColumn.HeaderText = "Day"
        Me.DayDataGridViewTextBoxColumn.Name = "DayDataGridViewTextBoxColumn"
        Me.DayDataGridViewTextBoxColumn.Width = 50
        '
        'MonthDataGridViewTextBoxColumn
        '
        Me.MonthDataGridViewTextBoxColumn.DataPropertyName = "Month"
        Me.MonthDataGridViewTextBoxColumn.HeaderText = "Month"
        Me.MonthDataGridViewTextBoxColumn.Name = "MonthDataGridViewTextBoxColumn"
        Me.MonthDataGridViewTextBoxColumn.Width = 50
        '
        'DescriptnDataGridViewTextBoxColumn
        '
        Me.DescriptnDataGridViewTextBoxColumn.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DescriptnDataGridViewTextBoxColumn.DataPropertyName = "Descriptn"
        Me.DescriptnDataGridViewTextBoxColumn.HeaderText = "Descriptn"
        Me.DescriptnDataGridViewTextBoxColumn.Name = "DescriptnDataGridViewTextBoxColumn"
        '
        'HolidayBindingSource
        '
        Me.HolidayBindingSource.DataSource = GetType(velvatix.BO.Holiday)
        '
        'chkSun
        '
        Me.chkSun.Location = New System.Drawing.Point(627, 170)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.Size = New System.Drawing.Size(28, 19)
        Me.chkSun.TabIndex = 2
        Me.chkSun.Text = "_"
        '
        'lbSun
        '
        Me.lbSun.Location = New System.Drawing.Point(490, 170)
        Me.lbSun.Name = "lbSun"
        Me.lbSun.Size = New System.Drawing.Size(29, 19)
        Me.lbSun.TabIndex = 2
        Me.lbSun.Text = "Sun"
        '
        'ckhMon
        '
        Me.ckhMon.Location = New System.Drawing.Point(627, 195)
        Me.ckhMon.Name = "ckhMon"
        Me.ckhMon.Size = New System.Drawing.Size(28, 19)
        Me.ckhMon.TabIndex = 3
        Me.ckhMon.Text = "_"
        '
        'lbMon
        '
        Me.lbMon.Location = New System.Drawing.Point(490, 195)
        Me.lbMon.Name = "lbMon"
        Me.lbMon.Size = New System.Drawing.Size(33, 19)
        Me.lbMon.TabIndex = 2
        Me.lbMon.Text = "Mon"
        '
        'chkTue
        '
        Me.chkTue.Location = New System.Drawing.Point(627, 220)
        Me.chkTue.Name = "chkTue"
        Me.chkTue.Size = New System.Drawing.Size(28, 19)
        Me.chkTue.TabIndex = 4
        Me.chkTue.Text = "_"
        '
        'lbTue
        '
        Me.lbTue.Location = New System.Drawing.Point(490, 220)
        Me.lbTue.Name = "lbTue"
        Me.lbTue.Size = New System.Drawing.Size(28, 19)
        Me.lbTue.TabIndex = 2
        Me.lbTue.Text = "Tue"
        '
        'chkWed
        '
        Me.chkWed.Location = New System.Drawing.Point(627, 245)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.Size = New System.Drawing.Size(28, 19)
        Me.chkWed.TabIndex = 5
        Me.chkWed.Text = "_"
        '
        'lbWed
        '
        Me.lbWed.Location = New System.Drawing.Point(490, 245)
        Me.lbWed.Name = "lbWed"
        Me.lbWed.Size = New System.Drawing.Size(33, 19)
        Me.lbWed.TabIndex = 2
        Me.lbWed.Text = "Wed"
        '
        'chkThu
        '
        Me.chkThu.Location = New System.Drawing.Point(627, 270)
        Me.chkThu.Name = "chkThu"
        Me.chkThu.Size = New System.Drawing.Size(28, 19)
        Me.chkThu.TabIndex = 6
        Me.chkThu.Text = "_"
        '
        'lbThu
        '
        Me.lbThu.Location = New System.Drawing.Point(490, 270)
        Me.lbThu.Name = "lbThu"
        Me.lbThu.Size = New System.Drawing.Size(29, 19)
        Me.lbThu.TabIndex = 2
        Me.lbThu.Text = "Thu"
        '
        'chkFri
        '
        Me.chkFri.Location = New System.Drawing.Point(627, 295)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.Size = New System.Drawing.Size(28, 19)
        Me.chkFri.TabIndex = 7
        Me.chkFri.Text = "_"
        '
        'lbFri
        '
        Me.lbFri.Location = New System.Drawing.Point(490, 295)
        Me.lbFri.Name = "lbFri"
        Me.lbFri.Size = New System.Drawing.Size(22, 19)
        Me.lbFri.TabIndex = 2
        Me.lbFri.Text = "Fri"
        '
        'chkSat
        '
        Me.chkSat.Location = New System.Drawing.Point(627, 320)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.Size = New System.Drawing.Size(28, 19)
        Me.chkSat.TabIndex = 8
        Me.chkSat.Text = "_"
        '
        'lbSat
        '
        Me.lbSat.Location = New System.Drawing.Point(490, 320)
        Me.lbSat.Name = "lbSat"
        Me.lbSat.Size = New System.Drawing.Size(26, 19)
        Me.lbSat.TabIndex = 2
        Me.lbSat.Text = "Sat"
        '
        'lbWeekend
        '
        Me.lbWeekend.CustomStyle = "stTitle"
        Me.lbWeekend.Location = New System.Drawing.Point(473, 139)
        Me.lbWeekend.Name = "lbWeekend"
        Me.lbWeekend.Size = New System.Drawing.Size(89, 27)
        Me.lbWeekend.TabIndex = 2
        Me.lbWeekend.Text = "Weekend"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(473, 414)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(141, 40)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(473, 23)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(141, 40)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "Add"
        '
        'HolidaysUI
        '
        Me.Name = "HolidaysUI"
        Me.Size = New System.Drawing.Size(856, 610)
        CType(Me.HolidayBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents KryptonDataGridView1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents HolidayBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DayDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonthDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptnDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbSat As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbFri As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbThu As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbWed As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTue As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbMon As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbSun As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkSat As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFri As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkThu As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkWed As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckhMon As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSun As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbWeekend As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnAdd As Gizmox.WebGUI.Forms.Button


End Class
