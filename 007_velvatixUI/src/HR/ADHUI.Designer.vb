Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADHUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.AdvNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AdvDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReceivedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PurposeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VerifiedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VerifiedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprovedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprovedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SubmitByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SubmitDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AdvNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ADHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AdvDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceivedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurposeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VerifiedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VerifiedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprovedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprovedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ADHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.PurposeLabel)
        Me.WP.Controls.Add(Me.PurposeKryptonTextBox)
        Me.WP.Controls.Add(Me.PeriodLabel)
        Me.WP.Controls.Add(Me.PeriodKryptonTextBox)
        Me.WP.Controls.Add(Me.ReceivedByLabel)
        Me.WP.Controls.Add(Me.ReceivedByKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.AdvDateLabel)
        Me.WP.Controls.Add(Me.AdvDateKryptonTextBox)
        Me.WP.Controls.Add(Me.AdvNoLabel)
        Me.WP.Size = New System.Drawing.Size(858, 337)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(860, 414)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'AdvNoLabel
        '
        Me.AdvNoLabel.Location = New System.Drawing.Point(19, 22)
        Me.AdvNoLabel.Name = "AdvNoLabel"
        Me.AdvNoLabel.Size = New System.Drawing.Size(50, 19)
        Me.AdvNoLabel.TabIndex = 0
        Me.AdvNoLabel.Text = "Adv No:"
        '
        'AdvDateLabel
        '
        Me.AdvDateLabel.Location = New System.Drawing.Point(19, 65)
        Me.AdvDateLabel.Name = "AdvDateLabel"
        Me.AdvDateLabel.Size = New System.Drawing.Size(59, 19)
        Me.AdvDateLabel.TabIndex = 2
        Me.AdvDateLabel.Text = "Adv Date:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(19, 123)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 4
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'ReceivedByLabel
        '
        Me.ReceivedByLabel.Location = New System.Drawing.Point(323, 126)
        Me.ReceivedByLabel.Name = "ReceivedByLabel"
        Me.ReceivedByLabel.Size = New System.Drawing.Size(78, 19)
        Me.ReceivedByLabel.TabIndex = 6
        Me.ReceivedByLabel.Text = "Recceived By:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.Location = New System.Drawing.Point(323, 68)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(45, 19)
        Me.PeriodLabel.TabIndex = 8
        Me.PeriodLabel.Text = "Period:"
        '
        'PurposeLabel
        '
        Me.PurposeLabel.Location = New System.Drawing.Point(19, 151)
        Me.PurposeLabel.Name = "PurposeLabel"
        Me.PurposeLabel.Size = New System.Drawing.Size(53, 19)
        Me.PurposeLabel.TabIndex = 10
        Me.PurposeLabel.Text = "Purpose:"
        '
        'VerifiedByLabel
        '
        Me.VerifiedByLabel.Location = New System.Drawing.Point(314, 48)
        Me.VerifiedByLabel.Name = "VerifiedByLabel"
        Me.VerifiedByLabel.Size = New System.Drawing.Size(66, 19)
        Me.VerifiedByLabel.TabIndex = 12
        Me.VerifiedByLabel.Text = "Verified By:"
        '
        'VerifiedDateLabel
        '
        Me.VerifiedDateLabel.Location = New System.Drawing.Point(10, 48)
        Me.VerifiedDateLabel.Name = "VerifiedDateLabel"
        Me.VerifiedDateLabel.Size = New System.Drawing.Size(78, 19)
        Me.VerifiedDateLabel.TabIndex = 14
        Me.VerifiedDateLabel.Text = "Verified Date:"
        '
        'ApprovedByLabel
        '
        Me.ApprovedByLabel.Location = New System.Drawing.Point(314, 76)
        Me.ApprovedByLabel.Name = "ApprovedByLabel"
        Me.ApprovedByLabel.Size = New System.Drawing.Size(77, 19)
        Me.ApprovedByLabel.TabIndex = 16
        Me.ApprovedByLabel.Text = "Approved By:"
        '
        'ApprovedDateLabel
        '
        Me.ApprovedDateLabel.Location = New System.Drawing.Point(10, 76)
        Me.ApprovedDateLabel.Name = "ApprovedDateLabel"
        Me.ApprovedDateLabel.Size = New System.Drawing.Size(88, 19)
        Me.ApprovedDateLabel.TabIndex = 18
        Me.ApprovedDateLabel.Text = "Approved Date:"
        '
        'SubmitByLabel
        '
        Me.SubmitByLabel.Location = New System.Drawing.Point(314, 20)
        Me.SubmitByLabel.Name = "SubmitByLabel"
        Me.SubmitByLabel.Size = New System.Drawing.Size(63, 19)
        Me.SubmitByLabel.TabIndex = 20
        Me.SubmitByLabel.Text = "Submit By:"
        '
        'SubmitDateLabel
        '
        Me.SubmitDateLabel.Location = New System.Drawing.Point(10, 20)
        Me.SubmitDateLabel.Name = "SubmitDateLabel"
        Me.SubmitDateLabel.Size = New System.Drawing.Size(75, 19)
        Me.SubmitDateLabel.TabIndex = 22
        Me.SubmitDateLabel.Text = "Submit Date:"
        '
        'AdvNoKryptonTextBox
        '
        Me.AdvNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "AdvNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.AdvNoKryptonTextBox.Location = New System.Drawing.Point(13, 8)
        Me.AdvNoKryptonTextBox.Name = "AdvNoKryptonTextBox"
        Me.AdvNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AdvNoKryptonTextBox.TabIndex = 0
        '
        'ADHBindingSource
        '
        Me.ADHBindingSource.DataSource = GetType(velvatix.BO.HR.ADH)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ADHBindingSource, True)
        '
        'AdvDateKryptonTextBox
        '
        Me.AdvDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "AdvDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AdvDateKryptonTextBox.Location = New System.Drawing.Point(184, 65)
        Me.AdvDateKryptonTextBox.Name = "AdvDateKryptonTextBox"
        Me.AdvDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AdvDateKryptonTextBox.TabIndex = 1
        Me.AdvDateKryptonTextBox.Tag = ""
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(184, 123)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 3
        '
        'ReceivedByKryptonTextBox
        '
        Me.ReceivedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "ReceivedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReceivedByKryptonTextBox.Location = New System.Drawing.Point(454, 123)
        Me.ReceivedByKryptonTextBox.Name = "ReceivedByKryptonTextBox"
        Me.ReceivedByKryptonTextBox.Size = New System.Drawing.Size(334, 22)
        Me.ReceivedByKryptonTextBox.TabIndex = 4
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(454, 65)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PeriodKryptonTextBox.TabIndex = 2
        '
        'PurposeKryptonTextBox
        '
        Me.PurposeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "Purpose", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurposeKryptonTextBox.Location = New System.Drawing.Point(184, 151)
        Me.PurposeKryptonTextBox.Name = "PurposeKryptonTextBox"
        Me.PurposeKryptonTextBox.Size = New System.Drawing.Size(604, 22)
        Me.PurposeKryptonTextBox.TabIndex = 5
        '
        'VerifiedByKryptonTextBox
        '
        Me.VerifiedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "VerifiedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VerifiedByKryptonTextBox.Location = New System.Drawing.Point(445, 48)
        Me.VerifiedByKryptonTextBox.Name = "VerifiedByKryptonTextBox"
        Me.VerifiedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.VerifiedByKryptonTextBox.TabIndex = 9
        '
        'VerifiedDateKryptonTextBox
        '
        Me.VerifiedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "VerifiedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VerifiedDateKryptonTextBox.Location = New System.Drawing.Point(175, 48)
        Me.VerifiedDateKryptonTextBox.Name = "VerifiedDateKryptonTextBox"
        Me.VerifiedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.VerifiedDateKryptonTextBox.TabIndex = 8
        Me.VerifiedDateKryptonTextBox.Tag = ""
        '
        'ApprovedByKryptonTextBox
        '
        Me.ApprovedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "ApprovedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprovedByKryptonTextBox.Location = New System.Drawing.Point(445, 76)
        Me.ApprovedByKryptonTextBox.Name = "ApprovedByKryptonTextBox"
        Me.ApprovedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprovedByKryptonTextBox.TabIndex = 11
        '
        'ApprovedDateKryptonTextBox
        '
        Me.ApprovedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "ApprovedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprovedDateKryptonTextBox.Location = New System.Drawing.Point(175, 76)
        Me.ApprovedDateKryptonTextBox.Name = "ApprovedDateKryptonTextBox"
        Me.ApprovedDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprovedDateKryptonTextBox.TabIndex = 10
        Me.ApprovedDateKryptonTextBox.Tag = ""
        '
        'SubmitByKryptonTextBox
        '
        Me.SubmitByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "SubmitBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitByKryptonTextBox.Location = New System.Drawing.Point(445, 20)
        Me.SubmitByKryptonTextBox.Name = "SubmitByKryptonTextBox"
        Me.SubmitByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitByKryptonTextBox.TabIndex = 7
        '
        'SubmitDateKryptonTextBox
        '
        Me.SubmitDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADHBindingSource, "SubmitDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitDateKryptonTextBox.Location = New System.Drawing.Point(175, 20)
        Me.SubmitDateKryptonTextBox.Name = "SubmitDateKryptonTextBox"
        Me.SubmitDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitDateKryptonTextBox.TabIndex = 6
        Me.SubmitDateKryptonTextBox.Tag = ""
        '
        'key
        '
        Me.key.Controls.Add(Me.AdvNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(171, 14)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(153, 38)
        Me.key.TabIndex = 0
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.AdvDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(284, 65)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 31
        Me.CalendarLink1.TabStop = False
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "Period"
        Me.QueryLink13.LinkTextBox = Me.PeriodKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(561, 64)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 32
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(286, 123)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 32
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.SubmitDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(275, 20)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 31
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.VerifiedDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(275, 48)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 31
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ApprovedDateKryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(275, 76)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 31
        Me.CalendarLink4.TabStop = False
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.CalendarLink4)
        Me.readonly1.Controls.Add(Me.CalendarLink3)
        Me.readonly1.Controls.Add(Me.CalendarLink2)
        Me.readonly1.Controls.Add(Me.SubmitDateLabel)
        Me.readonly1.Controls.Add(Me.SubmitDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.SubmitByLabel)
        Me.readonly1.Controls.Add(Me.SubmitByKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprovedDateLabel)
        Me.readonly1.Controls.Add(Me.ApprovedDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprovedByLabel)
        Me.readonly1.Controls.Add(Me.ApprovedByKryptonTextBox)
        Me.readonly1.Controls.Add(Me.VerifiedDateLabel)
        Me.readonly1.Controls.Add(Me.VerifiedDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.VerifiedByLabel)
        Me.readonly1.Controls.Add(Me.VerifiedByKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(9, 189)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(786, 130)
        Me.readonly1.TabIndex = 6
        '
        'ADHUI
        '
        Me.Size = New System.Drawing.Size(860, 414)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ADHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdvNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ADHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SubmitDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubmitByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprovedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprovedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VerifiedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VerifiedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurposeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReceivedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AdvDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents SubmitDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprovedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprovedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VerifiedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VerifiedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PurposeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceivedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AdvDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AdvNoLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
