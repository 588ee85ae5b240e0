Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EHRUI
    Inherits velvatix.UI.UIGenPart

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
        Me.components = New System.ComponentModel.Container()
        Me.PageNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WeightLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HeightLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BloodGroupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AllergyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DoctorContactLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DoctorNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DermalLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EarLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OpticLeftEyeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OpticRightEyeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ThoraxAspirationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ThoraxAverageLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ThoraxExhaleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ThroatLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NoseLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HeartLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LungLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DigestLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NervousLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReproductionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TensionOfPulseLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BloodPressureLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ToothLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UrethraLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DisabilityLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.EHRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PageNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WeightKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HeightKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BloodGroupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AllergyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DoctorContactKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DoctorNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DermalKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EarKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpticLeftEyeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OpticRightEyeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ThoraxAspirationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ThoraxAverageKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ThoraxExhaleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ThroatKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NoseKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HeartKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LungKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DigestKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NervousKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReproductionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TensionOfPulseKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BloodPressureKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToothKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UrethraKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisabilityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CNTLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EHRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.CNTLink1)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.WP.Controls.Add(Me.DisabilityKryptonTextBox)
        Me.WP.Controls.Add(Me.UrethraKryptonTextBox)
        Me.WP.Controls.Add(Me.ToothKryptonTextBox)
        Me.WP.Controls.Add(Me.BloodPressureKryptonTextBox)
        Me.WP.Controls.Add(Me.TensionOfPulseKryptonTextBox)
        Me.WP.Controls.Add(Me.ReproductionKryptonTextBox)
        Me.WP.Controls.Add(Me.NervousKryptonTextBox)
        Me.WP.Controls.Add(Me.DigestKryptonTextBox)
        Me.WP.Controls.Add(Me.LungKryptonTextBox)
        Me.WP.Controls.Add(Me.HeartKryptonTextBox)
        Me.WP.Controls.Add(Me.NoseKryptonTextBox)
        Me.WP.Controls.Add(Me.ThroatKryptonTextBox)
        Me.WP.Controls.Add(Me.ThoraxExhaleKryptonTextBox)
        Me.WP.Controls.Add(Me.ThoraxAverageKryptonTextBox)
        Me.WP.Controls.Add(Me.ThoraxAspirationKryptonTextBox)
        Me.WP.Controls.Add(Me.OpticRightEyeKryptonTextBox)
        Me.WP.Controls.Add(Me.OpticLeftEyeKryptonTextBox)
        Me.WP.Controls.Add(Me.EarKryptonTextBox)
        Me.WP.Controls.Add(Me.DermalKryptonTextBox)
        Me.WP.Controls.Add(Me.DoctorNameKryptonTextBox)
        Me.WP.Controls.Add(Me.DoctorContactKryptonTextBox)
        Me.WP.Controls.Add(Me.AllergyKryptonTextBox)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.BloodGroupKryptonTextBox)
        Me.WP.Controls.Add(Me.HeightKryptonTextBox)
        Me.WP.Controls.Add(Me.WeightKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.UpdatedLabel)
        Me.WP.Controls.Add(Me.DisabilityLabel)
        Me.WP.Controls.Add(Me.UrethraLabel)
        Me.WP.Controls.Add(Me.ToothLabel)
        Me.WP.Controls.Add(Me.BloodPressureLabel)
        Me.WP.Controls.Add(Me.TensionOfPulseLabel)
        Me.WP.Controls.Add(Me.ReproductionLabel)
        Me.WP.Controls.Add(Me.NervousLabel)
        Me.WP.Controls.Add(Me.DigestLabel)
        Me.WP.Controls.Add(Me.LungLabel)
        Me.WP.Controls.Add(Me.HeartLabel)
        Me.WP.Controls.Add(Me.NoseLabel)
        Me.WP.Controls.Add(Me.ThroatLabel)
        Me.WP.Controls.Add(Me.ThoraxExhaleLabel)
        Me.WP.Controls.Add(Me.ThoraxAverageLabel)
        Me.WP.Controls.Add(Me.ThoraxAspirationLabel)
        Me.WP.Controls.Add(Me.OpticRightEyeLabel)
        Me.WP.Controls.Add(Me.OpticLeftEyeLabel)
        Me.WP.Controls.Add(Me.EarLabel)
        Me.WP.Controls.Add(Me.DermalLabel)
        Me.WP.Controls.Add(Me.DoctorNameLabel)
        Me.WP.Controls.Add(Me.DoctorContactLabel)
        Me.WP.Controls.Add(Me.AllergyLabel)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.BloodGroupLabel)
        Me.WP.Controls.Add(Me.HeightLabel)
        Me.WP.Controls.Add(Me.WeightLabel)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.PageNoLabel)
        Me.WP.Size = New System.Drawing.Size(958, 546)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(960, 624)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PageNoLabel
        '
        Me.PageNoLabel.Location = New System.Drawing.Point(21, 25)
        Me.PageNoLabel.Name = "PageNoLabel"
        Me.PageNoLabel.Size = New System.Drawing.Size(105, 20)
        Me.PageNoLabel.TabIndex = 0
        Me.PageNoLabel.Text = "Page No:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(311, 19)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(120, 20)
        Me.EmplCodeLabel.TabIndex = 2
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'WeightLabel
        '
        Me.WeightLabel.Location = New System.Drawing.Point(21, 100)
        Me.WeightLabel.Name = "WeightLabel"
        Me.WeightLabel.Size = New System.Drawing.Size(140, 20)
        Me.WeightLabel.TabIndex = 4
        Me.WeightLabel.Text = "Weight:"
        '
        'HeightLabel
        '
        Me.HeightLabel.Location = New System.Drawing.Point(21, 131)
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.Size = New System.Drawing.Size(140, 20)
        Me.HeightLabel.TabIndex = 6
        Me.HeightLabel.Text = "Height:"
        '
        'BloodGroupLabel
        '
        Me.BloodGroupLabel.Location = New System.Drawing.Point(21, 252)
        Me.BloodGroupLabel.Name = "BloodGroupLabel"
        Me.BloodGroupLabel.Size = New System.Drawing.Size(140, 20)
        Me.BloodGroupLabel.TabIndex = 8
        Me.BloodGroupLabel.Text = "Blood Group:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(21, 502)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(140, 20)
        Me.NotesLabel.TabIndex = 10
        Me.NotesLabel.Text = "Notes:"
        '
        'AllergyLabel
        '
        Me.AllergyLabel.Location = New System.Drawing.Point(409, 94)
        Me.AllergyLabel.Name = "AllergyLabel"
        Me.AllergyLabel.Size = New System.Drawing.Size(176, 20)
        Me.AllergyLabel.TabIndex = 12
        Me.AllergyLabel.Text = "Allergy:"
        '
        'DoctorContactLabel
        '
        Me.DoctorContactLabel.Location = New System.Drawing.Point(21, 71)
        Me.DoctorContactLabel.Name = "DoctorContactLabel"
        Me.DoctorContactLabel.Size = New System.Drawing.Size(140, 20)
        Me.DoctorContactLabel.TabIndex = 14
        Me.DoctorContactLabel.Text = "Doctor Contact:"
        '
        'DoctorNameLabel
        '
        Me.DoctorNameLabel.Location = New System.Drawing.Point(311, 65)
        Me.DoctorNameLabel.Name = "DoctorNameLabel"
        Me.DoctorNameLabel.Size = New System.Drawing.Size(141, 20)
        Me.DoctorNameLabel.TabIndex = 16
        Me.DoctorNameLabel.Text = "Doctor Name:"
        '
        'DermalLabel
        '
        Me.DermalLabel.Location = New System.Drawing.Point(517, 337)
        Me.DermalLabel.Name = "DermalLabel"
        Me.DermalLabel.Size = New System.Drawing.Size(79, 20)
        Me.DermalLabel.TabIndex = 18
        Me.DermalLabel.Text = "Dermal:"
        '
        'EarLabel
        '
        Me.EarLabel.Location = New System.Drawing.Point(409, 154)
        Me.EarLabel.Name = "EarLabel"
        Me.EarLabel.Size = New System.Drawing.Size(176, 20)
        Me.EarLabel.TabIndex = 20
        Me.EarLabel.Text = "Ear:"
        '
        'OpticLeftEyeLabel
        '
        Me.OpticLeftEyeLabel.Location = New System.Drawing.Point(409, 254)
        Me.OpticLeftEyeLabel.Name = "OpticLeftEyeLabel"
        Me.OpticLeftEyeLabel.Size = New System.Drawing.Size(176, 20)
        Me.OpticLeftEyeLabel.TabIndex = 22
        Me.OpticLeftEyeLabel.Text = "Optic Left Eye:"
        '
        'OpticRightEyeLabel
        '
        Me.OpticRightEyeLabel.Location = New System.Drawing.Point(409, 285)
        Me.OpticRightEyeLabel.Name = "OpticRightEyeLabel"
        Me.OpticRightEyeLabel.Size = New System.Drawing.Size(176, 20)
        Me.OpticRightEyeLabel.TabIndex = 24
        Me.OpticRightEyeLabel.Text = "Optic Right Eye:"
        '
        'ThoraxAspirationLabel
        '
        Me.ThoraxAspirationLabel.Location = New System.Drawing.Point(21, 154)
        Me.ThoraxAspirationLabel.Name = "ThoraxAspirationLabel"
        Me.ThoraxAspirationLabel.Size = New System.Drawing.Size(140, 20)
        Me.ThoraxAspirationLabel.TabIndex = 26
        Me.ThoraxAspirationLabel.Text = "Thorax Aspiration:"
        '
        'ThoraxAverageLabel
        '
        Me.ThoraxAverageLabel.Location = New System.Drawing.Point(21, 218)
        Me.ThoraxAverageLabel.Name = "ThoraxAverageLabel"
        Me.ThoraxAverageLabel.Size = New System.Drawing.Size(140, 20)
        Me.ThoraxAverageLabel.TabIndex = 28
        Me.ThoraxAverageLabel.Text = "Thorax Average:"
        '
        'ThoraxExhaleLabel
        '
        Me.ThoraxExhaleLabel.Location = New System.Drawing.Point(21, 185)
        Me.ThoraxExhaleLabel.Name = "ThoraxExhaleLabel"
        Me.ThoraxExhaleLabel.Size = New System.Drawing.Size(140, 20)
        Me.ThoraxExhaleLabel.TabIndex = 30
        Me.ThoraxExhaleLabel.Text = "Thorax Exhale:"
        '
        'ThroatLabel
        '
        Me.ThroatLabel.Location = New System.Drawing.Point(409, 217)
        Me.ThroatLabel.Name = "ThroatLabel"
        Me.ThroatLabel.Size = New System.Drawing.Size(176, 20)
        Me.ThroatLabel.TabIndex = 32
        Me.ThroatLabel.Text = "Throat:"
        '
        'NoseLabel
        '
        Me.NoseLabel.Location = New System.Drawing.Point(409, 186)
        Me.NoseLabel.Name = "NoseLabel"
        Me.NoseLabel.Size = New System.Drawing.Size(176, 20)
        Me.NoseLabel.TabIndex = 34
        Me.NoseLabel.Text = "Nose:"
        '
        'HeartLabel
        '
        Me.HeartLabel.Location = New System.Drawing.Point(21, 343)
        Me.HeartLabel.Name = "HeartLabel"
        Me.HeartLabel.Size = New System.Drawing.Size(140, 20)
        Me.HeartLabel.TabIndex = 36
        Me.HeartLabel.Text = "Heart:"
        '
        'LungLabel
        '
        Me.LungLabel.Location = New System.Drawing.Point(21, 374)
        Me.LungLabel.Name = "LungLabel"
        Me.LungLabel.Size = New System.Drawing.Size(140, 20)
        Me.LungLabel.TabIndex = 38
        Me.LungLabel.Text = "Lung:"
        '
        'DigestLabel
        '
        Me.DigestLabel.Location = New System.Drawing.Point(21, 405)
        Me.DigestLabel.Name = "DigestLabel"
        Me.DigestLabel.Size = New System.Drawing.Size(140, 20)
        Me.DigestLabel.TabIndex = 40
        Me.DigestLabel.Text = "Digest:"
        '
        'NervousLabel
        '
        Me.NervousLabel.Location = New System.Drawing.Point(517, 368)
        Me.NervousLabel.Name = "NervousLabel"
        Me.NervousLabel.Size = New System.Drawing.Size(86, 20)
        Me.NervousLabel.TabIndex = 42
        Me.NervousLabel.Text = "Nervous:"
        '
        'ReproductionLabel
        '
        Me.ReproductionLabel.Location = New System.Drawing.Point(21, 432)
        Me.ReproductionLabel.Name = "ReproductionLabel"
        Me.ReproductionLabel.Size = New System.Drawing.Size(140, 20)
        Me.ReproductionLabel.TabIndex = 44
        Me.ReproductionLabel.Text = "Reproduction:"
        '
        'TensionOfPulseLabel
        '
        Me.TensionOfPulseLabel.Location = New System.Drawing.Point(21, 283)
        Me.TensionOfPulseLabel.Name = "TensionOfPulseLabel"
        Me.TensionOfPulseLabel.Size = New System.Drawing.Size(140, 20)
        Me.TensionOfPulseLabel.TabIndex = 46
        Me.TensionOfPulseLabel.Text = "Tension Of Pulse:"
        '
        'BloodPressureLabel
        '
        Me.BloodPressureLabel.Location = New System.Drawing.Point(21, 314)
        Me.BloodPressureLabel.Name = "BloodPressureLabel"
        Me.BloodPressureLabel.Size = New System.Drawing.Size(140, 20)
        Me.BloodPressureLabel.TabIndex = 48
        Me.BloodPressureLabel.Text = "Blood Pressure:"
        '
        'ToothLabel
        '
        Me.ToothLabel.Location = New System.Drawing.Point(409, 316)
        Me.ToothLabel.Name = "ToothLabel"
        Me.ToothLabel.Size = New System.Drawing.Size(176, 20)
        Me.ToothLabel.TabIndex = 50
        Me.ToothLabel.Text = "Tooth:"
        '
        'UrethraLabel
        '
        Me.UrethraLabel.Location = New System.Drawing.Point(21, 459)
        Me.UrethraLabel.Name = "UrethraLabel"
        Me.UrethraLabel.Size = New System.Drawing.Size(140, 20)
        Me.UrethraLabel.TabIndex = 52
        Me.UrethraLabel.Text = "Urethra:"
        '
        'DisabilityLabel
        '
        Me.DisabilityLabel.Location = New System.Drawing.Point(409, 125)
        Me.DisabilityLabel.Name = "DisabilityLabel"
        Me.DisabilityLabel.Size = New System.Drawing.Size(176, 20)
        Me.DisabilityLabel.TabIndex = 54
        Me.DisabilityLabel.Text = "Disability:"
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.Location = New System.Drawing.Point(724, 19)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(70, 20)
        Me.UpdatedLabel.TabIndex = 56
        Me.UpdatedLabel.Text = "Updated:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(568, 19)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(158, 20)
        Me.KryptonLabel12.TabIndex = 176
        Me.KryptonLabel12.Text = "..."
        '
        'EHRBindingSource
        '
        Me.EHRBindingSource.DataSource = GetType(velvatix.BO.HR.EHR)
        '
        'PageNoKryptonTextBox
        '
        Me.PageNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "PageNo", True))
        Me.PageNoKryptonTextBox.Location = New System.Drawing.Point(36, 12)
        Me.PageNoKryptonTextBox.Name = "PageNoKryptonTextBox"
        Me.PageNoKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PageNoKryptonTextBox.TabIndex = 0
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "EmplCode", True))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(434, 16)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'WeightKryptonTextBox
        '
        Me.WeightKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Weight", True))
        Me.WeightKryptonTextBox.Location = New System.Drawing.Point(174, 94)
        Me.WeightKryptonTextBox.Name = "WeightKryptonTextBox"
        Me.WeightKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WeightKryptonTextBox.TabIndex = 5
        '
        'HeightKryptonTextBox
        '
        Me.HeightKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Height", True))
        Me.HeightKryptonTextBox.Location = New System.Drawing.Point(174, 125)
        Me.HeightKryptonTextBox.Name = "HeightKryptonTextBox"
        Me.HeightKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.HeightKryptonTextBox.TabIndex = 6
        '
        'BloodGroupKryptonTextBox
        '
        Me.BloodGroupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "BloodGroup", True))
        Me.BloodGroupKryptonTextBox.Location = New System.Drawing.Point(174, 246)
        Me.BloodGroupKryptonTextBox.Name = "BloodGroupKryptonTextBox"
        Me.BloodGroupKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BloodGroupKryptonTextBox.TabIndex = 10
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Notes", True))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(174, 502)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(745, 23)
        Me.NotesKryptonTextBox.TabIndex = 28
        '
        'AllergyKryptonTextBox
        '
        Me.AllergyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Allergy", True))
        Me.AllergyKryptonTextBox.Location = New System.Drawing.Point(605, 94)
        Me.AllergyKryptonTextBox.Name = "AllergyKryptonTextBox"
        Me.AllergyKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.AllergyKryptonTextBox.TabIndex = 13
        '
        'DoctorContactKryptonTextBox
        '
        Me.DoctorContactKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "DoctorContact", True))
        Me.DoctorContactKryptonTextBox.Location = New System.Drawing.Point(174, 65)
        Me.DoctorContactKryptonTextBox.Name = "DoctorContactKryptonTextBox"
        Me.DoctorContactKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DoctorContactKryptonTextBox.TabIndex = 3
        '
        'DoctorNameKryptonTextBox
        '
        Me.DoctorNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "DoctorName", True))
        Me.DoctorNameKryptonTextBox.Location = New System.Drawing.Point(455, 65)
        Me.DoctorNameKryptonTextBox.Name = "DoctorNameKryptonTextBox"
        Me.DoctorNameKryptonTextBox.Size = New System.Drawing.Size(464, 23)
        Me.DoctorNameKryptonTextBox.TabIndex = 4
        '
        'DermalKryptonTextBox
        '
        Me.DermalKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Dermal", True))
        Me.DermalKryptonTextBox.Location = New System.Drawing.Point(605, 337)
        Me.DermalKryptonTextBox.Name = "DermalKryptonTextBox"
        Me.DermalKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.DermalKryptonTextBox.TabIndex = 26
        '
        'EarKryptonTextBox
        '
        Me.EarKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Ear", True))
        Me.EarKryptonTextBox.Location = New System.Drawing.Point(605, 154)
        Me.EarKryptonTextBox.Name = "EarKryptonTextBox"
        Me.EarKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.EarKryptonTextBox.TabIndex = 15
        '
        'OpticLeftEyeKryptonTextBox
        '
        Me.OpticLeftEyeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "OpticLeftEye", True))
        Me.OpticLeftEyeKryptonTextBox.Location = New System.Drawing.Point(605, 246)
        Me.OpticLeftEyeKryptonTextBox.Name = "OpticLeftEyeKryptonTextBox"
        Me.OpticLeftEyeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OpticLeftEyeKryptonTextBox.TabIndex = 18
        '
        'OpticRightEyeKryptonTextBox
        '
        Me.OpticRightEyeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "OpticRightEye", True))
        Me.OpticRightEyeKryptonTextBox.Location = New System.Drawing.Point(605, 277)
        Me.OpticRightEyeKryptonTextBox.Name = "OpticRightEyeKryptonTextBox"
        Me.OpticRightEyeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OpticRightEyeKryptonTextBox.TabIndex = 19
        '
        'ThoraxAspirationKryptonTextBox
        '
        Me.ThoraxAspirationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "ThoraxAspiration", True))
        Me.ThoraxAspirationKryptonTextBox.Location = New System.Drawing.Point(174, 154)
        Me.ThoraxAspirationKryptonTextBox.Name = "ThoraxAspirationKryptonTextBox"
        Me.ThoraxAspirationKryptonTextBox.Size = New System.Drawing.Size(145, 23)
        Me.ThoraxAspirationKryptonTextBox.TabIndex = 7
        '
        'ThoraxAverageKryptonTextBox
        '
        Me.ThoraxAverageKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "ThoraxAverage", True))
        Me.ThoraxAverageKryptonTextBox.Location = New System.Drawing.Point(174, 216)
        Me.ThoraxAverageKryptonTextBox.Name = "ThoraxAverageKryptonTextBox"
        Me.ThoraxAverageKryptonTextBox.Size = New System.Drawing.Size(145, 23)
        Me.ThoraxAverageKryptonTextBox.TabIndex = 9
        '
        'ThoraxExhaleKryptonTextBox
        '
        Me.ThoraxExhaleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "ThoraxExhale", True))
        Me.ThoraxExhaleKryptonTextBox.Location = New System.Drawing.Point(174, 185)
        Me.ThoraxExhaleKryptonTextBox.Name = "ThoraxExhaleKryptonTextBox"
        Me.ThoraxExhaleKryptonTextBox.Size = New System.Drawing.Size(145, 23)
        Me.ThoraxExhaleKryptonTextBox.TabIndex = 8
        '
        'ThroatKryptonTextBox
        '
        Me.ThroatKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Throat", True))
        Me.ThroatKryptonTextBox.Location = New System.Drawing.Point(605, 217)
        Me.ThroatKryptonTextBox.Name = "ThroatKryptonTextBox"
        Me.ThroatKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.ThroatKryptonTextBox.TabIndex = 17
        '
        'NoseKryptonTextBox
        '
        Me.NoseKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Nose", True))
        Me.NoseKryptonTextBox.Location = New System.Drawing.Point(605, 186)
        Me.NoseKryptonTextBox.Name = "NoseKryptonTextBox"
        Me.NoseKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.NoseKryptonTextBox.TabIndex = 16
        '
        'HeartKryptonTextBox
        '
        Me.HeartKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Heart", True))
        Me.HeartKryptonTextBox.Location = New System.Drawing.Point(174, 337)
        Me.HeartKryptonTextBox.Name = "HeartKryptonTextBox"
        Me.HeartKryptonTextBox.Size = New System.Drawing.Size(329, 23)
        Me.HeartKryptonTextBox.TabIndex = 21
        '
        'LungKryptonTextBox
        '
        Me.LungKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Lung", True))
        Me.LungKryptonTextBox.Location = New System.Drawing.Point(174, 368)
        Me.LungKryptonTextBox.Name = "LungKryptonTextBox"
        Me.LungKryptonTextBox.Size = New System.Drawing.Size(329, 23)
        Me.LungKryptonTextBox.TabIndex = 22
        '
        'DigestKryptonTextBox
        '
        Me.DigestKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Digest", True))
        Me.DigestKryptonTextBox.Location = New System.Drawing.Point(174, 399)
        Me.DigestKryptonTextBox.Name = "DigestKryptonTextBox"
        Me.DigestKryptonTextBox.Size = New System.Drawing.Size(329, 23)
        Me.DigestKryptonTextBox.TabIndex = 23
        '
        'NervousKryptonTextBox
        '
        Me.NervousKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Nervous", True))
        Me.NervousKryptonTextBox.Location = New System.Drawing.Point(605, 368)
        Me.NervousKryptonTextBox.Name = "NervousKryptonTextBox"
        Me.NervousKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.NervousKryptonTextBox.TabIndex = 27
        '
        'ReproductionKryptonTextBox
        '
        Me.ReproductionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Reproduction", True))
        Me.ReproductionKryptonTextBox.Location = New System.Drawing.Point(174, 428)
        Me.ReproductionKryptonTextBox.Name = "ReproductionKryptonTextBox"
        Me.ReproductionKryptonTextBox.Size = New System.Drawing.Size(329, 23)
        Me.ReproductionKryptonTextBox.TabIndex = 24
        '
        'TensionOfPulseKryptonTextBox
        '
        Me.TensionOfPulseKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "TensionOfPulse", True))
        Me.TensionOfPulseKryptonTextBox.Location = New System.Drawing.Point(174, 277)
        Me.TensionOfPulseKryptonTextBox.Name = "TensionOfPulseKryptonTextBox"
        Me.TensionOfPulseKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TensionOfPulseKryptonTextBox.TabIndex = 11
        '
        'BloodPressureKryptonTextBox
        '
        Me.BloodPressureKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "BloodPressure", True))
        Me.BloodPressureKryptonTextBox.Location = New System.Drawing.Point(174, 308)
        Me.BloodPressureKryptonTextBox.Name = "BloodPressureKryptonTextBox"
        Me.BloodPressureKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BloodPressureKryptonTextBox.TabIndex = 12
        '
        'ToothKryptonTextBox
        '
        Me.ToothKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Tooth", True))
        Me.ToothKryptonTextBox.Location = New System.Drawing.Point(605, 308)
        Me.ToothKryptonTextBox.Name = "ToothKryptonTextBox"
        Me.ToothKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.ToothKryptonTextBox.TabIndex = 20
        '
        'UrethraKryptonTextBox
        '
        Me.UrethraKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Urethra", True))
        Me.UrethraKryptonTextBox.Location = New System.Drawing.Point(174, 459)
        Me.UrethraKryptonTextBox.Name = "UrethraKryptonTextBox"
        Me.UrethraKryptonTextBox.Size = New System.Drawing.Size(329, 23)
        Me.UrethraKryptonTextBox.TabIndex = 25
        '
        'DisabilityKryptonTextBox
        '
        Me.DisabilityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Disability", True))
        Me.DisabilityKryptonTextBox.Location = New System.Drawing.Point(605, 125)
        Me.DisabilityKryptonTextBox.Name = "DisabilityKryptonTextBox"
        Me.DisabilityKryptonTextBox.Size = New System.Drawing.Size(314, 23)
        Me.DisabilityKryptonTextBox.TabIndex = 14
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EHRBindingSource, "Updated", True))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(805, 19)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UpdatedKryptonTextBox.TabIndex = 2
        Me.UpdatedKryptonTextBox.Tag = ""
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.PageNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(138, 7)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(167, 43)
        Me.readonly1.TabIndex = 58
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.UpdatedKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(908, 19)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 171
        Me.CalendarLink2.TabStop = False
        '
        'CNTLink1
        '
        Me.CNTLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CNTLink1.BackColor = System.Drawing.Color.Transparent
        Me.CNTLink1.DescriptionLabel = Nothing
        Me.CNTLink1.LinkLabel = Nothing
        Me.CNTLink1.LinkSourceCode = "00"
        Me.CNTLink1.LinkTextBox = Me.DoctorContactKryptonTextBox
        Me.CNTLink1.Location = New System.Drawing.Point(277, 65)
        Me.CNTLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CNTLink1.Name = "CNTLink1"
        Me.CNTLink1.Prompt = ""
        Me.CNTLink1.Size = New System.Drawing.Size(27, 23)
        Me.CNTLink1.TabIndex = 175
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(541, 16)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 177
        '
        'EHRUI
        '
        Me.Location = New System.Drawing.Point(0, -136)
        Me.Size = New System.Drawing.Size(960, 624)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EHRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DigestKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EHRBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LungKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HeartKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NoseKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ThroatKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ThoraxExhaleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ThoraxAverageKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ThoraxAspirationKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpticRightEyeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OpticLeftEyeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EarKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DermalKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DoctorNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DoctorContactKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AllergyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BloodGroupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HeightKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WeightKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PageNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisabilityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UrethraKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToothKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BloodPressureKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TensionOfPulseKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReproductionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NervousKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CNTLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisabilityLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UrethraLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToothLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BloodPressureLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TensionOfPulseLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReproductionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NervousLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DigestLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LungLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HeartLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NoseLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ThroatLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ThoraxExhaleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ThoraxAverageLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ThoraxAspirationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OpticRightEyeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OpticLeftEyeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EarLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DermalLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DoctorNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DoctorContactLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AllergyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BloodGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HeightLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WeightLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PageNoLabel As Gizmox.WebGUI.Forms.Label


End Class
End Namespace
