Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRTUI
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
        Me.components = New System.ComponentModel.Container
        Dim PrTypeLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim DocTemplateLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrSequenceLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim RfqSequenceLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim VCriteria1Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim VCriteria2Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim VCriteria3Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim VCriteria4Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim VCriteria5Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal0Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal1Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal2Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal3Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal4Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal5Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal6Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal7Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal8Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim PrVal9Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.PrVal9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PRTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PrVal8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrVal0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.VCriteria5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.VCriteria4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.VCriteria3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.VCriteria2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.VCriteria1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.RfqSequenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrSequenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DocTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PrTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Dim lbDAG As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.TmplLink = New velvatix.UI.QueryLink
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PRTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(lbDAG)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.TmplLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(PrVal9Label)
        Me.WP.Controls.Add(Me.PrVal9KryptonTextBox)
        Me.WP.Controls.Add(PrVal8Label)
        Me.WP.Controls.Add(Me.PrVal8KryptonTextBox)
        Me.WP.Controls.Add(PrVal7Label)
        Me.WP.Controls.Add(Me.PrVal7KryptonTextBox)
        Me.WP.Controls.Add(PrVal6Label)
        Me.WP.Controls.Add(Me.PrVal6KryptonTextBox)
        Me.WP.Controls.Add(PrVal5Label)
        Me.WP.Controls.Add(Me.PrVal5KryptonTextBox)
        Me.WP.Controls.Add(PrVal4Label)
        Me.WP.Controls.Add(Me.PrVal4KryptonTextBox)
        Me.WP.Controls.Add(PrVal3Label)
        Me.WP.Controls.Add(Me.PrVal3KryptonTextBox)
        Me.WP.Controls.Add(PrVal2Label)
        Me.WP.Controls.Add(Me.PrVal2KryptonTextBox)
        Me.WP.Controls.Add(PrVal1Label)
        Me.WP.Controls.Add(Me.PrVal1KryptonTextBox)
        Me.WP.Controls.Add(PrVal0Label)
        Me.WP.Controls.Add(Me.PrVal0KryptonTextBox)
        Me.WP.Controls.Add(VCriteria5Label)
        Me.WP.Controls.Add(Me.VCriteria5KryptonTextBox)
        Me.WP.Controls.Add(VCriteria4Label)
        Me.WP.Controls.Add(Me.VCriteria4KryptonTextBox)
        Me.WP.Controls.Add(VCriteria3Label)
        Me.WP.Controls.Add(Me.VCriteria3KryptonTextBox)
        Me.WP.Controls.Add(VCriteria2Label)
        Me.WP.Controls.Add(Me.VCriteria2KryptonTextBox)
        Me.WP.Controls.Add(VCriteria1Label)
        Me.WP.Controls.Add(Me.VCriteria1KryptonTextBox)
        Me.WP.Controls.Add(RfqSequenceLabel)
        Me.WP.Controls.Add(Me.RfqSequenceKryptonTextBox)
        Me.WP.Controls.Add(PrSequenceLabel)
        Me.WP.Controls.Add(Me.PrSequenceKryptonTextBox)
        Me.WP.Controls.Add(DocTemplateLabel)
        Me.WP.Controls.Add(Me.DocTemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(PrTypeLabel)
        Me.WP.Size = New System.Drawing.Size(891, 458)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(893, 540)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PrTypeLabel
        '
        PrTypeLabel.AutoSize = True
        PrTypeLabel.Location = New System.Drawing.Point(19, 23)
        PrTypeLabel.Name = "PrTypeLabel"
        PrTypeLabel.Size = New System.Drawing.Size(50, 19)
        PrTypeLabel.TabIndex = 0
        PrTypeLabel.Text = "Pr Type:"
        '
        'DocTemplateLabel
        '
        DocTemplateLabel.AutoSize = True
        DocTemplateLabel.Location = New System.Drawing.Point(19, 71)
        DocTemplateLabel.Name = "DocTemplateLabel"
        DocTemplateLabel.Size = New System.Drawing.Size(82, 19)
        DocTemplateLabel.TabIndex = 4
        DocTemplateLabel.Text = "Doc Template:"
        '
        'PrSequenceLabel
        '
        PrSequenceLabel.AutoSize = True
        PrSequenceLabel.Location = New System.Drawing.Point(19, 99)
        PrSequenceLabel.Name = "PrSequenceLabel"
        PrSequenceLabel.Size = New System.Drawing.Size(75, 19)
        PrSequenceLabel.TabIndex = 6
        PrSequenceLabel.Text = "Pr Sequence:"
        '
        'RfqSequenceLabel
        '
        RfqSequenceLabel.AutoSize = True
        RfqSequenceLabel.Location = New System.Drawing.Point(482, 99)
        RfqSequenceLabel.Name = "RfqSequenceLabel"
        RfqSequenceLabel.Size = New System.Drawing.Size(81, 19)
        RfqSequenceLabel.TabIndex = 8
        RfqSequenceLabel.Text = "Rfq Sequence:"
        '
        'VCriteria1Label
        '
        VCriteria1Label.AutoSize = True
        VCriteria1Label.Location = New System.Drawing.Point(19, 159)
        VCriteria1Label.Name = "VCriteria1Label"
        VCriteria1Label.Size = New System.Drawing.Size(62, 19)
        VCriteria1Label.TabIndex = 9
        VCriteria1Label.Text = "VCriteria1:"
        '
        'VCriteria2Label
        '
        VCriteria2Label.AutoSize = True
        VCriteria2Label.Location = New System.Drawing.Point(19, 187)
        VCriteria2Label.Name = "VCriteria2Label"
        VCriteria2Label.Size = New System.Drawing.Size(62, 19)
        VCriteria2Label.TabIndex = 11
        VCriteria2Label.Text = "VCriteria2:"
        '
        'VCriteria3Label
        '
        VCriteria3Label.AutoSize = True
        VCriteria3Label.Location = New System.Drawing.Point(19, 215)
        VCriteria3Label.Name = "VCriteria3Label"
        VCriteria3Label.Size = New System.Drawing.Size(62, 19)
        VCriteria3Label.TabIndex = 13
        VCriteria3Label.Text = "VCriteria3:"
        '
        'VCriteria4Label
        '
        VCriteria4Label.AutoSize = True
        VCriteria4Label.Location = New System.Drawing.Point(19, 243)
        VCriteria4Label.Name = "VCriteria4Label"
        VCriteria4Label.Size = New System.Drawing.Size(62, 19)
        VCriteria4Label.TabIndex = 15
        VCriteria4Label.Text = "VCriteria4:"
        '
        'VCriteria5Label
        '
        VCriteria5Label.AutoSize = True
        VCriteria5Label.Location = New System.Drawing.Point(19, 271)
        VCriteria5Label.Name = "VCriteria5Label"
        VCriteria5Label.Size = New System.Drawing.Size(62, 19)
        VCriteria5Label.TabIndex = 17
        VCriteria5Label.Text = "VCriteria5:"
        '
        'PrVal0Label
        '
        PrVal0Label.AutoSize = True
        PrVal0Label.Location = New System.Drawing.Point(482, 159)
        PrVal0Label.Name = "PrVal0Label"
        PrVal0Label.Size = New System.Drawing.Size(48, 19)
        PrVal0Label.TabIndex = 19
        PrVal0Label.Text = "Pr Val0:"
        '
        'PrVal1Label
        '
        PrVal1Label.AutoSize = True
        PrVal1Label.Location = New System.Drawing.Point(482, 187)
        PrVal1Label.Name = "PrVal1Label"
        PrVal1Label.Size = New System.Drawing.Size(48, 19)
        PrVal1Label.TabIndex = 21
        PrVal1Label.Text = "Pr Val1:"
        '
        'PrVal2Label
        '
        PrVal2Label.AutoSize = True
        PrVal2Label.Location = New System.Drawing.Point(482, 215)
        PrVal2Label.Name = "PrVal2Label"
        PrVal2Label.Size = New System.Drawing.Size(48, 19)
        PrVal2Label.TabIndex = 23
        PrVal2Label.Text = "Pr Val2:"
        '
        'PrVal3Label
        '
        PrVal3Label.AutoSize = True
        PrVal3Label.Location = New System.Drawing.Point(482, 243)
        PrVal3Label.Name = "PrVal3Label"
        PrVal3Label.Size = New System.Drawing.Size(48, 19)
        PrVal3Label.TabIndex = 25
        PrVal3Label.Text = "Pr Val3:"
        '
        'PrVal4Label
        '
        PrVal4Label.AutoSize = True
        PrVal4Label.Location = New System.Drawing.Point(482, 271)
        PrVal4Label.Name = "PrVal4Label"
        PrVal4Label.Size = New System.Drawing.Size(48, 19)
        PrVal4Label.TabIndex = 27
        PrVal4Label.Text = "Pr Val4:"
        '
        'PrVal5Label
        '
        PrVal5Label.AutoSize = True
        PrVal5Label.Location = New System.Drawing.Point(482, 299)
        PrVal5Label.Name = "PrVal5Label"
        PrVal5Label.Size = New System.Drawing.Size(48, 19)
        PrVal5Label.TabIndex = 29
        PrVal5Label.Text = "Pr Val5:"
        '
        'PrVal6Label
        '
        PrVal6Label.AutoSize = True
        PrVal6Label.Location = New System.Drawing.Point(482, 327)
        PrVal6Label.Name = "PrVal6Label"
        PrVal6Label.Size = New System.Drawing.Size(48, 19)
        PrVal6Label.TabIndex = 31
        PrVal6Label.Text = "Pr Val6:"
        '
        'PrVal7Label
        '
        PrVal7Label.AutoSize = True
        PrVal7Label.Location = New System.Drawing.Point(482, 355)
        PrVal7Label.Name = "PrVal7Label"
        PrVal7Label.Size = New System.Drawing.Size(48, 19)
        PrVal7Label.TabIndex = 33
        PrVal7Label.Text = "Pr Val7:"
        '
        'PrVal8Label
        '
        PrVal8Label.AutoSize = True
        PrVal8Label.Location = New System.Drawing.Point(482, 383)
        PrVal8Label.Name = "PrVal8Label"
        PrVal8Label.Size = New System.Drawing.Size(48, 19)
        PrVal8Label.TabIndex = 35
        PrVal8Label.Text = "Pr Val8:"
        '
        'PrVal9Label
        '
        PrVal9Label.AutoSize = True
        PrVal9Label.Location = New System.Drawing.Point(482, 411)
        PrVal9Label.Name = "PrVal9Label"
        PrVal9Label.Size = New System.Drawing.Size(48, 19)
        PrVal9Label.TabIndex = 37
        PrVal9Label.Text = "Pr Val9:"
        '
        'PrVal9KryptonTextBox
        '
        Me.PrVal9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal9KryptonTextBox.Location = New System.Drawing.Point(635, 411)
        Me.PrVal9KryptonTextBox.Name = "PrVal9KryptonTextBox"
        Me.PrVal9KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal9KryptonTextBox.TabIndex = 20
        '
        'PRTBindingSource
        '
        Me.PRTBindingSource.DataSource = GetType(velvatix.BO.PO.PRT)
        '
        'PrVal8KryptonTextBox
        '
        Me.PrVal8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal8KryptonTextBox.Location = New System.Drawing.Point(635, 383)
        Me.PrVal8KryptonTextBox.Name = "PrVal8KryptonTextBox"
        Me.PrVal8KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal8KryptonTextBox.TabIndex = 19
        '
        'PrVal7KryptonTextBox
        '
        Me.PrVal7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal7KryptonTextBox.Location = New System.Drawing.Point(635, 355)
        Me.PrVal7KryptonTextBox.Name = "PrVal7KryptonTextBox"
        Me.PrVal7KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal7KryptonTextBox.TabIndex = 18
        '
        'PrVal6KryptonTextBox
        '
        Me.PrVal6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal6KryptonTextBox.Location = New System.Drawing.Point(635, 327)
        Me.PrVal6KryptonTextBox.Name = "PrVal6KryptonTextBox"
        Me.PrVal6KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal6KryptonTextBox.TabIndex = 17
        '
        'PrVal5KryptonTextBox
        '
        Me.PrVal5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal5KryptonTextBox.Location = New System.Drawing.Point(635, 299)
        Me.PrVal5KryptonTextBox.Name = "PrVal5KryptonTextBox"
        Me.PrVal5KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal5KryptonTextBox.TabIndex = 16
        '
        'PrVal4KryptonTextBox
        '
        Me.PrVal4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal4KryptonTextBox.Location = New System.Drawing.Point(635, 271)
        Me.PrVal4KryptonTextBox.Name = "PrVal4KryptonTextBox"
        Me.PrVal4KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal4KryptonTextBox.TabIndex = 15
        '
        'PrVal3KryptonTextBox
        '
        Me.PrVal3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal3KryptonTextBox.Location = New System.Drawing.Point(635, 243)
        Me.PrVal3KryptonTextBox.Name = "PrVal3KryptonTextBox"
        Me.PrVal3KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal3KryptonTextBox.TabIndex = 14
        '
        'PrVal2KryptonTextBox
        '
        Me.PrVal2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal2KryptonTextBox.Location = New System.Drawing.Point(635, 215)
        Me.PrVal2KryptonTextBox.Name = "PrVal2KryptonTextBox"
        Me.PrVal2KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal2KryptonTextBox.TabIndex = 13
        '
        'PrVal1KryptonTextBox
        '
        Me.PrVal1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal1KryptonTextBox.Location = New System.Drawing.Point(635, 187)
        Me.PrVal1KryptonTextBox.Name = "PrVal1KryptonTextBox"
        Me.PrVal1KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal1KryptonTextBox.TabIndex = 12
        '
        'PrVal0KryptonTextBox
        '
        Me.PrVal0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrVal0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrVal0KryptonTextBox.Location = New System.Drawing.Point(635, 159)
        Me.PrVal0KryptonTextBox.Name = "PrVal0KryptonTextBox"
        Me.PrVal0KryptonTextBox.Size = New System.Drawing.Size(230, 22)
        Me.PrVal0KryptonTextBox.TabIndex = 11
        '
        'VCriteria5KryptonTextBox
        '
        Me.VCriteria5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "VCriteria5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VCriteria5KryptonTextBox.Location = New System.Drawing.Point(199, 271)
        Me.VCriteria5KryptonTextBox.Name = "VCriteria5KryptonTextBox"
        Me.VCriteria5KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.VCriteria5KryptonTextBox.TabIndex = 10
        '
        'VCriteria4KryptonTextBox
        '
        Me.VCriteria4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "VCriteria4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VCriteria4KryptonTextBox.Location = New System.Drawing.Point(199, 243)
        Me.VCriteria4KryptonTextBox.Name = "VCriteria4KryptonTextBox"
        Me.VCriteria4KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.VCriteria4KryptonTextBox.TabIndex = 9
        '
        'VCriteria3KryptonTextBox
        '
        Me.VCriteria3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "VCriteria3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VCriteria3KryptonTextBox.Location = New System.Drawing.Point(199, 215)
        Me.VCriteria3KryptonTextBox.Name = "VCriteria3KryptonTextBox"
        Me.VCriteria3KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.VCriteria3KryptonTextBox.TabIndex = 8
        '
        'VCriteria2KryptonTextBox
        '
        Me.VCriteria2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "VCriteria2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VCriteria2KryptonTextBox.Location = New System.Drawing.Point(199, 187)
        Me.VCriteria2KryptonTextBox.Name = "VCriteria2KryptonTextBox"
        Me.VCriteria2KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.VCriteria2KryptonTextBox.TabIndex = 7
        '
        'VCriteria1KryptonTextBox
        '
        Me.VCriteria1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "VCriteria1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VCriteria1KryptonTextBox.Location = New System.Drawing.Point(199, 159)
        Me.VCriteria1KryptonTextBox.Name = "VCriteria1KryptonTextBox"
        Me.VCriteria1KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.VCriteria1KryptonTextBox.TabIndex = 6
        '
        'RfqSequenceKryptonTextBox
        '
        Me.RfqSequenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "RfqSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RfqSequenceKryptonTextBox.Location = New System.Drawing.Point(742, 99)
        Me.RfqSequenceKryptonTextBox.Name = "RfqSequenceKryptonTextBox"
        Me.RfqSequenceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RfqSequenceKryptonTextBox.TabIndex = 5
        '
        'PrSequenceKryptonTextBox
        '
        Me.PrSequenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrSequenceKryptonTextBox.Location = New System.Drawing.Point(199, 99)
        Me.PrSequenceKryptonTextBox.Name = "PrSequenceKryptonTextBox"
        Me.PrSequenceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PrSequenceKryptonTextBox.TabIndex = 3
        '
        'DocTemplateKryptonTextBox
        '
        Me.DocTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "DocTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocTemplateKryptonTextBox.Location = New System.Drawing.Point(199, 71)
        Me.DocTemplateKryptonTextBox.Name = "DocTemplateKryptonTextBox"
        Me.DocTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DocTemplateKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(329, 23)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(536, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'PrTypeKryptonTextBox
        '
        Me.PrTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "PrType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrTypeKryptonTextBox.Location = New System.Drawing.Point(14, 7)
        Me.PrTypeKryptonTextBox.Name = "PrTypeKryptonTextBox"
        Me.PrTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PrTypeKryptonTextBox.TabIndex = 1
        '
        'lbDAG
        '
        lbDAG.AutoSize = True
        lbDAG.Location = New System.Drawing.Point(482, 71)
        lbDAG.Name = "lbDAG"
        lbDAG.Size = New System.Drawing.Size(104, 19)
        lbDAG.TabIndex = 92
        lbDAG.Text = "Data Access Group"
        '
        'key
        '
        Me.key.Controls.Add(Me.PrTypeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(185, 16)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(127, 42)
        Me.key.TabIndex = 0
        '
        'TmplLink
        '
        Me.TmplLink.AutoSize = True
        Me.TmplLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TmplLink.BackColor = System.Drawing.Color.Transparent
        Me.TmplLink.DescriptionLabel = Nothing
        Me.TmplLink.DescriptionTextBox = Nothing
        Me.TmplLink.LinkLabel = Nothing
        Me.TmplLink.LinkSourceCode = "SN"
        Me.TmplLink.LinkTextBox = Me.PrSequenceKryptonTextBox
        Me.TmplLink.Location = New System.Drawing.Point(306, 98)
        Me.TmplLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TmplLink.Name = "TmplLink"
        Me.TmplLink.Prompt = "Select Asset Code"
        Me.TmplLink.Size = New System.Drawing.Size(22, 20)
        Me.TmplLink.TabIndex = 90
        Me.TmplLink.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "SN"
        Me.QueryLink1.LinkTextBox = Me.RfqSequenceKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(844, 98)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 91
        Me.QueryLink1.TabStop = False
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRTBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(742, 71)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 4
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DA"
        Me.QueryLink2.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(844, 71)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Asset Code"
        Me.QueryLink2.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink2.TabIndex = 94
        Me.QueryLink2.TabStop = False
        '
        'PRTUI
        '
        Me.Size = New System.Drawing.Size(893, 540)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PRTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrVal9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PRTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PrVal8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrVal0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VCriteria5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VCriteria4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VCriteria3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VCriteria2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VCriteria1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RfqSequenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrSequenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents TmplLink As velvatix.UI.QueryLink
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
End Class
End Namespace
