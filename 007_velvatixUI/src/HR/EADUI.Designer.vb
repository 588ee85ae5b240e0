Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EADUI
    Inherits UIGenPart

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
        Me.components = New System.ComponentModel.Container()
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ActionByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SupervisorRatingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.AprResultLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AprDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AprCommentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lbReview1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbReview2 = New Gizmox.WebGUI.Forms.Label()
        Me.lbReview3 = New Gizmox.WebGUI.Forms.Label()
        Me.lbReview4 = New Gizmox.WebGUI.Forms.Label()
        Me.lbReview5 = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AppraisalNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RatingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EADBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AppraisalNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RatingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ActionByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SupervisorRatingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.AprResult1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprResult2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprResult3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprResult4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprResult5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprComment1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprComment2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprComment3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprComment4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AprComment5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TdateLink = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EADBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink4)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.TdateLink)
        Me.WP.Controls.Add(Me.AprComment5KryptonTextBox)
        Me.WP.Controls.Add(Me.AprComment4KryptonTextBox)
        Me.WP.Controls.Add(Me.AprComment3KryptonTextBox)
        Me.WP.Controls.Add(Me.AprComment2KryptonTextBox)
        Me.WP.Controls.Add(Me.AprCommentLabel)
        Me.WP.Controls.Add(Me.AprComment1KryptonTextBox)
        Me.WP.Controls.Add(Me.AprDate5KryptonTextBox)
        Me.WP.Controls.Add(Me.AprDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.AprDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.AprDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.AprDateLabel)
        Me.WP.Controls.Add(Me.AprDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.AprResult5KryptonTextBox)
        Me.WP.Controls.Add(Me.AprResult4KryptonTextBox)
        Me.WP.Controls.Add(Me.AprResult3KryptonTextBox)
        Me.WP.Controls.Add(Me.AprResult2KryptonTextBox)
        Me.WP.Controls.Add(Me.AprResultLabel)
        Me.WP.Controls.Add(Me.AprResult1KryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.lbReview5)
        Me.WP.Controls.Add(Me.lbReview4)
        Me.WP.Controls.Add(Me.lbReview3)
        Me.WP.Controls.Add(Me.lbReview2)
        Me.WP.Controls.Add(Me.lbReview1)
        Me.WP.Controls.Add(Me.SupervisorRatingLabel)
        Me.WP.Controls.Add(Me.SupervisorRatingKryptonTextBox)
        Me.WP.Controls.Add(Me.ActionByLabel)
        Me.WP.Controls.Add(Me.ActionByKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.RatingLabel)
        Me.WP.Controls.Add(Me.RatingKryptonTextBox)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn1Label)
        Me.WP.Controls.Add(Me.Descriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CodeLabel)
        Me.WP.Controls.Add(Me.CodeKryptonTextBox)
        Me.WP.Controls.Add(Me.AppraisalNoLabel)
        Me.WP.Controls.Add(Me.AppraisalNoKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(988, 564)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(990, 641)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.AutoSize = True
        Me.UpdatedLabel.Location = New System.Drawing.Point(368, 13)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(56, 19)
        Me.UpdatedLabel.TabIndex = 2
        Me.UpdatedLabel.Text = "Updated:"
        '
        'ActionByLabel
        '
        Me.ActionByLabel.AutoSize = True
        Me.ActionByLabel.Location = New System.Drawing.Point(368, 326)
        Me.ActionByLabel.Name = "ActionByLabel"
        Me.ActionByLabel.Size = New System.Drawing.Size(60, 19)
        Me.ActionByLabel.TabIndex = 16
        Me.ActionByLabel.Text = "Action By:"
        '
        'SupervisorRatingLabel
        '
        Me.SupervisorRatingLabel.AutoSize = True
        Me.SupervisorRatingLabel.Location = New System.Drawing.Point(22, 326)
        Me.SupervisorRatingLabel.Name = "SupervisorRatingLabel"
        Me.SupervisorRatingLabel.Size = New System.Drawing.Size(100, 19)
        Me.SupervisorRatingLabel.TabIndex = 17
        Me.SupervisorRatingLabel.Text = "Supervisor Rating:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(701, 326)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(183, 23)
        Me.KryptonLabel1.TabIndex = 166
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(380, 57)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(183, 23)
        Me.KryptonLabel2.TabIndex = 166
        Me.KryptonLabel2.Text = "..."
        '
        'AprResultLabel
        '
        Me.AprResultLabel.AutoSize = True
        Me.AprResultLabel.Location = New System.Drawing.Point(207, 367)
        Me.AprResultLabel.Name = "AprResultLabel"
        Me.AprResultLabel.Size = New System.Drawing.Size(70, 19)
        Me.AprResultLabel.TabIndex = 167
        Me.AprResultLabel.Text = "Apr Result1:"
        '
        'AprDateLabel
        '
        Me.AprDateLabel.AutoSize = True
        Me.AprDateLabel.Location = New System.Drawing.Point(353, 367)
        Me.AprDateLabel.Name = "AprDateLabel"
        Me.AprDateLabel.Size = New System.Drawing.Size(63, 19)
        Me.AprDateLabel.TabIndex = 172
        Me.AprDateLabel.Text = "Apr Date1:"
        '
        'AprCommentLabel
        '
        Me.AprCommentLabel.AutoSize = True
        Me.AprCommentLabel.Location = New System.Drawing.Point(485, 367)
        Me.AprCommentLabel.Name = "AprCommentLabel"
        Me.AprCommentLabel.Size = New System.Drawing.Size(89, 19)
        Me.AprCommentLabel.TabIndex = 177
        Me.AprCommentLabel.Text = "Apr Comment1:"
        '
        'lbReview1
        '
        Me.lbReview1.AutoSize = True
        Me.lbReview1.Location = New System.Drawing.Point(24, 398)
        Me.lbReview1.Name = "lbReview1"
        Me.lbReview1.Size = New System.Drawing.Size(54, 19)
        Me.lbReview1.TabIndex = 17
        Me.lbReview1.Text = "Review 1"
        '
        'lbReview2
        '
        Me.lbReview2.AutoSize = True
        Me.lbReview2.Location = New System.Drawing.Point(24, 426)
        Me.lbReview2.Name = "lbReview2"
        Me.lbReview2.Size = New System.Drawing.Size(54, 19)
        Me.lbReview2.TabIndex = 17
        Me.lbReview2.Text = "Review 2"
        '
        'lbReview3
        '
        Me.lbReview3.AutoSize = True
        Me.lbReview3.Location = New System.Drawing.Point(24, 454)
        Me.lbReview3.Name = "lbReview3"
        Me.lbReview3.Size = New System.Drawing.Size(54, 19)
        Me.lbReview3.TabIndex = 17
        Me.lbReview3.Text = "Review 3"
        '
        'lbReview4
        '
        Me.lbReview4.AutoSize = True
        Me.lbReview4.Location = New System.Drawing.Point(24, 482)
        Me.lbReview4.Name = "lbReview4"
        Me.lbReview4.Size = New System.Drawing.Size(54, 19)
        Me.lbReview4.TabIndex = 17
        Me.lbReview4.Text = "Review 4"
        '
        'lbReview5
        '
        Me.lbReview5.AutoSize = True
        Me.lbReview5.Location = New System.Drawing.Point(24, 510)
        Me.lbReview5.Name = "lbReview5"
        Me.lbReview5.Size = New System.Drawing.Size(54, 19)
        Me.lbReview5.TabIndex = 17
        Me.lbReview5.Text = "Review 5"
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(24, 13)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'AppraisalNoLabel
        '
        Me.AppraisalNoLabel.AutoSize = True
        Me.AppraisalNoLabel.Location = New System.Drawing.Point(24, 51)
        Me.AppraisalNoLabel.Name = "AppraisalNoLabel"
        Me.AppraisalNoLabel.Size = New System.Drawing.Size(77, 19)
        Me.AppraisalNoLabel.TabIndex = 2
        Me.AppraisalNoLabel.Text = "Appraisal No:"
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(27, 79)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 19)
        Me.CodeLabel.TabIndex = 4
        Me.CodeLabel.Text = "Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(22, 107)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 6
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'Descriptn1Label
        '
        Me.Descriptn1Label.AutoSize = True
        Me.Descriptn1Label.Location = New System.Drawing.Point(24, 186)
        Me.Descriptn1Label.Name = "Descriptn1Label"
        Me.Descriptn1Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn1Label.TabIndex = 8
        Me.Descriptn1Label.Text = "Descriptn1:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(24, 211)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 10
        Me.NotesLabel.Text = "Notes:"
        '
        'RatingLabel
        '
        Me.RatingLabel.AutoSize = True
        Me.RatingLabel.Location = New System.Drawing.Point(22, 298)
        Me.RatingLabel.Name = "RatingLabel"
        Me.RatingLabel.Size = New System.Drawing.Size(45, 19)
        Me.RatingLabel.TabIndex = 12
        Me.RatingLabel.Text = "Rating:"
        '
        'UpdatedByLabel
        '
        Me.UpdatedByLabel.AutoSize = True
        Me.UpdatedByLabel.Location = New System.Drawing.Point(671, 13)
        Me.UpdatedByLabel.Name = "UpdatedByLabel"
        Me.UpdatedByLabel.Size = New System.Drawing.Size(67, 13)
        Me.UpdatedByLabel.TabIndex = 14
        Me.UpdatedByLabel.Text = "Updated By:"
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "LineNo", True))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(207, 13)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(137, 22)
        Me.LineNoKryptonTextBox.TabIndex = 0
        '
        'EADBindingSource
        '
        Me.EADBindingSource.DataSource = GetType(velvatix.BO.HR.EAD)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EADBindingSource, True)
        '
        'AppraisalNoKryptonTextBox
        '
        Me.AppraisalNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AppraisalNo", True))
        Me.AppraisalNoKryptonTextBox.Location = New System.Drawing.Point(207, 51)
        Me.AppraisalNoKryptonTextBox.Name = "AppraisalNoKryptonTextBox"
        Me.AppraisalNoKryptonTextBox.Size = New System.Drawing.Size(137, 22)
        Me.AppraisalNoKryptonTextBox.TabIndex = 1
        '
        'CodeKryptonTextBox
        '
        Me.CodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Code", True))
        Me.CodeKryptonTextBox.Location = New System.Drawing.Point(207, 79)
        Me.CodeKryptonTextBox.Name = "CodeKryptonTextBox"
        Me.CodeKryptonTextBox.Size = New System.Drawing.Size(137, 22)
        Me.CodeKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Descriptn", True))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(207, 107)
        Me.DescriptnKryptonTextBox.Multiline = True
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(679, 70)
        Me.DescriptnKryptonTextBox.TabIndex = 3
        '
        'Descriptn1KryptonTextBox
        '
        Me.Descriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Descriptn1", True))
        Me.Descriptn1KryptonTextBox.Location = New System.Drawing.Point(207, 183)
        Me.Descriptn1KryptonTextBox.Name = "Descriptn1KryptonTextBox"
        Me.Descriptn1KryptonTextBox.Size = New System.Drawing.Size(679, 22)
        Me.Descriptn1KryptonTextBox.TabIndex = 4
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Notes", True))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(207, 211)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(679, 71)
        Me.NotesKryptonTextBox.TabIndex = 5
        '
        'RatingKryptonTextBox
        '
        Me.RatingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Rating", True))
        Me.RatingKryptonTextBox.Location = New System.Drawing.Point(207, 298)
        Me.RatingKryptonTextBox.Name = "RatingKryptonTextBox"
        Me.RatingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RatingKryptonTextBox.TabIndex = 6
        '
        'UpdatedByKryptonTextBox
        '
        Me.UpdatedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "UpdatedBy", True))
        Me.UpdatedByKryptonTextBox.Location = New System.Drawing.Point(772, 10)
        Me.UpdatedByKryptonTextBox.Name = "UpdatedByKryptonTextBox"
        Me.UpdatedByKryptonTextBox.Size = New System.Drawing.Size(114, 22)
        Me.UpdatedByKryptonTextBox.TabIndex = 7
        Me.UpdatedByKryptonTextBox.Tag = ""
        '
        'key
        '
        Me.key.Controls.Add(Me.UpdatedLabel)
        Me.key.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.key.Controls.Add(Me.LineNoLabel)
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Controls.Add(Me.UpdatedByLabel)
        Me.key.Controls.Add(Me.UpdatedByKryptonTextBox)
        Me.key.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.key.Location = New System.Drawing.Point(0, 0)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(988, 45)
        Me.key.TabIndex = 0
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "Updated", True))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(553, 13)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedKryptonTextBox.TabIndex = 1
        '
        'ActionByKryptonTextBox
        '
        Me.ActionByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "ActionBy", True))
        Me.ActionByKryptonTextBox.Location = New System.Drawing.Point(553, 326)
        Me.ActionByKryptonTextBox.Name = "ActionByKryptonTextBox"
        Me.ActionByKryptonTextBox.Size = New System.Drawing.Size(114, 22)
        Me.ActionByKryptonTextBox.TabIndex = 9
        '
        'SupervisorRatingKryptonTextBox
        '
        Me.SupervisorRatingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "SupervisorRating", True))
        Me.SupervisorRatingKryptonTextBox.Location = New System.Drawing.Point(207, 326)
        Me.SupervisorRatingKryptonTextBox.Name = "SupervisorRatingKryptonTextBox"
        Me.SupervisorRatingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SupervisorRatingKryptonTextBox.TabIndex = 8
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.ActionByKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(674, 329)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 167
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "EAH"
        Me.QueryLink2.LinkTextBox = Me.AppraisalNoKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(353, 54)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 167
        '
        'AprResult1KryptonTextBox
        '
        Me.AprResult1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprResult1", True))
        Me.AprResult1KryptonTextBox.Location = New System.Drawing.Point(207, 398)
        Me.AprResult1KryptonTextBox.Name = "AprResult1KryptonTextBox"
        Me.AprResult1KryptonTextBox.Size = New System.Drawing.Size(139, 22)
        Me.AprResult1KryptonTextBox.TabIndex = 10
        '
        'AprResult2KryptonTextBox
        '
        Me.AprResult2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprResult2", True))
        Me.AprResult2KryptonTextBox.Location = New System.Drawing.Point(207, 426)
        Me.AprResult2KryptonTextBox.Name = "AprResult2KryptonTextBox"
        Me.AprResult2KryptonTextBox.Size = New System.Drawing.Size(139, 22)
        Me.AprResult2KryptonTextBox.TabIndex = 13
        '
        'AprResult3KryptonTextBox
        '
        Me.AprResult3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprResult3", True))
        Me.AprResult3KryptonTextBox.Location = New System.Drawing.Point(207, 454)
        Me.AprResult3KryptonTextBox.Name = "AprResult3KryptonTextBox"
        Me.AprResult3KryptonTextBox.Size = New System.Drawing.Size(139, 22)
        Me.AprResult3KryptonTextBox.TabIndex = 16
        '
        'AprResult4KryptonTextBox
        '
        Me.AprResult4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprResult4", True))
        Me.AprResult4KryptonTextBox.Location = New System.Drawing.Point(207, 482)
        Me.AprResult4KryptonTextBox.Name = "AprResult4KryptonTextBox"
        Me.AprResult4KryptonTextBox.Size = New System.Drawing.Size(139, 22)
        Me.AprResult4KryptonTextBox.TabIndex = 19
        '
        'AprResult5KryptonTextBox
        '
        Me.AprResult5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprResult5", True))
        Me.AprResult5KryptonTextBox.Location = New System.Drawing.Point(207, 510)
        Me.AprResult5KryptonTextBox.Name = "AprResult5KryptonTextBox"
        Me.AprResult5KryptonTextBox.Size = New System.Drawing.Size(139, 22)
        Me.AprResult5KryptonTextBox.TabIndex = 22
        '
        'AprDate1KryptonTextBox
        '
        Me.AprDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprDate1", True))
        Me.AprDate1KryptonTextBox.Location = New System.Drawing.Point(353, 398)
        Me.AprDate1KryptonTextBox.Name = "AprDate1KryptonTextBox"
        Me.AprDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AprDate1KryptonTextBox.TabIndex = 11
        Me.AprDate1KryptonTextBox.Tag = ""
        '
        'AprDate2KryptonTextBox
        '
        Me.AprDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprDate2", True))
        Me.AprDate2KryptonTextBox.Location = New System.Drawing.Point(353, 426)
        Me.AprDate2KryptonTextBox.Name = "AprDate2KryptonTextBox"
        Me.AprDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AprDate2KryptonTextBox.TabIndex = 14
        Me.AprDate2KryptonTextBox.Tag = ""
        '
        'AprDate3KryptonTextBox
        '
        Me.AprDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprDate3", True))
        Me.AprDate3KryptonTextBox.Location = New System.Drawing.Point(353, 454)
        Me.AprDate3KryptonTextBox.Name = "AprDate3KryptonTextBox"
        Me.AprDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AprDate3KryptonTextBox.TabIndex = 17
        Me.AprDate3KryptonTextBox.Tag = ""
        '
        'AprDate4KryptonTextBox
        '
        Me.AprDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprDate4", True))
        Me.AprDate4KryptonTextBox.Location = New System.Drawing.Point(353, 482)
        Me.AprDate4KryptonTextBox.Name = "AprDate4KryptonTextBox"
        Me.AprDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AprDate4KryptonTextBox.TabIndex = 20
        Me.AprDate4KryptonTextBox.Tag = ""
        '
        'AprDate5KryptonTextBox
        '
        Me.AprDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprDate5", True))
        Me.AprDate5KryptonTextBox.Location = New System.Drawing.Point(353, 510)
        Me.AprDate5KryptonTextBox.Name = "AprDate5KryptonTextBox"
        Me.AprDate5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AprDate5KryptonTextBox.TabIndex = 23
        Me.AprDate5KryptonTextBox.Tag = ""
        '
        'AprComment1KryptonTextBox
        '
        Me.AprComment1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprComment1", True))
        Me.AprComment1KryptonTextBox.Location = New System.Drawing.Point(482, 398)
        Me.AprComment1KryptonTextBox.Name = "AprComment1KryptonTextBox"
        Me.AprComment1KryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.AprComment1KryptonTextBox.TabIndex = 12
        '
        'AprComment2KryptonTextBox
        '
        Me.AprComment2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprComment2", True))
        Me.AprComment2KryptonTextBox.Location = New System.Drawing.Point(482, 426)
        Me.AprComment2KryptonTextBox.Name = "AprComment2KryptonTextBox"
        Me.AprComment2KryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.AprComment2KryptonTextBox.TabIndex = 15
        '
        'AprComment3KryptonTextBox
        '
        Me.AprComment3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprComment3", True))
        Me.AprComment3KryptonTextBox.Location = New System.Drawing.Point(482, 454)
        Me.AprComment3KryptonTextBox.Name = "AprComment3KryptonTextBox"
        Me.AprComment3KryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.AprComment3KryptonTextBox.TabIndex = 18
        '
        'AprComment4KryptonTextBox
        '
        Me.AprComment4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprComment4", True))
        Me.AprComment4KryptonTextBox.Location = New System.Drawing.Point(482, 482)
        Me.AprComment4KryptonTextBox.Name = "AprComment4KryptonTextBox"
        Me.AprComment4KryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.AprComment4KryptonTextBox.TabIndex = 21
        '
        'AprComment5KryptonTextBox
        '
        Me.AprComment5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EADBindingSource, "AprComment5", True))
        Me.AprComment5KryptonTextBox.Location = New System.Drawing.Point(482, 510)
        Me.AprComment5KryptonTextBox.Name = "AprComment5KryptonTextBox"
        Me.AprComment5KryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.AprComment5KryptonTextBox.TabIndex = 24
        '
        'TdateLink
        '
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.AprDate1KryptonTextBox
        Me.TdateLink.LinkLabel = Nothing
        Me.TdateLink.Location = New System.Drawing.Point(453, 398)
        Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(22, 22)
        Me.TdateLink.TabIndex = 183
        Me.TdateLink.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.AprDate2KryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(453, 426)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 183
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.AprDate3KryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(453, 454)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 183
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.AprDate4KryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(453, 482)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 183
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.AprDate5KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(453, 510)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 183
        Me.CalendarLink4.TabStop = False
        '
        'EADUI
        '
        Me.Location = New System.Drawing.Point(0, -128)
        Me.Size = New System.Drawing.Size(990, 641)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EADBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EADBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents RatingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AppraisalNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RatingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AppraisalNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SupervisorRatingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ActionByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents AprComment5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprComment4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprComment3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprComment2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprComment1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprDate5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprResult5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprResult4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprResult3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprResult2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AprResult1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents AprCommentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AprDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AprResultLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReview5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReview4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReview3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReview2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReview1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SupervisorRatingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
