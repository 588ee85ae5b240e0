Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EPHUI
    Inherits velvatix.UI.UIGenPart

#Region " Windows Form Designer generated code "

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.EphCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label
        Me.EventTypeLabel = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
        Me.TargetObjLabel = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.labEditMode = New Gizmox.WebGUI.Forms.Label
        Me.labAutoKey = New Gizmox.WebGUI.Forms.Label
        Me.EPHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EphCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EphSubKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EventTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.lnkEventType = New velvatix.UI.QueryLink
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink11 = New velvatix.UI.QueryLink
        Me.TargetObjKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LinkSCRContext = New velvatix.UI.QueryLink
        Me.EditModeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AutoKeyTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.TargetLink = New velvatix.UI.QueryLink
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EPHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.TargetLink)
        Me.WP.Controls.Add(Me.AutoKeyTextBox)
        Me.WP.Controls.Add(Me.EditModeKryptonTextBox)
        Me.WP.Controls.Add(Me.LinkSCRContext)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.TargetObjKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.lnkEventType)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.labAutoKey)
        Me.WP.Controls.Add(Me.labEditMode)
        Me.WP.Controls.Add(Me.TargetObjLabel)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.EventTypeLabel)
        Me.WP.Controls.Add(Me.EventTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.EphCodeLabel)
        Me.WP.Size = New System.Drawing.Size(747, 324)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(749, 406)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'EphCodeLabel
        '
        Me.EphCodeLabel.AutoSize = True
        Me.EphCodeLabel.Location = New System.Drawing.Point(37, 28)
        Me.EphCodeLabel.Name = "EphCodeLabel"
        Me.EphCodeLabel.Size = New System.Drawing.Size(61, 19)
        Me.EphCodeLabel.TabIndex = 0
        Me.EphCodeLabel.Text = "Eph Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(37, 68)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'DagLabel
        '
        Me.DagLabel.AutoSize = True
        Me.DagLabel.Location = New System.Drawing.Point(37, 99)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(33, 19)
        Me.DagLabel.TabIndex = 5
        Me.DagLabel.Text = "Dag:"
        '
        'EventTypeLabel
        '
        Me.EventTypeLabel.AutoSize = True
        Me.EventTypeLabel.Location = New System.Drawing.Point(37, 127)
        Me.EventTypeLabel.Name = "EventTypeLabel"
        Me.EventTypeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EventTypeLabel.TabIndex = 7
        Me.EventTypeLabel.Text = "Event Type:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(37, 155)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 9
        Me.SuspendLabel.Text = "Suspend:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(392, 99)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 177
        Me.KryptonLabel10.Text = "..."
        '
        'TargetObjLabel
        '
        Me.TargetObjLabel.AutoSize = True
        Me.TargetObjLabel.Location = New System.Drawing.Point(37, 210)
        Me.TargetObjLabel.Name = "TargetObjLabel"
        Me.TargetObjLabel.Size = New System.Drawing.Size(42, 19)
        Me.TargetObjLabel.TabIndex = 9
        Me.TargetObjLabel.Text = "Target"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(523, 207)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 180
        Me.KryptonLabel1.Text = "..."
        '
        'labEditMode
        '
        Me.labEditMode.AutoSize = True
        Me.labEditMode.Location = New System.Drawing.Point(37, 238)
        Me.labEditMode.Name = "lbEditMode"
        Me.labEditMode.Size = New System.Drawing.Size(104, 19)
        Me.labEditMode.TabIndex = 9
        Me.labEditMode.Text = "Edit Mode"
        '
        'labAutoKey
        '
        Me.labAutoKey.AutoSize = True
        Me.labAutoKey.Location = New System.Drawing.Point(37, 266)
        Me.labAutoKey.Name = "lbAutoKey"
        Me.labAutoKey.Size = New System.Drawing.Size(55, 19)
        Me.labAutoKey.TabIndex = 9
        Me.labAutoKey.Text = "Auto Key"
        '
        'EPHBindingSource
        '
        Me.EPHBindingSource.DataSource = GetType(velvatix.BO.HR.EPH)
        '
        'EphCodeKryptonTextBox
        '
        Me.EphCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.EphCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "EphCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EphCodeKryptonTextBox.Location = New System.Drawing.Point(20, 7)
        Me.EphCodeKryptonTextBox.MaxLength = 10
        Me.EphCodeKryptonTextBox.Name = "EphCodeKryptonTextBox"
        Me.EphCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EphCodeKryptonTextBox.TabIndex = 0
        '
        'EphSubKryptonTextBox
        '
        Me.EphSubKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.EphSubKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "EphSub", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EphSubKryptonTextBox.Location = New System.Drawing.Point(147, 7)
        Me.EphSubKryptonTextBox.MaxLength = 5
        Me.EphSubKryptonTextBox.Name = "EphSubKryptonTextBox"
        Me.EphSubKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EphSubKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(264, 68)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(445, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(264, 96)
        Me.DagKryptonTextBox.MaxLength = 5
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 2
        '
        'EventTypeKryptonTextBox
        '
        Me.EventTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "EventType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EventTypeKryptonTextBox.Location = New System.Drawing.Point(264, 124)
        Me.EventTypeKryptonTextBox.Name = "EventTypeKryptonTextBox"
        Me.EventTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EventTypeKryptonTextBox.TabIndex = 3
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(264, 152)
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SuspendKryptonTextBox.TabIndex = 4
        '
        'key
        '
        Me.key.Controls.Add(Me.EphSubKryptonTextBox)
        Me.key.Controls.Add(Me.EphCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(244, 18)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(283, 44)
        Me.key.TabIndex = 0
        '
        'lnkEventType
        '
        Me.lnkEventType.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkEventType.BackColor = System.Drawing.Color.Transparent
        Me.lnkEventType.DescriptionLabel = Me.KryptonLabel13
        Me.lnkEventType.LinkLabel = Nothing
        Me.lnkEventType.LinkSourceCode = "EVT"
        Me.lnkEventType.LinkTextBox = Me.EventTypeKryptonTextBox
        Me.lnkEventType.Location = New System.Drawing.Point(371, 124)
        Me.lnkEventType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEventType.Name = "lnkEventType"
        Me.lnkEventType.Prompt = ""
        Me.lnkEventType.Size = New System.Drawing.Size(27, 23)
        Me.lnkEventType.TabIndex = 176
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(392, 127)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel13.TabIndex = 175
        Me.KryptonLabel13.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "DA"
        Me.QueryLink11.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(368, 99)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(17, 23)
        Me.QueryLink11.TabIndex = 178
        '
        'TargetObjKryptonTextBox
        '
        Me.TargetObjKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "TargetObj", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TargetObjKryptonTextBox.Location = New System.Drawing.Point(264, 207)
        Me.TargetObjKryptonTextBox.Name = "TargetObjKryptonTextBox"
        Me.TargetObjKryptonTextBox.Size = New System.Drawing.Size(227, 22)
        Me.TargetObjKryptonTextBox.TabIndex = 179
        '
        'LinkSCRContext
        '
        Me.LinkSCRContext.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LinkSCRContext.BackColor = System.Drawing.Color.Transparent
        Me.LinkSCRContext.DescriptionLabel = Me.KryptonLabel1
        Me.LinkSCRContext.LinkLabel = Me.TargetObjLabel
        Me.LinkSCRContext.LinkSourceCode = "00"
        Me.LinkSCRContext.LinkTextBox = Me.TargetObjKryptonTextBox
        Me.LinkSCRContext.Location = New System.Drawing.Point(499, 204)
        Me.LinkSCRContext.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.LinkSCRContext.Name = "LinkSCRContext"
        Me.LinkSCRContext.Prompt = ""
        Me.LinkSCRContext.Size = New System.Drawing.Size(25, 25)
        Me.LinkSCRContext.TabIndex = 181
        Me.LinkSCRContext.TabStop = False
        '
        'EditModeKryptonTextBox
        '
        Me.EditModeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.EditModeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "EditMode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EditModeKryptonTextBox.Location = New System.Drawing.Point(264, 235)
        Me.EditModeKryptonTextBox.MaxLength = 2
        Me.EditModeKryptonTextBox.Name = "EditModeKryptonTextBox"
        Me.EditModeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EditModeKryptonTextBox.TabIndex = 182
        '
        'AutoKeyTextBox
        '
        Me.AutoKeyTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EPHBindingSource, "AutoKey", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AutoKeyTextBox.Location = New System.Drawing.Point(264, 263)
        Me.AutoKeyTextBox.Name = "AutoKeyTextBox"
        Me.AutoKeyTextBox.Size = New System.Drawing.Size(227, 22)
        Me.AutoKeyTextBox.TabIndex = 183
        '
        'TargetLink
        '
        Me.TargetLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TargetLink.BackColor = System.Drawing.Color.Transparent
        Me.TargetLink.DescriptionLabel = Nothing
        Me.TargetLink.LinkLabel = Nothing
        Me.TargetLink.LinkSourceCode = "00"
        Me.TargetLink.LinkTextBox = Me.AutoKeyTextBox
        Me.TargetLink.Location = New System.Drawing.Point(498, 262)
        Me.TargetLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TargetLink.Name = "TargetLink"
        Me.TargetLink.Prompt = ""
        Me.TargetLink.Size = New System.Drawing.Size(27, 23)
        Me.TargetLink.TabIndex = 184
        '
        'EPHUI
        '
        Me.Size = New System.Drawing.Size(749, 406)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EPHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EphCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EPHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EphSubKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EventTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lnkEventType As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents TargetObjKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LinkSCRContext As velvatix.UI.QueryLink
    Friend WithEvents EditModeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AutoKeyTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TargetLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TargetObjLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAutoKey As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labEditMode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EventTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EphCodeLabel As Gizmox.WebGUI.Forms.Label

#End Region

End Class
End Namespace
