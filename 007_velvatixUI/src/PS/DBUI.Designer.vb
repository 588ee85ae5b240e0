Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBUI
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
        Me.DBBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DbIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataAccessGroupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DecimalPlacesTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DBID = New Gizmox.WebGUI.Forms.Label()
        Me.DESCRIPTN = New Gizmox.WebGUI.Forms.Label()
        Me.DAG = New Gizmox.WebGUI.Forms.Label()
        Me.DECIMALPLACES = New Gizmox.WebGUI.Forms.Label()
        Me.DATEFORMAT = New Gizmox.WebGUI.Forms.Label()
        Me.DecimalSeperator = New Gizmox.WebGUI.Forms.Label()
        Me.ThousandSeperator = New Gizmox.WebGUI.Forms.Label()
        Me.cbDateFormat = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cbDecimalSeperator = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cbThousandSeperator = New Gizmox.WebGUI.Forms.ComboBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.PrimaryBudgetTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrimaryBudget = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.BUDGETCHECK = New Gizmox.WebGUI.Forms.Label()
        Me.Formats = New Gizmox.WebGUI.Forms.Label()
        Me.NDecimalPlaces = New Gizmox.WebGUI.Forms.TextBox()
        Me.LA = New Gizmox.WebGUI.Forms.Label()
        Me.PB = New Gizmox.WebGUI.Forms.Label()
        Me.ReportTemplateDriveKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReportTemplateDriveLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labReportServer = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.HomeDDBKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.HomeDDBLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.DBBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.HomeDDBKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonTextBox1)
        Me.WP.Controls.Add(Me.ReportTemplateDriveKryptonTextBox)
        Me.WP.Controls.Add(Me.Formats)
        Me.WP.Controls.Add(Me.BUDGETCHECK)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.PrimaryBudgetTextBox)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.cbThousandSeperator)
        Me.WP.Controls.Add(Me.ThousandSeperator)
        Me.WP.Controls.Add(Me.DecimalSeperator)
        Me.WP.Controls.Add(Me.DATEFORMAT)
        Me.WP.Controls.Add(Me.PB)
        Me.WP.Controls.Add(Me.LA)
        Me.WP.Controls.Add(Me.DECIMALPLACES)
        Me.WP.Controls.Add(Me.cbDecimalSeperator)
        Me.WP.Controls.Add(Me.HomeDDBLabel)
        Me.WP.Controls.Add(Me.labReportServer)
        Me.WP.Controls.Add(Me.PrimaryBudget)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.ReportTemplateDriveLabel)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.DAG)
        Me.WP.Controls.Add(Me.cbDateFormat)
        Me.WP.Controls.Add(Me.DESCRIPTN)
        Me.WP.Controls.Add(Me.DBID)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.DescriptionTextBox)
        Me.WP.Controls.Add(Me.DataAccessGroupTextBox)
        Me.WP.Controls.Add(Me.NDecimalPlaces)
        Me.WP.Controls.Add(Me.DecimalPlacesTextBox)
        Me.WP.Size = New System.Drawing.Size(914, 604)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(916, 690)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DBBindingSource
        '
        Me.DBBindingSource.DataSource = GetType(velvatix.BO.PS.DB)
        '
        'DbIdTextBox
        '
        Me.DbIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "DbId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DbIdTextBox.Location = New System.Drawing.Point(39, 6)
        Me.DbIdTextBox.MaxLength = 3
        Me.DbIdTextBox.Name = "DbIdTextBox"
        Me.DbIdTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DbIdTextBox.TabIndex = 0
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.DbIdTextBox)
        Me.key.Location = New System.Drawing.Point(193, 14)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(180, 35)
        Me.key.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DB"
        Me.QueryLink2.LinkTextBox = Me.DbIdTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(139, 8)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 10
        Me.QueryLink2.TabStop = False
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(232, 55)
        Me.DescriptionTextBox.MaxLength = 30
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(314, 22)
        Me.DescriptionTextBox.TabIndex = 1
        '
        'DataAccessGroupTextBox
        '
        Me.DataAccessGroupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DataAccessGroupTextBox.Location = New System.Drawing.Point(232, 84)
        Me.DataAccessGroupTextBox.MaxLength = 5
        Me.DataAccessGroupTextBox.Name = "DataAccessGroupTextBox"
        Me.DataAccessGroupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DataAccessGroupTextBox.TabIndex = 2
        '
        'DecimalPlacesTextBox
        '
        Me.DecimalPlacesTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "DecimalPlaces", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DecimalPlacesTextBox.Location = New System.Drawing.Point(724, 340)
        Me.DecimalPlacesTextBox.MaxLength = 1
        Me.DecimalPlacesTextBox.Name = "DecimalPlacesTextBox"
        Me.DecimalPlacesTextBox.Size = New System.Drawing.Size(70, 22)
        Me.DecimalPlacesTextBox.TabIndex = 8
        '
        'DBID
        '
        Me.DBID.AutoSize = True
        Me.DBID.Location = New System.Drawing.Point(29, 20)
        Me.DBID.Name = "DBID"
        Me.DBID.Size = New System.Drawing.Size(86, 19)
        Me.DBID.TabIndex = 0
        Me.DBID.Text = "Database Code"
        '
        'DESCRIPTN
        '
        Me.DESCRIPTN.AutoSize = True
        Me.DESCRIPTN.Location = New System.Drawing.Point(29, 53)
        Me.DESCRIPTN.Name = "DESCRIPTN"
        Me.DESCRIPTN.Size = New System.Drawing.Size(67, 19)
        Me.DESCRIPTN.TabIndex = 0
        Me.DESCRIPTN.Text = "Description"
        '
        'DAG
        '
        Me.DAG.AutoSize = True
        Me.DAG.Location = New System.Drawing.Point(29, 84)
        Me.DAG.Name = "DAG"
        Me.DAG.Size = New System.Drawing.Size(104, 19)
        Me.DAG.TabIndex = 0
        Me.DAG.Text = "Data Access Group"
        '
        'DECIMALPLACES
        '
        Me.DECIMALPLACES.AutoSize = True
        Me.DECIMALPLACES.Location = New System.Drawing.Point(396, 309)
        Me.DECIMALPLACES.Name = "DECIMALPLACES"
        Me.DECIMALPLACES.Size = New System.Drawing.Size(84, 19)
        Me.DECIMALPLACES.TabIndex = 0
        Me.DECIMALPLACES.Text = "Decimal Places"
        '
        'DATEFORMAT
        '
        Me.DATEFORMAT.AutoSize = True
        Me.DATEFORMAT.Location = New System.Drawing.Point(396, 280)
        Me.DATEFORMAT.Name = "DATEFORMAT"
        Me.DATEFORMAT.Size = New System.Drawing.Size(72, 19)
        Me.DATEFORMAT.TabIndex = 0
        Me.DATEFORMAT.Text = "Date Format"
        '
        'DecimalSeperator
        '
        Me.DecimalSeperator.AutoSize = True
        Me.DecimalSeperator.Location = New System.Drawing.Point(396, 409)
        Me.DecimalSeperator.Name = "DecimalSeperator"
        Me.DecimalSeperator.Size = New System.Drawing.Size(102, 19)
        Me.DecimalSeperator.TabIndex = 0
        Me.DecimalSeperator.Text = "Decimal Seperator"
        '
        'ThousandSeperator
        '
        Me.ThousandSeperator.AutoSize = True
        Me.ThousandSeperator.Location = New System.Drawing.Point(396, 435)
        Me.ThousandSeperator.Name = "ThousandSeperator"
        Me.ThousandSeperator.Size = New System.Drawing.Size(111, 19)
        Me.ThousandSeperator.TabIndex = 0
        Me.ThousandSeperator.Text = "Thousand Seperator"
        '
        'cbDateFormat
        '
        Me.cbDateFormat.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.cbDateFormat.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "DateFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.cbDateFormat.FormattingEnabled = True
        Me.cbDateFormat.Items.AddRange(New System.Object() {"A", "B", "C"})
        Me.cbDateFormat.Location = New System.Drawing.Point(724, 280)
        Me.cbDateFormat.MaxDropDownItems = 8
        Me.cbDateFormat.Name = "cbDateFormat"
        Me.cbDateFormat.Size = New System.Drawing.Size(70, 21)
        Me.cbDateFormat.TabIndex = 7
        '
        'cbDecimalSeperator
        '
        Me.cbDecimalSeperator.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.cbDecimalSeperator.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "DecimalSeparator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.cbDecimalSeperator.FormattingEnabled = True
        Me.cbDecimalSeperator.Items.AddRange(New System.Object() {"", ".", ","})
        Me.cbDecimalSeperator.Location = New System.Drawing.Point(724, 409)
        Me.cbDecimalSeperator.MaxDropDownItems = 8
        Me.cbDecimalSeperator.Name = "cbDecimalSeperator"
        Me.cbDecimalSeperator.Size = New System.Drawing.Size(70, 21)
        Me.cbDecimalSeperator.TabIndex = 10
        '
        'cbThousandSeperator
        '
        Me.cbThousandSeperator.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.cbThousandSeperator.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "ThousandSeparator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.cbThousandSeperator.FormattingEnabled = True
        Me.cbThousandSeperator.Items.AddRange(New System.Object() {"", ".", ","})
        Me.cbThousandSeperator.Location = New System.Drawing.Point(724, 437)
        Me.cbThousandSeperator.MaxDropDownItems = 8
        Me.cbThousandSeperator.Name = "cbThousandSeperator"
        Me.cbThousandSeperator.Size = New System.Drawing.Size(70, 21)
        Me.cbThousandSeperator.TabIndex = 11
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DataAccessGroupTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(332, 85)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink1.TabIndex = 9
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(355, 87)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'PrimaryBudgetTextBox
        '
        Me.PrimaryBudgetTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "PrimaryBudget", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrimaryBudgetTextBox.Location = New System.Drawing.Point(231, 282)
        Me.PrimaryBudgetTextBox.Name = "PrimaryBudgetTextBox"
        Me.PrimaryBudgetTextBox.Size = New System.Drawing.Size(63, 22)
        Me.PrimaryBudgetTextBox.TabIndex = 6
        '
        'PrimaryBudget
        '
        Me.PrimaryBudget.AutoSize = True
        Me.PrimaryBudget.Location = New System.Drawing.Point(30, 282)
        Me.PrimaryBudget.Name = "PrimaryBudget"
        Me.PrimaryBudget.Size = New System.Drawing.Size(87, 19)
        Me.PrimaryBudget.TabIndex = 0
        Me.PrimaryBudget.Text = "Primary Budget"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "BD"
        Me.QueryLink3.LinkTextBox = Me.PrimaryBudgetTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(295, 284)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(17, 20)
        Me.QueryLink3.TabIndex = 19
        Me.QueryLink3.TabStop = False
        '
        'BUDGETCHECK
        '
        Me.BUDGETCHECK.AutoSize = True
        Me.BUDGETCHECK.CustomStyle = "stTitle"
        Me.BUDGETCHECK.Location = New System.Drawing.Point(28, 237)
        Me.BUDGETCHECK.Name = "BUDGETCHECK"
        Me.BUDGETCHECK.Size = New System.Drawing.Size(126, 27)
        Me.BUDGETCHECK.TabIndex = 21
        Me.BUDGETCHECK.Text = "Budget Check"
        '
        'Formats
        '
        Me.Formats.AutoSize = True
        Me.Formats.CustomStyle = "stTitle"
        Me.Formats.Location = New System.Drawing.Point(396, 237)
        Me.Formats.Name = "Formats"
        Me.Formats.Size = New System.Drawing.Size(79, 27)
        Me.Formats.TabIndex = 21
        Me.Formats.Text = "Formats"
        '
        'NDecimalPlaces
        '
        Me.NDecimalPlaces.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "SunbusinessDecimalPlaces", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NDecimalPlaces.Location = New System.Drawing.Point(724, 369)
        Me.NDecimalPlaces.MaxLength = 1
        Me.NDecimalPlaces.Name = "NDecimalPlaces"
        Me.NDecimalPlaces.Size = New System.Drawing.Size(70, 22)
        Me.NDecimalPlaces.TabIndex = 9
        '
        'LA
        '
        Me.LA.AutoSize = True
        Me.LA.Location = New System.Drawing.Point(422, 340)
        Me.LA.Name = "LA"
        Me.LA.Size = New System.Drawing.Size(79, 19)
        Me.LA.TabIndex = 0
        Me.LA.Text = "Finance Value"
        '
        'PB
        '
        Me.PB.AutoSize = True
        Me.PB.Location = New System.Drawing.Point(422, 370)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(84, 19)
        Me.PB.TabIndex = 0
        Me.PB.Text = "Business Value"
        '
        'ReportTemplateDriveKryptonTextBox
        '
        Me.ReportTemplateDriveKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "ReportTemplateDrive", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportTemplateDriveKryptonTextBox.Location = New System.Drawing.Point(232, 138)
        Me.ReportTemplateDriveKryptonTextBox.MaxLength = 200
        Me.ReportTemplateDriveKryptonTextBox.Name = "ReportTemplateDriveKryptonTextBox"
        Me.ReportTemplateDriveKryptonTextBox.Size = New System.Drawing.Size(520, 22)
        Me.ReportTemplateDriveKryptonTextBox.TabIndex = 3
        '
        'ReportTemplateDriveLabel
        '
        Me.ReportTemplateDriveLabel.AutoSize = True
        Me.ReportTemplateDriveLabel.Location = New System.Drawing.Point(32, 138)
        Me.ReportTemplateDriveLabel.Name = "ReportTemplateDriveLabel"
        Me.ReportTemplateDriveLabel.Size = New System.Drawing.Size(125, 19)
        Me.ReportTemplateDriveLabel.TabIndex = 0
        Me.ReportTemplateDriveLabel.Text = "Report Template Drive:"
        '
        'labReportServer
        '
        Me.labReportServer.AutoSize = True
        Me.labReportServer.Location = New System.Drawing.Point(32, 167)
        Me.labReportServer.Name = "lbReportServer"
        Me.labReportServer.Size = New System.Drawing.Size(81, 19)
        Me.labReportServer.TabIndex = 0
        Me.labReportServer.Text = "Report Server:"
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "ReportServer", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.KryptonTextBox1.Location = New System.Drawing.Point(232, 167)
        Me.KryptonTextBox1.MaxLength = 200
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.Size = New System.Drawing.Size(520, 22)
        Me.KryptonTextBox1.TabIndex = 4
        '
        'HomeDDBKryptonTextBox
        '
        Me.HomeDDBKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DBBindingSource, "HomeDDB", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HomeDDBKryptonTextBox.Location = New System.Drawing.Point(231, 195)
        Me.HomeDDBKryptonTextBox.MaxLength = 10
        Me.HomeDDBKryptonTextBox.Name = "HomeDDBKryptonTextBox"
        Me.HomeDDBKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.HomeDDBKryptonTextBox.TabIndex = 5
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(355, 198)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "DDB"
        Me.QueryLink4.LinkTextBox = Me.HomeDDBKryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(332, 196)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink4.TabIndex = 9
        Me.QueryLink4.TabStop = False
        '
        'HomeDDBLabel
        '
        Me.HomeDDBLabel.AutoSize = True
        Me.HomeDDBLabel.Location = New System.Drawing.Point(32, 196)
        Me.HomeDDBLabel.Name = "HomeDDBLabel"
        Me.HomeDDBLabel.Size = New System.Drawing.Size(68, 19)
        Me.HomeDDBLabel.TabIndex = 0
        Me.HomeDDBLabel.Text = "Home DDB:"
        '
        'DBUI
        '
        Me.Size = New System.Drawing.Size(916, 690)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.DBBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DBBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DbIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DecimalPlacesTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DataAccessGroupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ThousandSeperator As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DecimalSeperator As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DATEFORMAT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DECIMALPLACES As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DESCRIPTN As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DBID As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cbDateFormat As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cbDecimalSeperator As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cbThousandSeperator As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents PrimaryBudgetTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrimaryBudget As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BUDGETCHECK As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Formats As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PB As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LA As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NDecimalPlaces As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReportTemplateDriveKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReportTemplateDriveLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labReportServer As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HomeDDBKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HomeDDBLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
