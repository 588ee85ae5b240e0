Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DDBSettings
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.P10Label = New Gizmox.WebGUI.Forms.Label()
        Me.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.P10IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DDBBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.P9IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P8IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P7IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P6IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P5IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P4IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P3IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P2IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.L1IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P1IsLazyCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.DAGTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ShareCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.OwnerTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DAGLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SHARE = New Gizmox.WebGUI.Forms.Label()
        Me.labOwner = New Gizmox.WebGUI.Forms.Label()
        Me.labDelayUpdate = New Gizmox.WebGUI.Forms.Label()
        Me.labParameters = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.P10TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.L1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EntitiesTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Dim DescriptionLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim EntitiesLabel As Gizmox.WebGUI.Forms.Label
        Dim L1Label As Gizmox.WebGUI.Forms.Label
        Dim P1Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P2Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P3Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P4Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P5Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P6Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P7Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P8Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim P9Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        L1Label = New Gizmox.WebGUI.Forms.Label()
        EntitiesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Panel.SuspendLayout()
        CType(Me.DDBBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DescriptionLabel
        '
        DescriptionLabel.Location = New System.Drawing.Point(20, 23)
        DescriptionLabel.Name = "DescriptionLabel"
        DescriptionLabel.Size = New System.Drawing.Size(87, 20)
        DescriptionLabel.TabIndex = 0
        DescriptionLabel.Text = "Description:"
        '
        'P1Label
        '
        P1Label.Location = New System.Drawing.Point(20, 241)
        P1Label.Name = "P1Label"
        P1Label.Size = New System.Drawing.Size(33, 20)
        P1Label.TabIndex = 2
        P1Label.Text = "P1:"
        '
        'P2Label
        '
        P2Label.Location = New System.Drawing.Point(20, 270)
        P2Label.Name = "P2Label"
        P2Label.Size = New System.Drawing.Size(33, 20)
        P2Label.TabIndex = 4
        P2Label.Text = "P2:"
        '
        'P3Label
        '
        P3Label.Location = New System.Drawing.Point(20, 299)
        P3Label.Name = "P3Label"
        P3Label.Size = New System.Drawing.Size(33, 20)
        P3Label.TabIndex = 6
        P3Label.Text = "P3:"
        '
        'P4Label
        '
        P4Label.Location = New System.Drawing.Point(20, 328)
        P4Label.Name = "P4Label"
        P4Label.Size = New System.Drawing.Size(33, 20)
        P4Label.TabIndex = 8
        P4Label.Text = "P4:"
        '
        'P5Label
        '
        P5Label.Location = New System.Drawing.Point(20, 357)
        P5Label.Name = "P5Label"
        P5Label.Size = New System.Drawing.Size(33, 20)
        P5Label.TabIndex = 10
        P5Label.Text = "P5:"
        '
        'P6Label
        '
        P6Label.Location = New System.Drawing.Point(20, 386)
        P6Label.Name = "P6Label"
        P6Label.Size = New System.Drawing.Size(33, 20)
        P6Label.TabIndex = 12
        P6Label.Text = "P6:"
        '
        'P7Label
        '
        P7Label.Location = New System.Drawing.Point(20, 415)
        P7Label.Name = "P7Label"
        P7Label.Size = New System.Drawing.Size(33, 20)
        P7Label.TabIndex = 14
        P7Label.Text = "P7:"
        '
        'P8Label
        '
        P8Label.Location = New System.Drawing.Point(20, 444)
        P8Label.Name = "P8Label"
        P8Label.Size = New System.Drawing.Size(33, 20)
        P8Label.TabIndex = 16
        P8Label.Text = "P8:"
        '
        'P9Label
        '
        P9Label.Location = New System.Drawing.Point(20, 473)
        P9Label.Name = "P9Label"
        P9Label.Size = New System.Drawing.Size(33, 20)
        P9Label.TabIndex = 18
        P9Label.Text = "P9:"
        '
        'L1Label
        '
        L1Label.Location = New System.Drawing.Point(20, 531)
        L1Label.Name = "L1Label"
        L1Label.Size = New System.Drawing.Size(31, 20)
        L1Label.TabIndex = 2
        L1Label.Text = "L1:"
        '
        'EntitiesLabel
        '
        EntitiesLabel.Location = New System.Drawing.Point(20, 165)
        EntitiesLabel.Name = "EntitiesLabel"
        EntitiesLabel.Size = New System.Drawing.Size(59, 20)
        EntitiesLabel.TabIndex = 0
        EntitiesLabel.Text = "Entities"
        '
        'P10Label
        '
        Me.P10Label.Location = New System.Drawing.Point(20, 502)
        Me.P10Label.Name = "P10Label"
        Me.P10Label.Size = New System.Drawing.Size(41, 20)
        Me.P10Label.TabIndex = 18
        Me.P10Label.Text = "P10:"
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.P10IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P9IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P8IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P7IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P6IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P5IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P4IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P3IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P2IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.L1IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.P1IsLazyCheckBox)
        Me.Panel.Controls.Add(Me.QueryLink12)
        Me.Panel.Controls.Add(Me.DAGTextBox)
        Me.Panel.Controls.Add(Me.ShareCheckBox)
        Me.Panel.Controls.Add(Me.readonly2)
        Me.Panel.Controls.Add(Me.DAGLabel)
        Me.Panel.Controls.Add(Me.SHARE)
        Me.Panel.Controls.Add(Me.labOwner)
        Me.Panel.Controls.Add(Me.labDelayUpdate)
        Me.Panel.Controls.Add(Me.labParameters)
        Me.Panel.Controls.Add(Me.Panel1)
        Me.Panel.Controls.Add(Me.P10Label)
        Me.Panel.Controls.Add(P9Label)
        Me.Panel.Controls.Add(Me.P10TextBox)
        Me.Panel.Controls.Add(Me.P9TextBox)
        Me.Panel.Controls.Add(P8Label)
        Me.Panel.Controls.Add(Me.P8TextBox)
        Me.Panel.Controls.Add(P7Label)
        Me.Panel.Controls.Add(Me.P7TextBox)
        Me.Panel.Controls.Add(P6Label)
        Me.Panel.Controls.Add(Me.P6TextBox)
        Me.Panel.Controls.Add(P5Label)
        Me.Panel.Controls.Add(Me.P5TextBox)
        Me.Panel.Controls.Add(P4Label)
        Me.Panel.Controls.Add(Me.P4TextBox)
        Me.Panel.Controls.Add(P3Label)
        Me.Panel.Controls.Add(Me.P3TextBox)
        Me.Panel.Controls.Add(P2Label)
        Me.Panel.Controls.Add(Me.P2TextBox)
        Me.Panel.Controls.Add(L1Label)
        Me.Panel.Controls.Add(P1Label)
        Me.Panel.Controls.Add(Me.L1TextBox)
        Me.Panel.Controls.Add(Me.P1TextBox)
        Me.Panel.Controls.Add(EntitiesLabel)
        Me.Panel.Controls.Add(DescriptionLabel)
        Me.Panel.Controls.Add(Me.EntitiesTextBox)
        Me.Panel.Controls.Add(Me.DescriptionTextBox)
        Me.Panel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(656, 644)
        Me.Panel.TabIndex = 0
        '
        'P10IsLazyCheckBox
        '
        Me.P10IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P10IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P10IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10IsLazyCheckBox.Location = New System.Drawing.Point(568, 502)
        Me.P10IsLazyCheckBox.Name = "P10IsLazyCheckBox"
        Me.P10IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P10IsLazyCheckBox.TabIndex = 24
        Me.P10IsLazyCheckBox.Text = "_"
        '
        'DDBBindingSource
        '
        Me.DDBBindingSource.DataSource = GetType(velvatix.BO.Gadget.DDB)
        '
        'P9IsLazyCheckBox
        '
        Me.P9IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P9IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P9IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9IsLazyCheckBox.Location = New System.Drawing.Point(568, 473)
        Me.P9IsLazyCheckBox.Name = "P9IsLazyCheckBox"
        Me.P9IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P9IsLazyCheckBox.TabIndex = 22
        Me.P9IsLazyCheckBox.Text = "_"
        '
        'P8IsLazyCheckBox
        '
        Me.P8IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P8IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P8IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8IsLazyCheckBox.Location = New System.Drawing.Point(568, 444)
        Me.P8IsLazyCheckBox.Name = "P8IsLazyCheckBox"
        Me.P8IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P8IsLazyCheckBox.TabIndex = 20
        Me.P8IsLazyCheckBox.Text = "_"
        '
        'P7IsLazyCheckBox
        '
        Me.P7IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P7IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P7IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7IsLazyCheckBox.Location = New System.Drawing.Point(568, 415)
        Me.P7IsLazyCheckBox.Name = "P7IsLazyCheckBox"
        Me.P7IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P7IsLazyCheckBox.TabIndex = 18
        Me.P7IsLazyCheckBox.Text = "_"
        '
        'P6IsLazyCheckBox
        '
        Me.P6IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P6IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P6IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6IsLazyCheckBox.Location = New System.Drawing.Point(568, 386)
        Me.P6IsLazyCheckBox.Name = "P6IsLazyCheckBox"
        Me.P6IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P6IsLazyCheckBox.TabIndex = 16
        Me.P6IsLazyCheckBox.Text = "_"
        '
        'P5IsLazyCheckBox
        '
        Me.P5IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P5IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P5IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5IsLazyCheckBox.Location = New System.Drawing.Point(568, 357)
        Me.P5IsLazyCheckBox.Name = "P5IsLazyCheckBox"
        Me.P5IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P5IsLazyCheckBox.TabIndex = 14
        Me.P5IsLazyCheckBox.Text = "_"
        '
        'P4IsLazyCheckBox
        '
        Me.P4IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P4IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P4IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4IsLazyCheckBox.Location = New System.Drawing.Point(568, 328)
        Me.P4IsLazyCheckBox.Name = "P4IsLazyCheckBox"
        Me.P4IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P4IsLazyCheckBox.TabIndex = 12
        Me.P4IsLazyCheckBox.Text = "_"
        '
        'P3IsLazyCheckBox
        '
        Me.P3IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P3IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P3IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3IsLazyCheckBox.Location = New System.Drawing.Point(568, 299)
        Me.P3IsLazyCheckBox.Name = "P3IsLazyCheckBox"
        Me.P3IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P3IsLazyCheckBox.TabIndex = 10
        Me.P3IsLazyCheckBox.Text = "_"
        '
        'P2IsLazyCheckBox
        '
        Me.P2IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P2IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P2IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2IsLazyCheckBox.Location = New System.Drawing.Point(568, 270)
        Me.P2IsLazyCheckBox.Name = "P2IsLazyCheckBox"
        Me.P2IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P2IsLazyCheckBox.TabIndex = 8
        Me.P2IsLazyCheckBox.Text = "_"
        '
        'L1IsLazyCheckBox
        '
        Me.L1IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.L1IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "L1IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.L1IsLazyCheckBox.Location = New System.Drawing.Point(568, 541)
        Me.L1IsLazyCheckBox.Name = "L1IsLazyCheckBox"
        Me.L1IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.L1IsLazyCheckBox.TabIndex = 26
        Me.L1IsLazyCheckBox.Text = "_"
        '
        'P1IsLazyCheckBox
        '
        Me.P1IsLazyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P1IsLazyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DDBBindingSource, "P1IsLazy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1IsLazyCheckBox.Location = New System.Drawing.Point(568, 241)
        Me.P1IsLazyCheckBox.Name = "P1IsLazyCheckBox"
        Me.P1IsLazyCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.P1IsLazyCheckBox.TabIndex = 6
        Me.P1IsLazyCheckBox.Text = "_"
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "DA"
        Me.QueryLink12.LinkTextBox = Me.DAGTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(607, 126)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(23, 20)
        Me.QueryLink12.TabIndex = 55
        Me.QueryLink12.TabStop = False
        '
        'DAGTextBox
        '
        Me.DAGTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAGTextBox.Location = New System.Drawing.Point(501, 124)
        Me.DAGTextBox.Name = "DAGTextBox"
        Me.DAGTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DAGTextBox.TabIndex = 3
        '
        'ShareCheckBox
        '
        Me.ShareCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ShareCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.DDBBindingSource, "Share", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ShareCheckBox.Location = New System.Drawing.Point(201, 127)
        Me.ShareCheckBox.Name = "ShareCheckBox"
        Me.ShareCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.ShareCheckBox.TabIndex = 2
        Me.ShareCheckBox.Text = "_"
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.OwnerTextBox)
        Me.readonly2.Location = New System.Drawing.Point(173, 61)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(174, 32)
        Me.readonly2.TabIndex = 1
        '
        'OwnerTextBox
        '
        Me.OwnerTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "Owner", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OwnerTextBox.Location = New System.Drawing.Point(29, 4)
        Me.OwnerTextBox.Name = "OwnerTextBox"
        Me.OwnerTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OwnerTextBox.TabIndex = 0
        '
        'DAGLabel
        '
        Me.DAGLabel.Location = New System.Drawing.Point(319, 127)
        Me.DAGLabel.Name = "DAGLabel"
        Me.DAGLabel.Size = New System.Drawing.Size(136, 20)
        Me.DAGLabel.TabIndex = 61
        Me.DAGLabel.Text = "Data Access Group"
        '
        'SHARE
        '
        Me.SHARE.Location = New System.Drawing.Point(20, 127)
        Me.SHARE.Name = "SHARE"
        Me.SHARE.Size = New System.Drawing.Size(148, 20)
        Me.SHARE.TabIndex = 60
        Me.SHARE.Text = "Share with other user"
        '
        'labOwner
        '
        Me.labOwner.Location = New System.Drawing.Point(20, 65)
        Me.labOwner.Name = "lbOwner"
        Me.labOwner.Size = New System.Drawing.Size(54, 20)
        Me.labOwner.TabIndex = 59
        Me.labOwner.Text = "Owner"
        '
        'labDelayUpdate
        '
        Me.labDelayUpdate.CustomStyle = "stTitle"
        Me.labDelayUpdate.Location = New System.Drawing.Point(532, 199)
        Me.labDelayUpdate.Name = "lbDelayUpdate"
        Me.labDelayUpdate.Size = New System.Drawing.Size(98, 20)
        Me.labDelayUpdate.TabIndex = 53
        Me.labDelayUpdate.Text = "Delay Update"
        '
        'labParameters
        '
        Me.labParameters.CustomStyle = "stTitle"
        Me.labParameters.Location = New System.Drawing.Point(12, 196)
        Me.labParameters.Name = "lbParameters"
        Me.labParameters.Size = New System.Drawing.Size(132, 30)
        Me.labParameters.TabIndex = 53
        Me.labParameters.Text = "Parameters"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 609)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 35)
        Me.Panel1.TabIndex = 27
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(535, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(121, 35)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'P10TextBox
        '
        Me.P10TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10TextBox.Location = New System.Drawing.Point(199, 502)
        Me.P10TextBox.Name = "P10TextBox"
        Me.P10TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P10TextBox.TabIndex = 23
        '
        'P9TextBox
        '
        Me.P9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9TextBox.Location = New System.Drawing.Point(199, 473)
        Me.P9TextBox.Name = "P9TextBox"
        Me.P9TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P9TextBox.TabIndex = 21
        '
        'P8TextBox
        '
        Me.P8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8TextBox.Location = New System.Drawing.Point(199, 444)
        Me.P8TextBox.Name = "P8TextBox"
        Me.P8TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P8TextBox.TabIndex = 19
        '
        'P7TextBox
        '
        Me.P7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7TextBox.Location = New System.Drawing.Point(199, 415)
        Me.P7TextBox.Name = "P7TextBox"
        Me.P7TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P7TextBox.TabIndex = 17
        '
        'P6TextBox
        '
        Me.P6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6TextBox.Location = New System.Drawing.Point(199, 386)
        Me.P6TextBox.Name = "P6TextBox"
        Me.P6TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P6TextBox.TabIndex = 15
        '
        'P5TextBox
        '
        Me.P5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5TextBox.Location = New System.Drawing.Point(199, 357)
        Me.P5TextBox.Name = "P5TextBox"
        Me.P5TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P5TextBox.TabIndex = 13
        '
        'P4TextBox
        '
        Me.P4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4TextBox.Location = New System.Drawing.Point(199, 328)
        Me.P4TextBox.Name = "P4TextBox"
        Me.P4TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P4TextBox.TabIndex = 11
        '
        'P3TextBox
        '
        Me.P3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3TextBox.Location = New System.Drawing.Point(199, 299)
        Me.P3TextBox.Name = "P3TextBox"
        Me.P3TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P3TextBox.TabIndex = 9
        '
        'P2TextBox
        '
        Me.P2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2TextBox.Location = New System.Drawing.Point(199, 270)
        Me.P2TextBox.Name = "P2TextBox"
        Me.P2TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P2TextBox.TabIndex = 7
        '
        'L1TextBox
        '
        Me.L1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "L1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.L1TextBox.Location = New System.Drawing.Point(199, 531)
        Me.L1TextBox.Multiline = True
        Me.L1TextBox.Name = "L1TextBox"
        Me.L1TextBox.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.L1TextBox.Size = New System.Drawing.Size(340, 62)
        Me.L1TextBox.TabIndex = 25
        '
        'P1TextBox
        '
        Me.P1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "P1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1TextBox.Location = New System.Drawing.Point(199, 241)
        Me.P1TextBox.Name = "P1TextBox"
        Me.P1TextBox.Size = New System.Drawing.Size(340, 23)
        Me.P1TextBox.TabIndex = 5
        '
        'EntitiesTextBox
        '
        Me.EntitiesTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "Entities", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EntitiesTextBox.Location = New System.Drawing.Point(202, 165)
        Me.EntitiesTextBox.Name = "EntitiesTextBox"
        Me.EntitiesTextBox.Size = New System.Drawing.Size(428, 23)
        Me.EntitiesTextBox.TabIndex = 4
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DDBBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(202, 23)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(428, 23)
        Me.DescriptionTextBox.TabIndex = 0
        '
        'DDBSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.Controls.Add(Me.Panel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(656, 644)
        Me.Text = "DDBSettings"
        Me.Panel.ResumeLayout(False)
        CType(Me.DDBBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel As Gizmox.WebGUI.Forms.Panel

    Friend WithEvents P9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DDBBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents P8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents DAGTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ShareCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents OwnerTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DAGLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SHARE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labOwner As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P10TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P10IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P9IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P8IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P7IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P6IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P5IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P4IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P3IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P2IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P1IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labDelayUpdate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents L1IsLazyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents L1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labParameters As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EntitiesTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P10Label As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
