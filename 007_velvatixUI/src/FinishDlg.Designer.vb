<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinishDlg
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
    Me.components = New System.ComponentModel.Container()
    Dim PeriodLabel As Gizmox.WebGUI.Forms.Label
    Dim TransAmountLabel As Gizmox.WebGUI.Forms.Label
    Dim ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Dim ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Dim AmountLabel As Gizmox.WebGUI.Forms.Label
    Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
    Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.FCVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
    Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.TransAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.FinishDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CalendarLink1 = New velvatix.UI.CalendarLink()
    Me.WBSCodeLabel = New Gizmox.WebGUI.Forms.Label()
    Me.FinishDateLabel = New Gizmox.WebGUI.Forms.Label()
    Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
    Me.NotesTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
    Me.btnOK = New Gizmox.WebGUI.Forms.Button()
    Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
    Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
    PeriodLabel = New Gizmox.WebGUI.Forms.Label()
    TransAmountLabel = New Gizmox.WebGUI.Forms.Label()
    ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
    ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
    AmountLabel = New Gizmox.WebGUI.Forms.Label()
    CType(Me.FCVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.readonly1.SuspendLayout()
    Me.SuspendLayout()
    '
    'PeriodLabel
    '
    PeriodLabel.Location = New System.Drawing.Point(431, 69)
    PeriodLabel.Name = "PeriodLabel"
    PeriodLabel.Size = New System.Drawing.Size(57, 20)
    PeriodLabel.TabIndex = 139
    PeriodLabel.Text = "Period:"
    '
    'TransAmountLabel
    '
    TransAmountLabel.Location = New System.Drawing.Point(1, 7)
    TransAmountLabel.Name = "TransAmountLabel"
    TransAmountLabel.Size = New System.Drawing.Size(106, 20)
    TransAmountLabel.TabIndex = 140
    TransAmountLabel.Text = "Trans Amount:"
    '
    'ConvCodeLabel
    '
    ConvCodeLabel.Location = New System.Drawing.Point(409, 7)
    ConvCodeLabel.Name = "ConvCodeLabel"
    ConvCodeLabel.Size = New System.Drawing.Size(87, 20)
    ConvCodeLabel.TabIndex = 141
    ConvCodeLabel.Text = "Conv Code:"
    '
    'ConvRateLabel
    '
    ConvRateLabel.Location = New System.Drawing.Point(409, 38)
    ConvRateLabel.Name = "ConvRateLabel"
    ConvRateLabel.Size = New System.Drawing.Size(83, 20)
    ConvRateLabel.TabIndex = 142
    ConvRateLabel.Text = "Conv Rate:"
    '
    'AmountLabel
    '
    AmountLabel.Location = New System.Drawing.Point(1, 38)
    AmountLabel.Name = "AmountLabel"
    AmountLabel.Size = New System.Drawing.Size(65, 20)
    AmountLabel.TabIndex = 143
    AmountLabel.Text = "Amount:"
    '
    'KryptonPanel1
    '
    Me.KryptonPanel1.Controls.Add(Me.readonly1)
    Me.KryptonPanel1.Controls.Add(PeriodLabel)
    Me.KryptonPanel1.Controls.Add(Me.PeriodKryptonTextBox)
    Me.KryptonPanel1.Controls.Add(Me.FinishDateKryptonTextBox)
    Me.KryptonPanel1.Controls.Add(Me.CalendarLink1)
    Me.KryptonPanel1.Controls.Add(Me.WBSCodeLabel)
    Me.KryptonPanel1.Controls.Add(Me.FinishDateLabel)
    Me.KryptonPanel1.Controls.Add(Me.NotesLabel)
    Me.KryptonPanel1.Controls.Add(Me.NotesTextBox)
    Me.KryptonPanel1.Controls.Add(Me.btnCancel)
    Me.KryptonPanel1.Controls.Add(Me.btnOK)
    Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
    Me.KryptonPanel1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.KryptonPanel1.Name = "KryptonPanel1"
    Me.KryptonPanel1.Size = New System.Drawing.Size(774, 320)
    Me.KryptonPanel1.TabIndex = 0
    '
    'ConvRateKryptonTextBox
    '
    Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ConvRate", True))
    Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(546, 38)
    Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
    Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(147, 23)
    Me.ConvRateKryptonTextBox.TabIndex = 1
    '
    'FCVBindingSource
    '
    Me.FCVBindingSource.DataSource = GetType(velvatix.BO.PCM.FCV)
    Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.FCVBindingSource, True)
    '
    'ConvCodeKryptonTextBox
    '
    Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ConvCode", True))
    Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(546, 7)
    Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
    Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.ConvCodeKryptonTextBox.TabIndex = 0
    '
    'AmountKryptonTextBox
    '
    Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Amount", True))
    Me.AmountKryptonTextBox.Location = New System.Drawing.Point(147, 38)
    Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
    Me.AmountKryptonTextBox.Size = New System.Drawing.Size(158, 23)
    Me.AmountKryptonTextBox.TabIndex = 3
    '
    'TransAmountKryptonTextBox
    '
    Me.TransAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "TransAmount", True))
    Me.TransAmountKryptonTextBox.Location = New System.Drawing.Point(147, 7)
    Me.TransAmountKryptonTextBox.Name = "TransAmountKryptonTextBox"
    Me.TransAmountKryptonTextBox.Size = New System.Drawing.Size(158, 23)
    Me.TransAmountKryptonTextBox.TabIndex = 2
    '
    'PeriodKryptonTextBox
    '
    Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Period", True))
    Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(568, 69)
    Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
    Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.PeriodKryptonTextBox.TabIndex = 1
    '
    'FinishDateKryptonTextBox
    '
    Me.FinishDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "FinishDate", True))
    Me.FinishDateKryptonTextBox.Location = New System.Drawing.Point(169, 69)
    Me.FinishDateKryptonTextBox.Name = "FinishDateKryptonTextBox"
    Me.FinishDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
    Me.FinishDateKryptonTextBox.TabIndex = 0
    '
    'CalendarLink1
    '
    Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink1.DateTextBox = Me.FinishDateKryptonTextBox
    Me.CalendarLink1.LinkLabel = Nothing
    Me.CalendarLink1.Location = New System.Drawing.Point(269, 69)
    Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4, 4, 4, 4)
    Me.CalendarLink1.Name = "CalendarLink1"
    Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink1.TabIndex = 138
    Me.CalendarLink1.TabStop = False
    '
    'WBSCodeLabel
    '
    Me.WBSCodeLabel.CustomStyle = "stTitle"
    Me.WBSCodeLabel.Location = New System.Drawing.Point(23, 13)
    Me.WBSCodeLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.WBSCodeLabel.Name = "WBSCodeLabel"
    Me.WBSCodeLabel.Size = New System.Drawing.Size(185, 30)
    Me.WBSCodeLabel.TabIndex = 5
    Me.WBSCodeLabel.Text = "WBS Code:"
    '
    'FinishDateLabel
    '
    Me.FinishDateLabel.Location = New System.Drawing.Point(23, 69)
    Me.FinishDateLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.FinishDateLabel.Name = "FinishDateLabel"
    Me.FinishDateLabel.Size = New System.Drawing.Size(88, 20)
    Me.FinishDateLabel.TabIndex = 5
    Me.FinishDateLabel.Text = "Finish Date:"
    '
    'NotesLabel
    '
    Me.NotesLabel.Location = New System.Drawing.Point(22, 184)
    Me.NotesLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.NotesLabel.Name = "NotesLabel"
    Me.NotesLabel.Size = New System.Drawing.Size(49, 20)
    Me.NotesLabel.TabIndex = 5
    Me.NotesLabel.Text = "Notes"
    '
    'NotesTextBox
    '
    Me.NotesTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ApprNotes", True))
    Me.NotesTextBox.Location = New System.Drawing.Point(168, 184)
    Me.NotesTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.NotesTextBox.Multiline = True
    Me.NotesTextBox.Name = "NotesTextBox"
    Me.NotesTextBox.Size = New System.Drawing.Size(585, 58)
    Me.NotesTextBox.TabIndex = 4
    Me.NotesTextBox.WordWrap = False
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(621, 264)
    Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(132, 43)
    Me.btnCancel.TabIndex = 7
    Me.btnCancel.Text = "Cancel"
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(469, 264)
    Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(127, 43)
    Me.btnOK.TabIndex = 6
    Me.btnOK.Text = "OK"
    '
    'readonly1
    '
    Me.readonly1.BackColor = System.Drawing.Color.Transparent
    Me.readonly1.Controls.Add(Me.ConvRateKryptonTextBox)
    Me.readonly1.Controls.Add(Me.ConvCodeKryptonTextBox)
    Me.readonly1.Controls.Add(AmountLabel)
    Me.readonly1.Controls.Add(Me.AmountKryptonTextBox)
    Me.readonly1.Controls.Add(ConvRateLabel)
    Me.readonly1.Controls.Add(ConvCodeLabel)
    Me.readonly1.Controls.Add(TransAmountLabel)
    Me.readonly1.Controls.Add(Me.TransAmountKryptonTextBox)
    Me.readonly1.Location = New System.Drawing.Point(22, 103)
    Me.readonly1.Name = "readonly1"
    Me.readonly1.Size = New System.Drawing.Size(723, 69)
    Me.readonly1.TabIndex = 145
    '
    'FinishDlg
    '
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(774, 320)
    Me.Controls.Add(Me.KryptonPanel1)
    Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.Name = "FinishDlg"
    Me.Text = "GetUserInput"
    CType(Me.FCVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.readonly1.ResumeLayout(False)
    Me.readonly1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
  Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
  Friend WithEvents NotesTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents FinishDateLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
  Friend WithEvents FinishDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents FCVBindingSource As Gizmox.WebGUI.Forms.BindingSource
  Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents TransAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents WBSCodeLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
  Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
End Class
