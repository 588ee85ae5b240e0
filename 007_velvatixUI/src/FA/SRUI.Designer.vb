Imports Gizmox.WebGUI.Forms

Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SRUI
    Inherits velvatix.UI.UIGenPart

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
        Me.SRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.RatioCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RatioNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.Ratio1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio10TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio11TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio12TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio13TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio14TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio15TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio16TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio17TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio18TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio19TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio20TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio21TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio22TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio23TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio24TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio25TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio26TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio27TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio28TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio29TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio30TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio31TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio32TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio33TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio34TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio35TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio36TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio37TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio38TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio39TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio40TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio41TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio42TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio43TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio44TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio45TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio46TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio47TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio48TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio49TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio50TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio51TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio52TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio53TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio54TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio55TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio56TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio57TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio58TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio59TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ratio60TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RatioCode = New Gizmox.WebGUI.Forms.Label()
        Me.RatioName = New Gizmox.WebGUI.Forms.Label()
        Me.txt01 = New Gizmox.WebGUI.Forms.Label()
        Me.txt02 = New Gizmox.WebGUI.Forms.Label()
        Me.txt03 = New Gizmox.WebGUI.Forms.Label()
        Me.txt04 = New Gizmox.WebGUI.Forms.Label()
        Me.txt05 = New Gizmox.WebGUI.Forms.Label()
        Me.txt06 = New Gizmox.WebGUI.Forms.Label()
        Me.txt07 = New Gizmox.WebGUI.Forms.Label()
        Me.txt08 = New Gizmox.WebGUI.Forms.Label()
        Me.txt09 = New Gizmox.WebGUI.Forms.Label()
        Me.txt10 = New Gizmox.WebGUI.Forms.Label()
        Me.txt11 = New Gizmox.WebGUI.Forms.Label()
        Me.txt12 = New Gizmox.WebGUI.Forms.Label()
        Me.txt13 = New Gizmox.WebGUI.Forms.Label()
        Me.txt14 = New Gizmox.WebGUI.Forms.Label()
        Me.txt15 = New Gizmox.WebGUI.Forms.Label()
        Me.txt16 = New Gizmox.WebGUI.Forms.Label()
        Me.txt17 = New Gizmox.WebGUI.Forms.Label()
        Me.txt21 = New Gizmox.WebGUI.Forms.Label()
        Me.txt18 = New Gizmox.WebGUI.Forms.Label()
        Me.txt26 = New Gizmox.WebGUI.Forms.Label()
        Me.txt22 = New Gizmox.WebGUI.Forms.Label()
        Me.txt27 = New Gizmox.WebGUI.Forms.Label()
        Me.txt23 = New Gizmox.WebGUI.Forms.Label()
        Me.txt28 = New Gizmox.WebGUI.Forms.Label()
        Me.txt19 = New Gizmox.WebGUI.Forms.Label()
        Me.txt24 = New Gizmox.WebGUI.Forms.Label()
        Me.txt29 = New Gizmox.WebGUI.Forms.Label()
        Me.txt20 = New Gizmox.WebGUI.Forms.Label()
        Me.txt25 = New Gizmox.WebGUI.Forms.Label()
        Me.txt30 = New Gizmox.WebGUI.Forms.Label()
        Me.txt31 = New Gizmox.WebGUI.Forms.Label()
        Me.txt32 = New Gizmox.WebGUI.Forms.Label()
        Me.txt36 = New Gizmox.WebGUI.Forms.Label()
        Me.txt33 = New Gizmox.WebGUI.Forms.Label()
        Me.txt41 = New Gizmox.WebGUI.Forms.Label()
        Me.txt37 = New Gizmox.WebGUI.Forms.Label()
        Me.txt42 = New Gizmox.WebGUI.Forms.Label()
        Me.txt38 = New Gizmox.WebGUI.Forms.Label()
        Me.txt43 = New Gizmox.WebGUI.Forms.Label()
        Me.txt34 = New Gizmox.WebGUI.Forms.Label()
        Me.txt39 = New Gizmox.WebGUI.Forms.Label()
        Me.txt44 = New Gizmox.WebGUI.Forms.Label()
        Me.txt35 = New Gizmox.WebGUI.Forms.Label()
        Me.txt40 = New Gizmox.WebGUI.Forms.Label()
        Me.txt45 = New Gizmox.WebGUI.Forms.Label()
        Me.txt46 = New Gizmox.WebGUI.Forms.Label()
        Me.txt47 = New Gizmox.WebGUI.Forms.Label()
        Me.txt51 = New Gizmox.WebGUI.Forms.Label()
        Me.txt48 = New Gizmox.WebGUI.Forms.Label()
        Me.txt56 = New Gizmox.WebGUI.Forms.Label()
        Me.txt52 = New Gizmox.WebGUI.Forms.Label()
        Me.txt57 = New Gizmox.WebGUI.Forms.Label()
        Me.txt53 = New Gizmox.WebGUI.Forms.Label()
        Me.txt58 = New Gizmox.WebGUI.Forms.Label()
        Me.txt49 = New Gizmox.WebGUI.Forms.Label()
        Me.txt54 = New Gizmox.WebGUI.Forms.Label()
        Me.txt59 = New Gizmox.WebGUI.Forms.Label()
        Me.txt50 = New Gizmox.WebGUI.Forms.Label()
        Me.txt55 = New Gizmox.WebGUI.Forms.Label()
        Me.txt60 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.SRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.txt60)
        Me.WP.Controls.Add(Me.txt45)
        Me.WP.Controls.Add(Me.txt30)
        Me.WP.Controls.Add(Me.txt15)
        Me.WP.Controls.Add(Me.txt55)
        Me.WP.Controls.Add(Me.txt40)
        Me.WP.Controls.Add(Me.txt25)
        Me.WP.Controls.Add(Me.txt10)
        Me.WP.Controls.Add(Me.txt50)
        Me.WP.Controls.Add(Me.txt35)
        Me.WP.Controls.Add(Me.txt20)
        Me.WP.Controls.Add(Me.txt05)
        Me.WP.Controls.Add(Me.txt59)
        Me.WP.Controls.Add(Me.txt44)
        Me.WP.Controls.Add(Me.txt29)
        Me.WP.Controls.Add(Me.txt14)
        Me.WP.Controls.Add(Me.txt54)
        Me.WP.Controls.Add(Me.txt39)
        Me.WP.Controls.Add(Me.txt24)
        Me.WP.Controls.Add(Me.txt09)
        Me.WP.Controls.Add(Me.txt49)
        Me.WP.Controls.Add(Me.txt34)
        Me.WP.Controls.Add(Me.txt19)
        Me.WP.Controls.Add(Me.txt04)
        Me.WP.Controls.Add(Me.txt58)
        Me.WP.Controls.Add(Me.txt43)
        Me.WP.Controls.Add(Me.txt28)
        Me.WP.Controls.Add(Me.txt13)
        Me.WP.Controls.Add(Me.txt53)
        Me.WP.Controls.Add(Me.txt38)
        Me.WP.Controls.Add(Me.txt23)
        Me.WP.Controls.Add(Me.txt08)
        Me.WP.Controls.Add(Me.txt57)
        Me.WP.Controls.Add(Me.txt42)
        Me.WP.Controls.Add(Me.txt27)
        Me.WP.Controls.Add(Me.txt12)
        Me.WP.Controls.Add(Me.txt52)
        Me.WP.Controls.Add(Me.txt37)
        Me.WP.Controls.Add(Me.txt22)
        Me.WP.Controls.Add(Me.txt07)
        Me.WP.Controls.Add(Me.txt56)
        Me.WP.Controls.Add(Me.txt41)
        Me.WP.Controls.Add(Me.txt26)
        Me.WP.Controls.Add(Me.txt11)
        Me.WP.Controls.Add(Me.txt48)
        Me.WP.Controls.Add(Me.txt33)
        Me.WP.Controls.Add(Me.txt18)
        Me.WP.Controls.Add(Me.txt03)
        Me.WP.Controls.Add(Me.txt51)
        Me.WP.Controls.Add(Me.txt36)
        Me.WP.Controls.Add(Me.txt21)
        Me.WP.Controls.Add(Me.txt06)
        Me.WP.Controls.Add(Me.txt47)
        Me.WP.Controls.Add(Me.txt32)
        Me.WP.Controls.Add(Me.txt17)
        Me.WP.Controls.Add(Me.txt02)
        Me.WP.Controls.Add(Me.txt46)
        Me.WP.Controls.Add(Me.txt31)
        Me.WP.Controls.Add(Me.txt16)
        Me.WP.Controls.Add(Me.txt01)
        Me.WP.Controls.Add(Me.RatioName)
        Me.WP.Controls.Add(Me.RatioCode)
        Me.WP.Controls.Add(Me.Ratio60TextBox)
        Me.WP.Controls.Add(Me.Ratio59TextBox)
        Me.WP.Controls.Add(Me.Ratio58TextBox)
        Me.WP.Controls.Add(Me.Ratio57TextBox)
        Me.WP.Controls.Add(Me.Ratio56TextBox)
        Me.WP.Controls.Add(Me.Ratio55TextBox)
        Me.WP.Controls.Add(Me.Ratio54TextBox)
        Me.WP.Controls.Add(Me.Ratio53TextBox)
        Me.WP.Controls.Add(Me.Ratio52TextBox)
        Me.WP.Controls.Add(Me.Ratio51TextBox)
        Me.WP.Controls.Add(Me.Ratio50TextBox)
        Me.WP.Controls.Add(Me.Ratio49TextBox)
        Me.WP.Controls.Add(Me.Ratio48TextBox)
        Me.WP.Controls.Add(Me.Ratio47TextBox)
        Me.WP.Controls.Add(Me.Ratio46TextBox)
        Me.WP.Controls.Add(Me.Ratio45TextBox)
        Me.WP.Controls.Add(Me.Ratio44TextBox)
        Me.WP.Controls.Add(Me.Ratio43TextBox)
        Me.WP.Controls.Add(Me.Ratio42TextBox)
        Me.WP.Controls.Add(Me.Ratio41TextBox)
        Me.WP.Controls.Add(Me.Ratio40TextBox)
        Me.WP.Controls.Add(Me.Ratio39TextBox)
        Me.WP.Controls.Add(Me.Ratio38TextBox)
        Me.WP.Controls.Add(Me.Ratio37TextBox)
        Me.WP.Controls.Add(Me.Ratio36TextBox)
        Me.WP.Controls.Add(Me.Ratio35TextBox)
        Me.WP.Controls.Add(Me.Ratio34TextBox)
        Me.WP.Controls.Add(Me.Ratio33TextBox)
        Me.WP.Controls.Add(Me.Ratio32TextBox)
        Me.WP.Controls.Add(Me.Ratio31TextBox)
        Me.WP.Controls.Add(Me.Ratio30TextBox)
        Me.WP.Controls.Add(Me.Ratio29TextBox)
        Me.WP.Controls.Add(Me.Ratio28TextBox)
        Me.WP.Controls.Add(Me.Ratio27TextBox)
        Me.WP.Controls.Add(Me.Ratio26TextBox)
        Me.WP.Controls.Add(Me.Ratio25TextBox)
        Me.WP.Controls.Add(Me.Ratio24TextBox)
        Me.WP.Controls.Add(Me.Ratio23TextBox)
        Me.WP.Controls.Add(Me.Ratio22TextBox)
        Me.WP.Controls.Add(Me.Ratio21TextBox)
        Me.WP.Controls.Add(Me.Ratio20TextBox)
        Me.WP.Controls.Add(Me.Ratio19TextBox)
        Me.WP.Controls.Add(Me.Ratio18TextBox)
        Me.WP.Controls.Add(Me.Ratio17TextBox)
        Me.WP.Controls.Add(Me.Ratio16TextBox)
        Me.WP.Controls.Add(Me.Ratio15TextBox)
        Me.WP.Controls.Add(Me.Ratio14TextBox)
        Me.WP.Controls.Add(Me.Ratio13TextBox)
        Me.WP.Controls.Add(Me.Ratio12TextBox)
        Me.WP.Controls.Add(Me.Ratio11TextBox)
        Me.WP.Controls.Add(Me.Ratio10TextBox)
        Me.WP.Controls.Add(Me.Ratio9TextBox)
        Me.WP.Controls.Add(Me.Ratio8TextBox)
        Me.WP.Controls.Add(Me.Ratio7TextBox)
        Me.WP.Controls.Add(Me.Ratio6TextBox)
        Me.WP.Controls.Add(Me.Ratio5TextBox)
        Me.WP.Controls.Add(Me.Ratio4TextBox)
        Me.WP.Controls.Add(Me.Ratio3TextBox)
        Me.WP.Controls.Add(Me.Ratio2TextBox)
        Me.WP.Controls.Add(Me.Ratio1TextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.RatioNameTextBox)
        Me.WP.Size = New System.Drawing.Size(859, 531)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(861, 608)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'SRBindingSource
        '
        Me.SRBindingSource.DataSource = GetType(velvatix.BO.FA.SR)
        '
        'RatioCodeTextBox
        '
        Me.RatioCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "RatioCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioCodeTextBox.Location = New System.Drawing.Point(27, 7)
        Me.RatioCodeTextBox.Name = "RatioCodeTextBox"
        Me.RatioCodeTextBox.Size = New System.Drawing.Size(100, 20)
        Me.RatioCodeTextBox.TabIndex = 1
        '
        'RatioNameTextBox
        '
        Me.RatioNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "RatioName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioNameTextBox.Location = New System.Drawing.Point(236, 60)
        Me.RatioNameTextBox.Name = "RatioNameTextBox"
        Me.RatioNameTextBox.Size = New System.Drawing.Size(315, 20)
        Me.RatioNameTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.RatioCodeTextBox)
        Me.key.Location = New System.Drawing.Point(209, 14)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(171, 35)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "SR"
        Me.QueryLink1.LinkTextBox = Me.RatioCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(131, 10)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 18)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'Ratio1TextBox
        '
        Me.Ratio1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio1TextBox.Location = New System.Drawing.Point(92, 128)
        Me.Ratio1TextBox.Name = "Ratio1TextBox"
        Me.Ratio1TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio1TextBox.TabIndex = 2
        Me.Ratio1TextBox.Visible = False
        '
        'Ratio2TextBox
        '
        Me.Ratio2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio2TextBox.Location = New System.Drawing.Point(92, 154)
        Me.Ratio2TextBox.Name = "Ratio2TextBox"
        Me.Ratio2TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio2TextBox.TabIndex = 3
        Me.Ratio2TextBox.Visible = False
        '
        'Ratio3TextBox
        '
        Me.Ratio3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio3TextBox.Location = New System.Drawing.Point(92, 180)
        Me.Ratio3TextBox.Name = "Ratio3TextBox"
        Me.Ratio3TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio3TextBox.TabIndex = 4
        Me.Ratio3TextBox.Visible = False
        '
        'Ratio4TextBox
        '
        Me.Ratio4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio4TextBox.Location = New System.Drawing.Point(92, 206)
        Me.Ratio4TextBox.Name = "Ratio4TextBox"
        Me.Ratio4TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio4TextBox.TabIndex = 5
        Me.Ratio4TextBox.Visible = False
        '
        'Ratio5TextBox
        '
        Me.Ratio5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio5TextBox.Location = New System.Drawing.Point(92, 232)
        Me.Ratio5TextBox.Name = "Ratio5TextBox"
        Me.Ratio5TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio5TextBox.TabIndex = 6
        Me.Ratio5TextBox.Visible = False
        '
        'Ratio6TextBox
        '
        Me.Ratio6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio6TextBox.Location = New System.Drawing.Point(92, 258)
        Me.Ratio6TextBox.Name = "Ratio6TextBox"
        Me.Ratio6TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio6TextBox.TabIndex = 7
        Me.Ratio6TextBox.Visible = False
        '
        'Ratio7TextBox
        '
        Me.Ratio7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio7TextBox.Location = New System.Drawing.Point(92, 284)
        Me.Ratio7TextBox.Name = "Ratio7TextBox"
        Me.Ratio7TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio7TextBox.TabIndex = 8
        Me.Ratio7TextBox.Visible = False
        '
        'Ratio8TextBox
        '
        Me.Ratio8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio8TextBox.Location = New System.Drawing.Point(92, 310)
        Me.Ratio8TextBox.Name = "Ratio8TextBox"
        Me.Ratio8TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio8TextBox.TabIndex = 9
        Me.Ratio8TextBox.Visible = False
        '
        'Ratio9TextBox
        '
        Me.Ratio9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio9TextBox.Location = New System.Drawing.Point(92, 336)
        Me.Ratio9TextBox.Name = "Ratio9TextBox"
        Me.Ratio9TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio9TextBox.TabIndex = 10
        Me.Ratio9TextBox.Visible = False
        '
        'Ratio10TextBox
        '
        Me.Ratio10TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio10TextBox.Location = New System.Drawing.Point(92, 362)
        Me.Ratio10TextBox.Name = "Ratio10TextBox"
        Me.Ratio10TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio10TextBox.TabIndex = 11
        Me.Ratio10TextBox.Visible = False
        '
        'Ratio11TextBox
        '
        Me.Ratio11TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio11TextBox.Location = New System.Drawing.Point(92, 388)
        Me.Ratio11TextBox.Name = "Ratio11TextBox"
        Me.Ratio11TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio11TextBox.TabIndex = 12
        Me.Ratio11TextBox.Visible = False
        '
        'Ratio12TextBox
        '
        Me.Ratio12TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio12TextBox.Location = New System.Drawing.Point(92, 414)
        Me.Ratio12TextBox.Name = "Ratio12TextBox"
        Me.Ratio12TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio12TextBox.TabIndex = 13
        Me.Ratio12TextBox.Visible = False
        '
        'Ratio13TextBox
        '
        Me.Ratio13TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio13TextBox.Location = New System.Drawing.Point(92, 440)
        Me.Ratio13TextBox.Name = "Ratio13TextBox"
        Me.Ratio13TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio13TextBox.TabIndex = 14
        Me.Ratio13TextBox.Visible = False
        '
        'Ratio14TextBox
        '
        Me.Ratio14TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio14TextBox.Location = New System.Drawing.Point(92, 466)
        Me.Ratio14TextBox.Name = "Ratio14TextBox"
        Me.Ratio14TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio14TextBox.TabIndex = 15
        Me.Ratio14TextBox.Visible = False
        '
        'Ratio15TextBox
        '
        Me.Ratio15TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio15TextBox.Location = New System.Drawing.Point(92, 492)
        Me.Ratio15TextBox.Name = "Ratio15TextBox"
        Me.Ratio15TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio15TextBox.TabIndex = 16
        Me.Ratio15TextBox.Visible = False
        '
        'Ratio16TextBox
        '
        Me.Ratio16TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio16TextBox.Location = New System.Drawing.Point(312, 129)
        Me.Ratio16TextBox.Name = "Ratio16TextBox"
        Me.Ratio16TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio16TextBox.TabIndex = 17
        Me.Ratio16TextBox.Visible = False
        '
        'Ratio17TextBox
        '
        Me.Ratio17TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio17TextBox.Location = New System.Drawing.Point(312, 155)
        Me.Ratio17TextBox.Name = "Ratio17TextBox"
        Me.Ratio17TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio17TextBox.TabIndex = 18
        Me.Ratio17TextBox.Visible = False
        '
        'Ratio18TextBox
        '
        Me.Ratio18TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio18TextBox.Location = New System.Drawing.Point(312, 181)
        Me.Ratio18TextBox.Name = "Ratio18TextBox"
        Me.Ratio18TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio18TextBox.TabIndex = 19
        Me.Ratio18TextBox.Visible = False
        '
        'Ratio19TextBox
        '
        Me.Ratio19TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio19TextBox.Location = New System.Drawing.Point(312, 207)
        Me.Ratio19TextBox.Name = "Ratio19TextBox"
        Me.Ratio19TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio19TextBox.TabIndex = 20
        Me.Ratio19TextBox.Visible = False
        '
        'Ratio20TextBox
        '
        Me.Ratio20TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio20TextBox.Location = New System.Drawing.Point(312, 233)
        Me.Ratio20TextBox.Name = "Ratio20TextBox"
        Me.Ratio20TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio20TextBox.TabIndex = 21
        Me.Ratio20TextBox.Visible = False
        '
        'Ratio21TextBox
        '
        Me.Ratio21TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio21", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio21TextBox.Location = New System.Drawing.Point(312, 259)
        Me.Ratio21TextBox.Name = "Ratio21TextBox"
        Me.Ratio21TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio21TextBox.TabIndex = 22
        Me.Ratio21TextBox.Visible = False
        '
        'Ratio22TextBox
        '
        Me.Ratio22TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio22", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio22TextBox.Location = New System.Drawing.Point(312, 285)
        Me.Ratio22TextBox.Name = "Ratio22TextBox"
        Me.Ratio22TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio22TextBox.TabIndex = 23
        Me.Ratio22TextBox.Visible = False
        '
        'Ratio23TextBox
        '
        Me.Ratio23TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio23", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio23TextBox.Location = New System.Drawing.Point(312, 311)
        Me.Ratio23TextBox.Name = "Ratio23TextBox"
        Me.Ratio23TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio23TextBox.TabIndex = 24
        Me.Ratio23TextBox.Visible = False
        '
        'Ratio24TextBox
        '
        Me.Ratio24TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio24", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio24TextBox.Location = New System.Drawing.Point(312, 337)
        Me.Ratio24TextBox.Name = "Ratio24TextBox"
        Me.Ratio24TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio24TextBox.TabIndex = 25
        Me.Ratio24TextBox.Visible = False
        '
        'Ratio25TextBox
        '
        Me.Ratio25TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio25", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio25TextBox.Location = New System.Drawing.Point(312, 363)
        Me.Ratio25TextBox.Name = "Ratio25TextBox"
        Me.Ratio25TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio25TextBox.TabIndex = 26
        Me.Ratio25TextBox.Visible = False
        '
        'Ratio26TextBox
        '
        Me.Ratio26TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio26", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio26TextBox.Location = New System.Drawing.Point(312, 389)
        Me.Ratio26TextBox.Name = "Ratio26TextBox"
        Me.Ratio26TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio26TextBox.TabIndex = 27
        Me.Ratio26TextBox.Visible = False
        '
        'Ratio27TextBox
        '
        Me.Ratio27TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio27", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio27TextBox.Location = New System.Drawing.Point(312, 415)
        Me.Ratio27TextBox.Name = "Ratio27TextBox"
        Me.Ratio27TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio27TextBox.TabIndex = 28
        Me.Ratio27TextBox.Visible = False
        '
        'Ratio28TextBox
        '
        Me.Ratio28TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio28", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio28TextBox.Location = New System.Drawing.Point(312, 441)
        Me.Ratio28TextBox.Name = "Ratio28TextBox"
        Me.Ratio28TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio28TextBox.TabIndex = 29
        Me.Ratio28TextBox.Visible = False
        '
        'Ratio29TextBox
        '
        Me.Ratio29TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio29", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio29TextBox.Location = New System.Drawing.Point(312, 467)
        Me.Ratio29TextBox.Name = "Ratio29TextBox"
        Me.Ratio29TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio29TextBox.TabIndex = 30
        Me.Ratio29TextBox.Visible = False
        '
        'Ratio30TextBox
        '
        Me.Ratio30TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio30", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio30TextBox.Location = New System.Drawing.Point(312, 493)
        Me.Ratio30TextBox.Name = "Ratio30TextBox"
        Me.Ratio30TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio30TextBox.TabIndex = 31
        Me.Ratio30TextBox.Visible = False
        '
        'Ratio31TextBox
        '
        Me.Ratio31TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio31", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio31TextBox.Location = New System.Drawing.Point(529, 129)
        Me.Ratio31TextBox.Name = "Ratio31TextBox"
        Me.Ratio31TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio31TextBox.TabIndex = 32
        Me.Ratio31TextBox.Visible = False
        '
        'Ratio32TextBox
        '
        Me.Ratio32TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio32", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio32TextBox.Location = New System.Drawing.Point(529, 155)
        Me.Ratio32TextBox.Name = "Ratio32TextBox"
        Me.Ratio32TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio32TextBox.TabIndex = 33
        Me.Ratio32TextBox.Visible = False
        '
        'Ratio33TextBox
        '
        Me.Ratio33TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio33", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio33TextBox.Location = New System.Drawing.Point(529, 181)
        Me.Ratio33TextBox.Name = "Ratio33TextBox"
        Me.Ratio33TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio33TextBox.TabIndex = 34
        Me.Ratio33TextBox.Visible = False
        '
        'Ratio34TextBox
        '
        Me.Ratio34TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio34", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio34TextBox.Location = New System.Drawing.Point(529, 207)
        Me.Ratio34TextBox.Name = "Ratio34TextBox"
        Me.Ratio34TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio34TextBox.TabIndex = 35
        Me.Ratio34TextBox.Visible = False
        '
        'Ratio35TextBox
        '
        Me.Ratio35TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio35", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio35TextBox.Location = New System.Drawing.Point(529, 233)
        Me.Ratio35TextBox.Name = "Ratio35TextBox"
        Me.Ratio35TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio35TextBox.TabIndex = 36
        Me.Ratio35TextBox.Visible = False
        '
        'Ratio36TextBox
        '
        Me.Ratio36TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio36", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio36TextBox.Location = New System.Drawing.Point(529, 259)
        Me.Ratio36TextBox.Name = "Ratio36TextBox"
        Me.Ratio36TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio36TextBox.TabIndex = 37
        Me.Ratio36TextBox.Visible = False
        '
        'Ratio37TextBox
        '
        Me.Ratio37TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio37", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio37TextBox.Location = New System.Drawing.Point(529, 285)
        Me.Ratio37TextBox.Name = "Ratio37TextBox"
        Me.Ratio37TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio37TextBox.TabIndex = 38
        Me.Ratio37TextBox.Visible = False
        '
        'Ratio38TextBox
        '
        Me.Ratio38TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio38", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio38TextBox.Location = New System.Drawing.Point(529, 311)
        Me.Ratio38TextBox.Name = "Ratio38TextBox"
        Me.Ratio38TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio38TextBox.TabIndex = 39
        Me.Ratio38TextBox.Visible = False
        '
        'Ratio39TextBox
        '
        Me.Ratio39TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio39", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio39TextBox.Location = New System.Drawing.Point(529, 337)
        Me.Ratio39TextBox.Name = "Ratio39TextBox"
        Me.Ratio39TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio39TextBox.TabIndex = 40
        Me.Ratio39TextBox.Visible = False
        '
        'Ratio40TextBox
        '
        Me.Ratio40TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio40", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio40TextBox.Location = New System.Drawing.Point(529, 363)
        Me.Ratio40TextBox.Name = "Ratio40TextBox"
        Me.Ratio40TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio40TextBox.TabIndex = 41
        Me.Ratio40TextBox.Visible = False
        '
        'Ratio41TextBox
        '
        Me.Ratio41TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio41", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio41TextBox.Location = New System.Drawing.Point(529, 389)
        Me.Ratio41TextBox.Name = "Ratio41TextBox"
        Me.Ratio41TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio41TextBox.TabIndex = 42
        Me.Ratio41TextBox.Visible = False
        '
        'Ratio42TextBox
        '
        Me.Ratio42TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio42", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio42TextBox.Location = New System.Drawing.Point(529, 415)
        Me.Ratio42TextBox.Name = "Ratio42TextBox"
        Me.Ratio42TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio42TextBox.TabIndex = 43
        Me.Ratio42TextBox.Visible = False
        '
        'Ratio43TextBox
        '
        Me.Ratio43TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio43", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio43TextBox.Location = New System.Drawing.Point(529, 441)
        Me.Ratio43TextBox.Name = "Ratio43TextBox"
        Me.Ratio43TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio43TextBox.TabIndex = 44
        Me.Ratio43TextBox.Visible = False
        '
        'Ratio44TextBox
        '
        Me.Ratio44TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio44", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio44TextBox.Location = New System.Drawing.Point(529, 467)
        Me.Ratio44TextBox.Name = "Ratio44TextBox"
        Me.Ratio44TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio44TextBox.TabIndex = 45
        Me.Ratio44TextBox.Visible = False
        '
        'Ratio45TextBox
        '
        Me.Ratio45TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio45", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio45TextBox.Location = New System.Drawing.Point(529, 493)
        Me.Ratio45TextBox.Name = "Ratio45TextBox"
        Me.Ratio45TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio45TextBox.TabIndex = 46
        Me.Ratio45TextBox.Visible = False
        '
        'Ratio46TextBox
        '
        Me.Ratio46TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio46", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio46TextBox.Location = New System.Drawing.Point(729, 129)
        Me.Ratio46TextBox.Name = "Ratio46TextBox"
        Me.Ratio46TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio46TextBox.TabIndex = 47
        Me.Ratio46TextBox.Visible = False
        '
        'Ratio47TextBox
        '
        Me.Ratio47TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio47", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio47TextBox.Location = New System.Drawing.Point(729, 155)
        Me.Ratio47TextBox.Name = "Ratio47TextBox"
        Me.Ratio47TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio47TextBox.TabIndex = 48
        Me.Ratio47TextBox.Visible = False
        '
        'Ratio48TextBox
        '
        Me.Ratio48TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio48", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio48TextBox.Location = New System.Drawing.Point(729, 181)
        Me.Ratio48TextBox.Name = "Ratio48TextBox"
        Me.Ratio48TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio48TextBox.TabIndex = 49
        Me.Ratio48TextBox.Visible = False
        '
        'Ratio49TextBox
        '
        Me.Ratio49TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio49", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio49TextBox.Location = New System.Drawing.Point(729, 207)
        Me.Ratio49TextBox.Name = "Ratio49TextBox"
        Me.Ratio49TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio49TextBox.TabIndex = 50
        Me.Ratio49TextBox.Visible = False
        '
        'Ratio50TextBox
        '
        Me.Ratio50TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio50", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio50TextBox.Location = New System.Drawing.Point(729, 233)
        Me.Ratio50TextBox.Name = "Ratio50TextBox"
        Me.Ratio50TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio50TextBox.TabIndex = 51
        Me.Ratio50TextBox.Visible = False
        '
        'Ratio51TextBox
        '
        Me.Ratio51TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio51", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio51TextBox.Location = New System.Drawing.Point(729, 259)
        Me.Ratio51TextBox.Name = "Ratio51TextBox"
        Me.Ratio51TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio51TextBox.TabIndex = 52
        Me.Ratio51TextBox.Visible = False
        '
        'Ratio52TextBox
        '
        Me.Ratio52TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio52", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio52TextBox.Location = New System.Drawing.Point(729, 285)
        Me.Ratio52TextBox.Name = "Ratio52TextBox"
        Me.Ratio52TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio52TextBox.TabIndex = 53
        Me.Ratio52TextBox.Visible = False
        '
        'Ratio53TextBox
        '
        Me.Ratio53TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio53", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio53TextBox.Location = New System.Drawing.Point(729, 311)
        Me.Ratio53TextBox.Name = "Ratio53TextBox"
        Me.Ratio53TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio53TextBox.TabIndex = 54
        Me.Ratio53TextBox.Visible = False
        '
        'Ratio54TextBox
        '
        Me.Ratio54TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio54", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio54TextBox.Location = New System.Drawing.Point(729, 337)
        Me.Ratio54TextBox.Name = "Ratio54TextBox"
        Me.Ratio54TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio54TextBox.TabIndex = 55
        Me.Ratio54TextBox.Visible = False
        '
        'Ratio55TextBox
        '
        Me.Ratio55TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio55", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio55TextBox.Location = New System.Drawing.Point(729, 363)
        Me.Ratio55TextBox.Name = "Ratio55TextBox"
        Me.Ratio55TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio55TextBox.TabIndex = 56
        Me.Ratio55TextBox.Visible = False
        '
        'Ratio56TextBox
        '
        Me.Ratio56TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio56", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio56TextBox.Location = New System.Drawing.Point(729, 389)
        Me.Ratio56TextBox.Name = "Ratio56TextBox"
        Me.Ratio56TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio56TextBox.TabIndex = 57
        Me.Ratio56TextBox.Visible = False
        '
        'Ratio57TextBox
        '
        Me.Ratio57TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio57", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio57TextBox.Location = New System.Drawing.Point(729, 415)
        Me.Ratio57TextBox.Name = "Ratio57TextBox"
        Me.Ratio57TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio57TextBox.TabIndex = 58
        Me.Ratio57TextBox.Visible = False
        '
        'Ratio58TextBox
        '
        Me.Ratio58TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio58", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio58TextBox.Location = New System.Drawing.Point(729, 441)
        Me.Ratio58TextBox.Name = "Ratio58TextBox"
        Me.Ratio58TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio58TextBox.TabIndex = 59
        Me.Ratio58TextBox.Visible = False
        '
        'Ratio59TextBox
        '
        Me.Ratio59TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio59", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio59TextBox.Location = New System.Drawing.Point(729, 467)
        Me.Ratio59TextBox.Name = "Ratio59TextBox"
        Me.Ratio59TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio59TextBox.TabIndex = 60
        Me.Ratio59TextBox.Visible = False
        '
        'Ratio60TextBox
        '
        Me.Ratio60TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SRBindingSource, "Ratio60", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ratio60TextBox.Location = New System.Drawing.Point(729, 493)
        Me.Ratio60TextBox.Name = "Ratio60TextBox"
        Me.Ratio60TextBox.Size = New System.Drawing.Size(100, 20)
        Me.Ratio60TextBox.TabIndex = 61
        Me.Ratio60TextBox.Visible = False
        '
        'RatioCode
        '
        Me.RatioCode.AutoSize = True
        Me.RatioCode.Location = New System.Drawing.Point(32, 21)
        Me.RatioCode.Name = "RatioCode"
        Me.RatioCode.Size = New System.Drawing.Size(92, 19)
        Me.RatioCode.TabIndex = 79
        Me.RatioCode.Text = "RatioCode"
        '
        'RatioName
        '
        Me.RatioName.AutoSize = True
        Me.RatioName.Location = New System.Drawing.Point(32, 60)
        Me.RatioName.Name = "RatioName"
        Me.RatioName.Size = New System.Drawing.Size(96, 19)
        Me.RatioName.TabIndex = 79
        Me.RatioName.Text = "RatioName"
        '
        'txt01
        '
        Me.txt01.AutoSize = True
        Me.txt01.Location = New System.Drawing.Point(32, 130)
        Me.txt01.Name = "txt01"
        Me.txt01.Size = New System.Drawing.Size(22, 19)
        Me.txt01.TabIndex = 79
        Me.txt01.Text = "01"
        Me.txt01.Visible = False
        '
        'txt02
        '
        Me.txt02.AutoSize = True
        Me.txt02.Location = New System.Drawing.Point(32, 155)
        Me.txt02.Name = "txt02"
        Me.txt02.Size = New System.Drawing.Size(22, 19)
        Me.txt02.TabIndex = 79
        Me.txt02.Text = "02"
        Me.txt02.Visible = False
        '
        'txt03
        '
        Me.txt03.AutoSize = True
        Me.txt03.Location = New System.Drawing.Point(32, 181)
        Me.txt03.Name = "txt03"
        Me.txt03.Size = New System.Drawing.Size(22, 19)
        Me.txt03.TabIndex = 79
        Me.txt03.Text = "03"
        Me.txt03.Visible = False
        '
        'txt04
        '
        Me.txt04.AutoSize = True
        Me.txt04.Location = New System.Drawing.Point(32, 207)
        Me.txt04.Name = "txt04"
        Me.txt04.Size = New System.Drawing.Size(22, 19)
        Me.txt04.TabIndex = 79
        Me.txt04.Text = "04"
        Me.txt04.Visible = False
        '
        'txt05
        '
        Me.txt05.AutoSize = True
        Me.txt05.Location = New System.Drawing.Point(32, 233)
        Me.txt05.Name = "txt05"
        Me.txt05.Size = New System.Drawing.Size(22, 19)
        Me.txt05.TabIndex = 79
        Me.txt05.Text = "05"
        Me.txt05.Visible = False
        '
        'txt06
        '
        Me.txt06.AutoSize = True
        Me.txt06.Location = New System.Drawing.Point(32, 260)
        Me.txt06.Name = "txt06"
        Me.txt06.Size = New System.Drawing.Size(22, 19)
        Me.txt06.TabIndex = 79
        Me.txt06.Text = "06"
        Me.txt06.Visible = False
        '
        'txt07
        '
        Me.txt07.AutoSize = True
        Me.txt07.Location = New System.Drawing.Point(32, 285)
        Me.txt07.Name = "txt07"
        Me.txt07.Size = New System.Drawing.Size(22, 19)
        Me.txt07.TabIndex = 79
        Me.txt07.Text = "07"
        Me.txt07.Visible = False
        '
        'txt08
        '
        Me.txt08.AutoSize = True
        Me.txt08.Location = New System.Drawing.Point(32, 311)
        Me.txt08.Name = "txt08"
        Me.txt08.Size = New System.Drawing.Size(22, 19)
        Me.txt08.TabIndex = 79
        Me.txt08.Text = "08"
        Me.txt08.Visible = False
        '
        'txt09
        '
        Me.txt09.AutoSize = True
        Me.txt09.Location = New System.Drawing.Point(32, 337)
        Me.txt09.Name = "txt09"
        Me.txt09.Size = New System.Drawing.Size(22, 19)
        Me.txt09.TabIndex = 79
        Me.txt09.Text = "09"
        Me.txt09.Visible = False
        '
        'txt10
        '
        Me.txt10.AutoSize = True
        Me.txt10.Location = New System.Drawing.Point(32, 363)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(22, 19)
        Me.txt10.TabIndex = 79
        Me.txt10.Text = "10"
        Me.txt10.Visible = False
        '
        'txt11
        '
        Me.txt11.AutoSize = True
        Me.txt11.Location = New System.Drawing.Point(32, 390)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(22, 19)
        Me.txt11.TabIndex = 79
        Me.txt11.Text = "11"
        Me.txt11.Visible = False
        '
        'txt12
        '
        Me.txt12.AutoSize = True
        Me.txt12.Location = New System.Drawing.Point(32, 415)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(22, 19)
        Me.txt12.TabIndex = 79
        Me.txt12.Text = "12"
        Me.txt12.Visible = False
        '
        'txt13
        '
        Me.txt13.AutoSize = True
        Me.txt13.Location = New System.Drawing.Point(32, 441)
        Me.txt13.Name = "txt13"
        Me.txt13.Size = New System.Drawing.Size(22, 19)
        Me.txt13.TabIndex = 79
        Me.txt13.Text = "13"
        Me.txt13.Visible = False
        '
        'txt14
        '
        Me.txt14.AutoSize = True
        Me.txt14.Location = New System.Drawing.Point(32, 467)
        Me.txt14.Name = "txt14"
        Me.txt14.Size = New System.Drawing.Size(22, 19)
        Me.txt14.TabIndex = 79
        Me.txt14.Text = "14"
        Me.txt14.Visible = False
        '
        'txt15
        '
        Me.txt15.AutoSize = True
        Me.txt15.Location = New System.Drawing.Point(32, 493)
        Me.txt15.Name = "txt15"
        Me.txt15.Size = New System.Drawing.Size(22, 19)
        Me.txt15.TabIndex = 79
        Me.txt15.Text = "15"
        Me.txt15.Visible = False
        '
        'txt16
        '
        Me.txt16.AutoSize = True
        Me.txt16.Location = New System.Drawing.Point(255, 129)
        Me.txt16.Name = "txt16"
        Me.txt16.Size = New System.Drawing.Size(22, 19)
        Me.txt16.TabIndex = 79
        Me.txt16.Text = "16"
        Me.txt16.Visible = False
        '
        'txt17
        '
        Me.txt17.AutoSize = True
        Me.txt17.Location = New System.Drawing.Point(255, 154)
        Me.txt17.Name = "txt17"
        Me.txt17.Size = New System.Drawing.Size(22, 19)
        Me.txt17.TabIndex = 79
        Me.txt17.Text = "17"
        Me.txt17.Visible = False
        '
        'txt21
        '
        Me.txt21.AutoSize = True
        Me.txt21.Location = New System.Drawing.Point(255, 259)
        Me.txt21.Name = "txt21"
        Me.txt21.Size = New System.Drawing.Size(22, 19)
        Me.txt21.TabIndex = 79
        Me.txt21.Text = "21"
        Me.txt21.Visible = False
        '
        'txt18
        '
        Me.txt18.AutoSize = True
        Me.txt18.Location = New System.Drawing.Point(255, 180)
        Me.txt18.Name = "txt18"
        Me.txt18.Size = New System.Drawing.Size(22, 19)
        Me.txt18.TabIndex = 79
        Me.txt18.Text = "18"
        Me.txt18.Visible = False
        '
        'txt26
        '
        Me.txt26.AutoSize = True
        Me.txt26.Location = New System.Drawing.Point(255, 389)
        Me.txt26.Name = "txt26"
        Me.txt26.Size = New System.Drawing.Size(22, 19)
        Me.txt26.TabIndex = 79
        Me.txt26.Text = "26"
        Me.txt26.Visible = False
        '
        'txt22
        '
        Me.txt22.AutoSize = True
        Me.txt22.Location = New System.Drawing.Point(255, 284)
        Me.txt22.Name = "txt22"
        Me.txt22.Size = New System.Drawing.Size(22, 19)
        Me.txt22.TabIndex = 79
        Me.txt22.Text = "22"
        Me.txt22.Visible = False
        '
        'txt27
        '
        Me.txt27.AutoSize = True
        Me.txt27.Location = New System.Drawing.Point(255, 414)
        Me.txt27.Name = "txt27"
        Me.txt27.Size = New System.Drawing.Size(22, 19)
        Me.txt27.TabIndex = 79
        Me.txt27.Text = "27"
        Me.txt27.Visible = False
        '
        'txt23
        '
        Me.txt23.AutoSize = True
        Me.txt23.Location = New System.Drawing.Point(255, 310)
        Me.txt23.Name = "txt23"
        Me.txt23.Size = New System.Drawing.Size(22, 19)
        Me.txt23.TabIndex = 79
        Me.txt23.Text = "23"
        Me.txt23.Visible = False
        '
        'txt28
        '
        Me.txt28.AutoSize = True
        Me.txt28.Location = New System.Drawing.Point(255, 440)
        Me.txt28.Name = "txt28"
        Me.txt28.Size = New System.Drawing.Size(22, 19)
        Me.txt28.TabIndex = 79
        Me.txt28.Text = "28"
        Me.txt28.Visible = False
        '
        'txt19
        '
        Me.txt19.AutoSize = True
        Me.txt19.Location = New System.Drawing.Point(255, 206)
        Me.txt19.Name = "txt19"
        Me.txt19.Size = New System.Drawing.Size(22, 19)
        Me.txt19.TabIndex = 79
        Me.txt19.Text = "19"
        Me.txt19.Visible = False
        '
        'txt24
        '
        Me.txt24.AutoSize = True
        Me.txt24.Location = New System.Drawing.Point(255, 336)
        Me.txt24.Name = "txt24"
        Me.txt24.Size = New System.Drawing.Size(22, 19)
        Me.txt24.TabIndex = 79
        Me.txt24.Text = "24"
        Me.txt24.Visible = False
        '
        'txt29
        '
        Me.txt29.AutoSize = True
        Me.txt29.Location = New System.Drawing.Point(255, 466)
        Me.txt29.Name = "txt29"
        Me.txt29.Size = New System.Drawing.Size(22, 19)
        Me.txt29.TabIndex = 79
        Me.txt29.Text = "29"
        Me.txt29.Visible = False
        '
        'txt20
        '
        Me.txt20.AutoSize = True
        Me.txt20.Location = New System.Drawing.Point(255, 232)
        Me.txt20.Name = "txt20"
        Me.txt20.Size = New System.Drawing.Size(22, 19)
        Me.txt20.TabIndex = 79
        Me.txt20.Text = "20"
        Me.txt20.Visible = False
        '
        'txt25
        '
        Me.txt25.AutoSize = True
        Me.txt25.Location = New System.Drawing.Point(255, 362)
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(22, 19)
        Me.txt25.TabIndex = 79
        Me.txt25.Text = "25"
        Me.txt25.Visible = False
        '
        'txt30
        '
        Me.txt30.AutoSize = True
        Me.txt30.Location = New System.Drawing.Point(255, 492)
        Me.txt30.Name = "txt30"
        Me.txt30.Size = New System.Drawing.Size(22, 19)
        Me.txt30.TabIndex = 79
        Me.txt30.Text = "30"
        Me.txt30.Visible = False
        '
        'txt31
        '
        Me.txt31.AutoSize = True
        Me.txt31.Location = New System.Drawing.Point(470, 129)
        Me.txt31.Name = "txt31"
        Me.txt31.Size = New System.Drawing.Size(22, 19)
        Me.txt31.TabIndex = 79
        Me.txt31.Text = "31"
        Me.txt31.Visible = False
        '
        'txt32
        '
        Me.txt32.AutoSize = True
        Me.txt32.Location = New System.Drawing.Point(470, 154)
        Me.txt32.Name = "txt32"
        Me.txt32.Size = New System.Drawing.Size(22, 19)
        Me.txt32.TabIndex = 79
        Me.txt32.Text = "32"
        Me.txt32.Visible = False
        '
        'txt36
        '
        Me.txt36.AutoSize = True
        Me.txt36.Location = New System.Drawing.Point(470, 259)
        Me.txt36.Name = "txt36"
        Me.txt36.Size = New System.Drawing.Size(22, 19)
        Me.txt36.TabIndex = 79
        Me.txt36.Text = "36"
        Me.txt36.Visible = False
        '
        'txt33
        '
        Me.txt33.AutoSize = True
        Me.txt33.Location = New System.Drawing.Point(470, 180)
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(22, 19)
        Me.txt33.TabIndex = 79
        Me.txt33.Text = "33"
        Me.txt33.Visible = False
        '
        'txt41
        '
        Me.txt41.AutoSize = True
        Me.txt41.Location = New System.Drawing.Point(470, 389)
        Me.txt41.Name = "txt41"
        Me.txt41.Size = New System.Drawing.Size(22, 19)
        Me.txt41.TabIndex = 79
        Me.txt41.Text = "41"
        Me.txt41.Visible = False
        '
        'txt37
        '
        Me.txt37.AutoSize = True
        Me.txt37.Location = New System.Drawing.Point(470, 284)
        Me.txt37.Name = "txt37"
        Me.txt37.Size = New System.Drawing.Size(22, 19)
        Me.txt37.TabIndex = 79
        Me.txt37.Text = "37"
        Me.txt37.Visible = False
        '
        'txt42
        '
        Me.txt42.AutoSize = True
        Me.txt42.Location = New System.Drawing.Point(470, 414)
        Me.txt42.Name = "txt42"
        Me.txt42.Size = New System.Drawing.Size(22, 19)
        Me.txt42.TabIndex = 79
        Me.txt42.Text = "42"
        Me.txt42.Visible = False
        '
        'txt38
        '
        Me.txt38.AutoSize = True
        Me.txt38.Location = New System.Drawing.Point(470, 310)
        Me.txt38.Name = "txt38"
        Me.txt38.Size = New System.Drawing.Size(22, 19)
        Me.txt38.TabIndex = 79
        Me.txt38.Text = "38"
        Me.txt38.Visible = False
        '
        'txt43
        '
        Me.txt43.AutoSize = True
        Me.txt43.Location = New System.Drawing.Point(470, 440)
        Me.txt43.Name = "txt43"
        Me.txt43.Size = New System.Drawing.Size(22, 19)
        Me.txt43.TabIndex = 79
        Me.txt43.Text = "43"
        Me.txt43.Visible = False
        '
        'txt34
        '
        Me.txt34.AutoSize = True
        Me.txt34.Location = New System.Drawing.Point(470, 206)
        Me.txt34.Name = "txt34"
        Me.txt34.Size = New System.Drawing.Size(22, 19)
        Me.txt34.TabIndex = 79
        Me.txt34.Text = "34"
        Me.txt34.Visible = False
        '
        'txt39
        '
        Me.txt39.AutoSize = True
        Me.txt39.Location = New System.Drawing.Point(470, 336)
        Me.txt39.Name = "txt39"
        Me.txt39.Size = New System.Drawing.Size(22, 19)
        Me.txt39.TabIndex = 79
        Me.txt39.Text = "39"
        Me.txt39.Visible = False
        '
        'txt44
        '
        Me.txt44.AutoSize = True
        Me.txt44.Location = New System.Drawing.Point(470, 466)
        Me.txt44.Name = "txt44"
        Me.txt44.Size = New System.Drawing.Size(22, 19)
        Me.txt44.TabIndex = 79
        Me.txt44.Text = "44"
        Me.txt44.Visible = False
        '
        'txt35
        '
        Me.txt35.AutoSize = True
        Me.txt35.Location = New System.Drawing.Point(470, 232)
        Me.txt35.Name = "txt35"
        Me.txt35.Size = New System.Drawing.Size(22, 19)
        Me.txt35.TabIndex = 79
        Me.txt35.Text = "35"
        Me.txt35.Visible = False
        '
        'txt40
        '
        Me.txt40.AutoSize = True
        Me.txt40.Location = New System.Drawing.Point(470, 362)
        Me.txt40.Name = "txt40"
        Me.txt40.Size = New System.Drawing.Size(22, 19)
        Me.txt40.TabIndex = 79
        Me.txt40.Text = "40"
        Me.txt40.Visible = False
        '
        'txt45
        '
        Me.txt45.AutoSize = True
        Me.txt45.Location = New System.Drawing.Point(470, 492)
        Me.txt45.Name = "txt45"
        Me.txt45.Size = New System.Drawing.Size(22, 19)
        Me.txt45.TabIndex = 79
        Me.txt45.Text = "45"
        Me.txt45.Visible = False
        '
        'txt46
        '
        Me.txt46.AutoSize = True
        Me.txt46.Location = New System.Drawing.Point(667, 128)
        Me.txt46.Name = "txt46"
        Me.txt46.Size = New System.Drawing.Size(22, 19)
        Me.txt46.TabIndex = 79
        Me.txt46.Text = "46"
        Me.txt46.Visible = False
        '
        'txt47
        '
        Me.txt47.AutoSize = True
        Me.txt47.Location = New System.Drawing.Point(667, 153)
        Me.txt47.Name = "txt47"
        Me.txt47.Size = New System.Drawing.Size(22, 19)
        Me.txt47.TabIndex = 79
        Me.txt47.Text = "47"
        Me.txt47.Visible = False
        '
        'txt51
        '
        Me.txt51.AutoSize = True
        Me.txt51.Location = New System.Drawing.Point(667, 258)
        Me.txt51.Name = "txt51"
        Me.txt51.Size = New System.Drawing.Size(22, 19)
        Me.txt51.TabIndex = 79
        Me.txt51.Text = "51"
        Me.txt51.Visible = False
        '
        'txt48
        '
        Me.txt48.AutoSize = True
        Me.txt48.Location = New System.Drawing.Point(667, 179)
        Me.txt48.Name = "txt48"
        Me.txt48.Size = New System.Drawing.Size(22, 19)
        Me.txt48.TabIndex = 79
        Me.txt48.Text = "48"
        Me.txt48.Visible = False
        '
        'txt56
        '
        Me.txt56.AutoSize = True
        Me.txt56.Location = New System.Drawing.Point(667, 388)
        Me.txt56.Name = "txt56"
        Me.txt56.Size = New System.Drawing.Size(22, 19)
        Me.txt56.TabIndex = 79
        Me.txt56.Text = "56"
        Me.txt56.Visible = False
        '
        'txt52
        '
        Me.txt52.AutoSize = True
        Me.txt52.Location = New System.Drawing.Point(667, 283)
        Me.txt52.Name = "txt52"
        Me.txt52.Size = New System.Drawing.Size(22, 19)
        Me.txt52.TabIndex = 79
        Me.txt52.Text = "52"
        Me.txt52.Visible = False
        '
        'txt57
        '
        Me.txt57.AutoSize = True
        Me.txt57.Location = New System.Drawing.Point(667, 413)
        Me.txt57.Name = "txt57"
        Me.txt57.Size = New System.Drawing.Size(22, 19)
        Me.txt57.TabIndex = 79
        Me.txt57.Text = "57"
        Me.txt57.Visible = False
        '
        'txt53
        '
        Me.txt53.AutoSize = True
        Me.txt53.Location = New System.Drawing.Point(667, 309)
        Me.txt53.Name = "txt53"
        Me.txt53.Size = New System.Drawing.Size(22, 19)
        Me.txt53.TabIndex = 79
        Me.txt53.Text = "53"
        Me.txt53.Visible = False
        '
        'txt58
        '
        Me.txt58.AutoSize = True
        Me.txt58.Location = New System.Drawing.Point(667, 439)
        Me.txt58.Name = "txt58"
        Me.txt58.Size = New System.Drawing.Size(22, 19)
        Me.txt58.TabIndex = 79
        Me.txt58.Text = "58"
        Me.txt58.Visible = False
        '
        'txt49
        '
        Me.txt49.AutoSize = True
        Me.txt49.Location = New System.Drawing.Point(667, 205)
        Me.txt49.Name = "txt49"
        Me.txt49.Size = New System.Drawing.Size(22, 19)
        Me.txt49.TabIndex = 79
        Me.txt49.Text = "49"
        Me.txt49.Visible = False
        '
        'txt54
        '
        Me.txt54.AutoSize = True
        Me.txt54.Location = New System.Drawing.Point(667, 335)
        Me.txt54.Name = "txt54"
        Me.txt54.Size = New System.Drawing.Size(22, 19)
        Me.txt54.TabIndex = 79
        Me.txt54.Text = "54"
        Me.txt54.Visible = False
        '
        'txt59
        '
        Me.txt59.AutoSize = True
        Me.txt59.Location = New System.Drawing.Point(667, 465)
        Me.txt59.Name = "txt59"
        Me.txt59.Size = New System.Drawing.Size(22, 19)
        Me.txt59.TabIndex = 79
        Me.txt59.Text = "59"
        Me.txt59.Visible = False
        '
        'txt50
        '
        Me.txt50.AutoSize = True
        Me.txt50.Location = New System.Drawing.Point(667, 231)
        Me.txt50.Name = "txt50"
        Me.txt50.Size = New System.Drawing.Size(22, 19)
        Me.txt50.TabIndex = 79
        Me.txt50.Text = "50"
        Me.txt50.Visible = False
        '
        'txt55
        '
        Me.txt55.AutoSize = True
        Me.txt55.Location = New System.Drawing.Point(667, 361)
        Me.txt55.Name = "txt55"
        Me.txt55.Size = New System.Drawing.Size(22, 19)
        Me.txt55.TabIndex = 79
        Me.txt55.Text = "55"
        Me.txt55.Visible = False
        '
        'txt60
        '
        Me.txt60.AutoSize = True
        Me.txt60.Location = New System.Drawing.Point(667, 491)
        Me.txt60.Name = "txt60"
        Me.txt60.Size = New System.Drawing.Size(22, 19)
        Me.txt60.TabIndex = 79
        Me.txt60.Text = "60"
        Me.txt60.Visible = False
        '
        'SRUI
        '
        Me.Size = New System.Drawing.Size(861, 608)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.SRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RatioCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SRBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents RatioNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents Ratio48TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio47TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio46TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio45TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio44TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio43TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio42TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio41TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio40TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio39TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio38TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio37TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio36TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio35TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio34TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio33TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio32TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio31TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio30TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio29TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio28TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio27TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio26TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio25TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio24TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio23TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio22TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio21TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio20TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio19TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio18TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio17TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio16TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio15TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio14TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio13TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio12TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio11TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio10TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt60 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt45 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt30 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt55 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt40 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt25 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt50 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt35 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt20 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt05 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt59 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt44 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt29 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt54 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt39 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt24 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt09 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt49 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt34 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt19 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt04 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt58 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt43 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt28 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt53 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt38 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt23 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt08 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt57 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt42 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt27 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt52 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt37 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt22 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt07 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt56 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt41 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt26 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt48 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt33 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt18 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt03 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt51 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt36 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt21 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt06 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt47 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt32 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt02 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt46 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt31 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txt01 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RatioName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RatioCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ratio60TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio59TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio58TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio57TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio56TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio55TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio54TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio53TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio52TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio51TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio50TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ratio49TextBox As Gizmox.WebGUI.Forms.TextBox

End Class
End Namespace
