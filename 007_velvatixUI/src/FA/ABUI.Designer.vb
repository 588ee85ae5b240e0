Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ABUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Control Designer
    ' It can be modified using the Control Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BudgetLabel = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.AssetDescr = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.BudgetTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ABBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ARLink = New velvatix.UI.QueryLink()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LastTransTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseGrossTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseDepTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseNetTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseMethTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BasePercTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BasePostFinValTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ASSETSTATUS = New Gizmox.WebGUI.Forms.Label()
        Me.DisposedTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PlAcTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BsAcTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseDays1stPdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseActiveDaysTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DispPerdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LastPerdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StartPerdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EndPerdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCode = New Gizmox.WebGUI.Forms.Label()
        Me.STATUS = New Gizmox.WebGUI.Forms.Label()
        Me.BSAC = New Gizmox.WebGUI.Forms.Label()
        Me.PLAC = New Gizmox.WebGUI.Forms.Label()
        Me.PlAcLink = New velvatix.UI.QueryLink()
        Me.BsAcLink = New velvatix.UI.QueryLink()
        Me.lbDISPOSE = New Gizmox.WebGUI.Forms.Label()
        Me.LEDGERACCOUNTS = New Gizmox.WebGUI.Forms.Label()
        Me.CALCULATION = New Gizmox.WebGUI.Forms.Label()
        Me.BaseActiveDays = New Gizmox.WebGUI.Forms.Label()
        Me.BaseDays1stPd = New Gizmox.WebGUI.Forms.Label()
        Me.ENDPERD = New Gizmox.WebGUI.Forms.Label()
        Me.BASEPERC = New Gizmox.WebGUI.Forms.Label()
        Me.DISPPERD = New Gizmox.WebGUI.Forms.Label()
        Me.BASEPOSTFINVAL = New Gizmox.WebGUI.Forms.Label()
        Me.STARTPERD = New Gizmox.WebGUI.Forms.Label()
        Me.BASEMETH = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabANAL_F = New Gizmox.WebGUI.Forms.TabPage()
        Me.readonly3 = New Gizmox.WebGUI.Forms.Panel()
        Me.ANAL_F9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.ANAL_F0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.ANAL_F4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_F5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalF7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalF8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.F9Link = New velvatix.UI.QueryLink()
        Me.AnalF9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.F4Link = New velvatix.UI.QueryLink()
        Me.F0Link = New velvatix.UI.QueryLink()
        Me.F8Link = New velvatix.UI.QueryLink()
        Me.F5Link = New velvatix.UI.QueryLink()
        Me.F3Link = New velvatix.UI.QueryLink()
        Me.F1Link = New velvatix.UI.QueryLink()
        Me.F7Link = New velvatix.UI.QueryLink()
        Me.F6Link = New velvatix.UI.QueryLink()
        Me.F2Link = New velvatix.UI.QueryLink()
        Me.tabDEPNRULES = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.BASEGROSS = New Gizmox.WebGUI.Forms.Label()
        Me.BASEDEP = New Gizmox.WebGUI.Forms.Label()
        Me.BASENET = New Gizmox.WebGUI.Forms.Label()
        Me.LASTTRANS = New Gizmox.WebGUI.Forms.Label()
        Me.LASTPERD = New Gizmox.WebGUI.Forms.Label()
        Me.ASSETDISPOSED = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.ABBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        Me.tabANAL_F.SuspendLayout()
        Me.readonly3.SuspendLayout()
        Me.tabDEPNRULES.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.KryptonNavigator1)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(932, 625)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(934, 709)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'BudgetLabel
        '
        Me.BudgetLabel.AutoSize = True
        Me.BudgetLabel.Location = New System.Drawing.Point(12, 67)
        Me.BudgetLabel.Name = "BudgetLabel"
        Me.BudgetLabel.Size = New System.Drawing.Size(61, 20)
        Me.BudgetLabel.TabIndex = 49
        Me.BudgetLabel.Text = "Budget:"
        '
        'key
        '
        Me.key.Controls.Add(Me.AssetDescr)
        Me.key.Controls.Add(Me.QueryLink4)
        Me.key.Controls.Add(Me.ARLink)
        Me.key.Controls.Add(Me.BudgetTextBox)
        Me.key.Controls.Add(Me.AssetCodeTextBox)
        Me.key.Location = New System.Drawing.Point(142, 26)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(331, 73)
        Me.key.TabIndex = 1
        '
        'AssetDescr
        '
        Me.AssetDescr.Location = New System.Drawing.Point(144, 3)
        Me.AssetDescr.Name = "AssetDescr"
        Me.AssetDescr.Size = New System.Drawing.Size(19, 20)
        Me.AssetDescr.TabIndex = 51
        Me.AssetDescr.Text = "_"
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "BD"
        Me.QueryLink4.LinkTextBox = Me.BudgetTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(116, 40)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Budget Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 2
        Me.QueryLink4.TabStop = False
        '
        'BudgetTextBox
        '
        Me.BudgetTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.BudgetTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "Budget", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetTextBox.Location = New System.Drawing.Point(14, 38)
        Me.BudgetTextBox.MaxLength = 1
        Me.BudgetTextBox.Name = "BudgetTextBox"
        Me.BudgetTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BudgetTextBox.TabIndex = 50
        Me.BudgetTextBox.WordWrap = False
        '
        'ABBindingSource
        '
        Me.ABBindingSource.DataSource = GetType(velvatix.BO.FA.AB)
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        Me.ARLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.AssetDescr
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "AR"
        Me.ARLink.LinkTextBox = Me.AssetCodeTextBox
        Me.ARLink.Location = New System.Drawing.Point(116, 5)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Asset Code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 2
        Me.ARLink.TabStop = False
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(14, 3)
        Me.AssetCodeTextBox.MaxLength = 10
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AssetCodeTextBox.TabIndex = 1
        '
        'StatusTextBox
        '
        Me.StatusTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "Status", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StatusTextBox.Location = New System.Drawing.Point(3, 3)
        Me.StatusTextBox.Name = "StatusTextBox"
        Me.StatusTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StatusTextBox.TabIndex = 4
        Me.StatusTextBox.WordWrap = False
        '
        'LastTransTextBox
        '
        Me.LastTransTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "LastTrans", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LastTransTextBox.Location = New System.Drawing.Point(271, 92)
        Me.LastTransTextBox.Name = "LastTransTextBox"
        Me.LastTransTextBox.ReadOnly = True
        Me.LastTransTextBox.Size = New System.Drawing.Size(129, 23)
        Me.LastTransTextBox.TabIndex = 8
        Me.LastTransTextBox.TabStop = False
        '
        'BaseGrossTextBox
        '
        Me.BaseGrossTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseGross", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseGrossTextBox.Location = New System.Drawing.Point(13, 64)
        Me.BaseGrossTextBox.Name = "BaseGrossTextBox"
        Me.BaseGrossTextBox.ReadOnly = True
        Me.BaseGrossTextBox.Size = New System.Drawing.Size(135, 23)
        Me.BaseGrossTextBox.TabIndex = 5
        Me.BaseGrossTextBox.TabStop = False
        Me.BaseGrossTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseDepTextBox
        '
        Me.BaseDepTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseDep", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseDepTextBox.Location = New System.Drawing.Point(154, 64)
        Me.BaseDepTextBox.Name = "BaseDepTextBox"
        Me.BaseDepTextBox.ReadOnly = True
        Me.BaseDepTextBox.Size = New System.Drawing.Size(111, 23)
        Me.BaseDepTextBox.TabIndex = 6
        Me.BaseDepTextBox.TabStop = False
        Me.BaseDepTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseNetTextBox
        '
        Me.BaseNetTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseNet", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseNetTextBox.Location = New System.Drawing.Point(271, 64)
        Me.BaseNetTextBox.Name = "BaseNetTextBox"
        Me.BaseNetTextBox.ReadOnly = True
        Me.BaseNetTextBox.Size = New System.Drawing.Size(129, 23)
        Me.BaseNetTextBox.TabIndex = 7
        Me.BaseNetTextBox.TabStop = False
        Me.BaseNetTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseMethTextBox
        '
        Me.BaseMethTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseMeth", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseMethTextBox.Location = New System.Drawing.Point(277, 61)
        Me.BaseMethTextBox.Name = "BaseMethTextBox"
        Me.BaseMethTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseMethTextBox.TabIndex = 1
        '
        'BasePercTextBox
        '
        Me.BasePercTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BasePerc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePercTextBox.Location = New System.Drawing.Point(277, 89)
        Me.BasePercTextBox.Name = "BasePercTextBox"
        Me.BasePercTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePercTextBox.TabIndex = 2
        '
        'BasePostFinValTextBox
        '
        Me.BasePostFinValTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BasePostFinVal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePostFinValTextBox.Location = New System.Drawing.Point(277, 173)
        Me.BasePostFinValTextBox.Name = "BasePostFinValTextBox"
        Me.BasePostFinValTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePostFinValTextBox.TabIndex = 5
        '
        'ASSETSTATUS
        '
        Me.ASSETSTATUS.AutoSize = True
        Me.ASSETSTATUS.CustomStyle = "stTitle"
        Me.ASSETSTATUS.Location = New System.Drawing.Point(13, 3)
        Me.ASSETSTATUS.Name = "ASSETSTATUS"
        Me.ASSETSTATUS.Size = New System.Drawing.Size(143, 30)
        Me.ASSETSTATUS.TabIndex = 16
        Me.ASSETSTATUS.Text = "Asset Status"
        '
        'DisposedTextBox
        '
        Me.DisposedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "Disposed", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DisposedTextBox.Location = New System.Drawing.Point(271, 148)
        Me.DisposedTextBox.Name = "DisposedTextBox"
        Me.DisposedTextBox.ReadOnly = True
        Me.DisposedTextBox.Size = New System.Drawing.Size(30, 23)
        Me.DisposedTextBox.TabIndex = 10
        Me.DisposedTextBox.TabStop = False
        '
        'PlAcTextBox
        '
        Me.PlAcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "PlAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PlAcTextBox.Location = New System.Drawing.Point(750, 112)
        Me.PlAcTextBox.Name = "PlAcTextBox"
        Me.PlAcTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PlAcTextBox.TabIndex = 10
        '
        'BsAcTextBox
        '
        Me.BsAcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BsAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BsAcTextBox.Location = New System.Drawing.Point(750, 83)
        Me.BsAcTextBox.Name = "BsAcTextBox"
        Me.BsAcTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BsAcTextBox.TabIndex = 9
        '
        'BaseDays1stPdTextBox
        '
        Me.BaseDays1stPdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseDays1stPd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseDays1stPdTextBox.Location = New System.Drawing.Point(277, 245)
        Me.BaseDays1stPdTextBox.Name = "BaseDays1stPdTextBox"
        Me.BaseDays1stPdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseDays1stPdTextBox.TabIndex = 7
        '
        'BaseActiveDaysTextBox
        '
        Me.BaseActiveDaysTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "BaseActiveDays", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseActiveDaysTextBox.Location = New System.Drawing.Point(277, 271)
        Me.BaseActiveDaysTextBox.Name = "BaseActiveDaysTextBox"
        Me.BaseActiveDaysTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseActiveDaysTextBox.TabIndex = 8
        '
        'DispPerdTextBox
        '
        Me.DispPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "DispPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DispPerdTextBox.Location = New System.Drawing.Point(750, 204)
        Me.DispPerdTextBox.Name = "DispPerdTextBox"
        Me.DispPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DispPerdTextBox.TabIndex = 11
        '
        'LastPerdTextBox
        '
        Me.LastPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "LastPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LastPerdTextBox.Location = New System.Drawing.Point(271, 120)
        Me.LastPerdTextBox.Name = "LastPerdTextBox"
        Me.LastPerdTextBox.ReadOnly = True
        Me.LastPerdTextBox.Size = New System.Drawing.Size(129, 23)
        Me.LastPerdTextBox.TabIndex = 9
        Me.LastPerdTextBox.TabStop = False
        '
        'StartPerdTextBox
        '
        Me.StartPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "StartPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StartPerdTextBox.Location = New System.Drawing.Point(277, 117)
        Me.StartPerdTextBox.Name = "StartPerdTextBox"
        Me.StartPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StartPerdTextBox.TabIndex = 3
        '
        'EndPerdTextBox
        '
        Me.EndPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ABBindingSource, "EndPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EndPerdTextBox.Location = New System.Drawing.Point(277, 145)
        Me.EndPerdTextBox.Name = "EndPerdTextBox"
        Me.EndPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EndPerdTextBox.TabIndex = 4
        '
        'AssetCode
        '
        Me.AssetCode.AutoSize = True
        Me.AssetCode.Location = New System.Drawing.Point(12, 32)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(86, 20)
        Me.AssetCode.TabIndex = 43
        Me.AssetCode.Text = "Asset Code"
        '
        'STATUS
        '
        Me.STATUS.AutoSize = True
        Me.STATUS.Location = New System.Drawing.Point(12, 139)
        Me.STATUS.Name = "STATUS"
        Me.STATUS.Size = New System.Drawing.Size(126, 20)
        Me.STATUS.TabIndex = 43
        Me.STATUS.Text = "Asset Status"
        '
        'BSAC
        '
        Me.BSAC.AutoSize = True
        Me.BSAC.Location = New System.Drawing.Point(502, 84)
        Me.BSAC.Name = "BSAC"
        Me.BSAC.Size = New System.Drawing.Size(199, 20)
        Me.BSAC.TabIndex = 43
        Me.BSAC.Text = "Balance Sheet Depn Account"
        '
        'PLAC
        '
        Me.PLAC.AutoSize = True
        Me.PLAC.Location = New System.Drawing.Point(502, 117)
        Me.PLAC.Name = "PLAC"
        Me.PLAC.Size = New System.Drawing.Size(170, 20)
        Me.PLAC.TabIndex = 43
        Me.PLAC.Text = "P&L Depreciation Account"
        '
        'PlAcLink
        '
        Me.PlAcLink.AutoSize = True
        Me.PlAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PlAcLink.BackColor = System.Drawing.Color.Transparent
        Me.PlAcLink.DescriptionLabel = Nothing
        Me.PlAcLink.LinkLabel = Nothing
        Me.PlAcLink.LinkSourceCode = "CA"
        Me.PlAcLink.LinkTextBox = Me.PlAcTextBox
        Me.PlAcLink.Location = New System.Drawing.Point(856, 112)
        Me.PlAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlAcLink.Name = "PlAcLink"
        Me.PlAcLink.Prompt = "Select P&L Depreciation Account"
        Me.PlAcLink.Size = New System.Drawing.Size(29, 20)
        Me.PlAcLink.TabIndex = 49
        Me.PlAcLink.TabStop = False
        '
        'BsAcLink
        '
        Me.BsAcLink.AutoSize = True
        Me.BsAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BsAcLink.BackColor = System.Drawing.Color.Transparent
        Me.BsAcLink.DescriptionLabel = Nothing
        Me.BsAcLink.LinkLabel = Nothing
        Me.BsAcLink.LinkSourceCode = "CA"
        Me.BsAcLink.LinkTextBox = Me.BsAcTextBox
        Me.BsAcLink.Location = New System.Drawing.Point(856, 84)
        Me.BsAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.BsAcLink.Name = "BsAcLink"
        Me.BsAcLink.Prompt = "Select Balance Sheet Depreciation Account"
        Me.BsAcLink.Size = New System.Drawing.Size(29, 20)
        Me.BsAcLink.TabIndex = 49
        Me.BsAcLink.TabStop = False
        '
        'lbDISPOSE
        '
        Me.lbDISPOSE.AutoSize = True
        Me.lbDISPOSE.CustomStyle = "stTitle"
        Me.lbDISPOSE.Location = New System.Drawing.Point(487, 158)
        Me.lbDISPOSE.Name = "lbDISPOSE"
        Me.lbDISPOSE.Size = New System.Drawing.Size(97, 30)
        Me.lbDISPOSE.TabIndex = 44
        Me.lbDISPOSE.Text = "Dispose"
        '
        'LEDGERACCOUNTS
        '
        Me.LEDGERACCOUNTS.AutoSize = True
        Me.LEDGERACCOUNTS.CustomStyle = "stTitle"
        Me.LEDGERACCOUNTS.Location = New System.Drawing.Point(486, 28)
        Me.LEDGERACCOUNTS.Name = "LEDGERACCOUNTS"
        Me.LEDGERACCOUNTS.Size = New System.Drawing.Size(186, 30)
        Me.LEDGERACCOUNTS.TabIndex = 44
        Me.LEDGERACCOUNTS.Text = "Ledger Accounts"
        '
        'CALCULATION
        '
        Me.CALCULATION.AutoSize = True
        Me.CALCULATION.CustomStyle = "stTitle"
        Me.CALCULATION.Location = New System.Drawing.Point(20, 19)
        Me.CALCULATION.Name = "CALCULATION"
        Me.CALCULATION.Size = New System.Drawing.Size(128, 30)
        Me.CALCULATION.TabIndex = 44
        Me.CALCULATION.Text = "Calculation"
        '
        'BaseActiveDays
        '
        Me.BaseActiveDays.AutoSize = True
        Me.BaseActiveDays.Location = New System.Drawing.Point(40, 272)
        Me.BaseActiveDays.Name = "BaseActiveDays"
        Me.BaseActiveDays.Size = New System.Drawing.Size(173, 20)
        Me.BaseActiveDays.TabIndex = 43
        Me.BaseActiveDays.Text = "Total days in Start Period"
        '
        'BaseDays1stPd
        '
        Me.BaseDays1stPd.AutoSize = True
        Me.BaseDays1stPd.Location = New System.Drawing.Point(40, 245)
        Me.BaseDays1stPd.Name = "BaseDays1stPd"
        Me.BaseDays1stPd.Size = New System.Drawing.Size(175, 20)
        Me.BaseDays1stPd.TabIndex = 43
        Me.BaseDays1stPd.Text = "No of days in Start Period"
        '
        'ENDPERD
        '
        Me.ENDPERD.AutoSize = True
        Me.ENDPERD.Location = New System.Drawing.Point(40, 145)
        Me.ENDPERD.Name = "ENDPERD"
        Me.ENDPERD.Size = New System.Drawing.Size(121, 20)
        Me.ENDPERD.TabIndex = 43
        Me.ENDPERD.Text = "End Period Depn"
        '
        'BASEPERC
        '
        Me.BASEPERC.AutoSize = True
        Me.BASEPERC.Location = New System.Drawing.Point(40, 89)
        Me.BASEPERC.Name = "BASEPERC"
        Me.BASEPERC.Size = New System.Drawing.Size(62, 20)
        Me.BASEPERC.TabIndex = 43
        Me.BASEPERC.Text = "Depn %"
        '
        'DISPPERD
        '
        Me.DISPPERD.AutoSize = True
        Me.DISPPERD.Location = New System.Drawing.Point(502, 204)
        Me.DISPPERD.Name = "DISPPERD"
        Me.DISPPERD.Size = New System.Drawing.Size(112, 20)
        Me.DISPPERD.TabIndex = 43
        Me.DISPPERD.Text = "Disposal Period"
        '
        'BASEPOSTFINVAL
        '
        Me.BASEPOSTFINVAL.AutoSize = True
        Me.BASEPOSTFINVAL.Location = New System.Drawing.Point(40, 173)
        Me.BASEPOSTFINVAL.Name = "BASEPOSTFINVAL"
        Me.BASEPOSTFINVAL.Size = New System.Drawing.Size(139, 20)
        Me.BASEPOSTFINVAL.TabIndex = 43
        Me.BASEPOSTFINVAL.Text = "Final Salvage Value"
        '
        'STARTPERD
        '
        Me.STARTPERD.AutoSize = True
        Me.STARTPERD.Location = New System.Drawing.Point(40, 117)
        Me.STARTPERD.Name = "STARTPERD"
        Me.STARTPERD.Size = New System.Drawing.Size(125, 20)
        Me.STARTPERD.TabIndex = 43
        Me.STARTPERD.Text = "Start Period Depn"
        '
        'BASEMETH
        '
        Me.BASEMETH.AutoSize = True
        Me.BASEMETH.Location = New System.Drawing.Point(40, 61)
        Me.BASEMETH.Name = "BASEMETH"
        Me.BASEMETH.Size = New System.Drawing.Size(98, 20)
        Me.BASEMETH.TabIndex = 43
        Me.BASEMETH.Text = "Depn Method"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.KryptonNavigator1.Controls.Add(Me.tabANAL_F)
        Me.KryptonNavigator1.Controls.Add(Me.tabDEPNRULES)
        Me.KryptonNavigator1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 176)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(932, 456)
        Me.KryptonNavigator1.TabIndex = 24
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'tabANAL_F
        '
        Me.tabANAL_F.AutoScroll = True
        Me.tabANAL_F.Controls.Add(Me.readonly3)
        Me.tabANAL_F.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabANAL_F.Location = New System.Drawing.Point(0, 0)
        Me.tabANAL_F.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabANAL_F.Name = "tabANAL_F"
        Me.tabANAL_F.Size = New System.Drawing.Size(924, 430)
        Me.tabANAL_F.TabIndex = 0
        Me.tabANAL_F.Text = "Asset Analysis"
        '
        'readonly3
        '
        Me.readonly3.AutoScroll = True
        Me.readonly3.Controls.Add(Me.ANAL_F9)
        Me.readonly3.Controls.Add(Me.ANAL_F0)
        Me.readonly3.Controls.Add(Me.ANAL_F4)
        Me.readonly3.Controls.Add(Me.AnalF0TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F8)
        Me.readonly3.Controls.Add(Me.AnalF1TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F3)
        Me.readonly3.Controls.Add(Me.AnalF2TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F7)
        Me.readonly3.Controls.Add(Me.AnalF3TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F2)
        Me.readonly3.Controls.Add(Me.AnalF4TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F6)
        Me.readonly3.Controls.Add(Me.AnalF5TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F1)
        Me.readonly3.Controls.Add(Me.AnalF6TextBox)
        Me.readonly3.Controls.Add(Me.ANAL_F5)
        Me.readonly3.Controls.Add(Me.AnalF7TextBox)
        Me.readonly3.Controls.Add(Me.AnalF8TextBox)
        Me.readonly3.Controls.Add(Me.F9Link)
        Me.readonly3.Controls.Add(Me.AnalF9TextBox)
        Me.readonly3.Controls.Add(Me.F4Link)
        Me.readonly3.Controls.Add(Me.F0Link)
        Me.readonly3.Controls.Add(Me.F8Link)
        Me.readonly3.Controls.Add(Me.F5Link)
        Me.readonly3.Controls.Add(Me.F3Link)
        Me.readonly3.Controls.Add(Me.F1Link)
        Me.readonly3.Controls.Add(Me.F7Link)
        Me.readonly3.Controls.Add(Me.F6Link)
        Me.readonly3.Controls.Add(Me.F2Link)
        Me.readonly3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.readonly3.Location = New System.Drawing.Point(0, 0)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(924, 430)
        Me.readonly3.TabIndex = 24
        '
        'ANAL_F9
        '
        Me.ANAL_F9.AutoSize = True
        Me.ANAL_F9.ClientMode = False
        Me.ANAL_F9.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F9.Location = New System.Drawing.Point(30, 289)
        Me.ANAL_F9.Name = "ANAL_F9"
        Me.ANAL_F9.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F9.TabIndex = 23
        Me.ANAL_F9.TabStop = True
        Me.ANAL_F9.Text = "Analysis F"
        '
        'ANAL_F0
        '
        Me.ANAL_F0.AutoSize = True
        Me.ANAL_F0.ClientMode = False
        Me.ANAL_F0.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F0.Location = New System.Drawing.Point(30, 32)
        Me.ANAL_F0.Name = "ANAL_F0"
        Me.ANAL_F0.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F0.TabIndex = 23
        Me.ANAL_F0.TabStop = True
        Me.ANAL_F0.Text = "Analysis F"
        '
        'ANAL_F4
        '
        Me.ANAL_F4.AutoSize = True
        Me.ANAL_F4.ClientMode = False
        Me.ANAL_F4.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F4.Location = New System.Drawing.Point(30, 145)
        Me.ANAL_F4.Name = "ANAL_F4"
        Me.ANAL_F4.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F4.TabIndex = 23
        Me.ANAL_F4.TabStop = True
        Me.ANAL_F4.Text = "Analysis F"
        '
        'AnalF0TextBox
        '
        Me.AnalF0TextBox.Location = New System.Drawing.Point(299, 32)
        Me.AnalF0TextBox.Name = "AnalF0TextBox"
        Me.AnalF0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF0TextBox.TabIndex = 1
        '
        'ANAL_F8
        '
        Me.ANAL_F8.AutoSize = True
        Me.ANAL_F8.ClientMode = False
        Me.ANAL_F8.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F8.Location = New System.Drawing.Point(30, 261)
        Me.ANAL_F8.Name = "ANAL_F8"
        Me.ANAL_F8.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F8.TabIndex = 23
        Me.ANAL_F8.TabStop = True
        Me.ANAL_F8.Text = "Analysis F"
        '
        'AnalF1TextBox
        '
        Me.AnalF1TextBox.Location = New System.Drawing.Point(299, 60)
        Me.AnalF1TextBox.Name = "AnalF1TextBox"
        Me.AnalF1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF1TextBox.TabIndex = 2
        '
        'ANAL_F3
        '
        Me.ANAL_F3.AutoSize = True
        Me.ANAL_F3.ClientMode = False
        Me.ANAL_F3.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F3.Location = New System.Drawing.Point(30, 117)
        Me.ANAL_F3.Name = "ANAL_F3"
        Me.ANAL_F3.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F3.TabIndex = 23
        Me.ANAL_F3.TabStop = True
        Me.ANAL_F3.Text = "Analysis F"
        '
        'AnalF2TextBox
        '
        Me.AnalF2TextBox.Location = New System.Drawing.Point(299, 88)
        Me.AnalF2TextBox.Name = "AnalF2TextBox"
        Me.AnalF2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF2TextBox.TabIndex = 3
        '
        'ANAL_F7
        '
        Me.ANAL_F7.AutoSize = True
        Me.ANAL_F7.ClientMode = False
        Me.ANAL_F7.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F7.Location = New System.Drawing.Point(30, 233)
        Me.ANAL_F7.Name = "ANAL_F7"
        Me.ANAL_F7.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F7.TabIndex = 23
        Me.ANAL_F7.TabStop = True
        Me.ANAL_F7.Text = "Analysis F"
        '
        'AnalF3TextBox
        '
        Me.AnalF3TextBox.Location = New System.Drawing.Point(299, 116)
        Me.AnalF3TextBox.Name = "AnalF3TextBox"
        Me.AnalF3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF3TextBox.TabIndex = 4
        '
        'ANAL_F2
        '
        Me.ANAL_F2.AutoSize = True
        Me.ANAL_F2.ClientMode = False
        Me.ANAL_F2.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F2.Location = New System.Drawing.Point(30, 89)
        Me.ANAL_F2.Name = "ANAL_F2"
        Me.ANAL_F2.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F2.TabIndex = 23
        Me.ANAL_F2.TabStop = True
        Me.ANAL_F2.Text = "Analysis F"
        '
        'AnalF4TextBox
        '
        Me.AnalF4TextBox.Location = New System.Drawing.Point(299, 144)
        Me.AnalF4TextBox.Name = "AnalF4TextBox"
        Me.AnalF4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF4TextBox.TabIndex = 5
        '
        'ANAL_F6
        '
        Me.ANAL_F6.AutoSize = True
        Me.ANAL_F6.ClientMode = False
        Me.ANAL_F6.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F6.Location = New System.Drawing.Point(30, 205)
        Me.ANAL_F6.Name = "ANAL_F6"
        Me.ANAL_F6.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F6.TabIndex = 23
        Me.ANAL_F6.TabStop = True
        Me.ANAL_F6.Text = "Analysis F"
        '
        'AnalF5TextBox
        '
        Me.AnalF5TextBox.Location = New System.Drawing.Point(299, 173)
        Me.AnalF5TextBox.Name = "AnalF5TextBox"
        Me.AnalF5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF5TextBox.TabIndex = 6
        '
        'ANAL_F1
        '
        Me.ANAL_F1.AutoSize = True
        Me.ANAL_F1.ClientMode = False
        Me.ANAL_F1.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F1.Location = New System.Drawing.Point(30, 61)
        Me.ANAL_F1.Name = "ANAL_F1"
        Me.ANAL_F1.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F1.TabIndex = 23
        Me.ANAL_F1.TabStop = True
        Me.ANAL_F1.Text = "Analysis F"
        '
        'AnalF6TextBox
        '
        Me.AnalF6TextBox.Location = New System.Drawing.Point(299, 201)
        Me.AnalF6TextBox.Name = "AnalF6TextBox"
        Me.AnalF6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF6TextBox.TabIndex = 7
        '
        'ANAL_F5
        '
        Me.ANAL_F5.AutoSize = True
        Me.ANAL_F5.ClientMode = False
        Me.ANAL_F5.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F5.Location = New System.Drawing.Point(30, 176)
        Me.ANAL_F5.Name = "ANAL_F5"
        Me.ANAL_F5.Size = New System.Drawing.Size(78, 20)
        Me.ANAL_F5.TabIndex = 23
        Me.ANAL_F5.TabStop = True
        Me.ANAL_F5.Text = "Analysis F"
        '
        'AnalF7TextBox
        '
        Me.AnalF7TextBox.Location = New System.Drawing.Point(299, 229)
        Me.AnalF7TextBox.Name = "AnalF7TextBox"
        Me.AnalF7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF7TextBox.TabIndex = 8
        '
        'AnalF8TextBox
        '
        Me.AnalF8TextBox.Location = New System.Drawing.Point(299, 257)
        Me.AnalF8TextBox.Name = "AnalF8TextBox"
        Me.AnalF8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF8TextBox.TabIndex = 9
        '
        'F9Link
        '
        Me.F9Link.AutoSize = True
        Me.F9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F9Link.BackColor = System.Drawing.Color.Transparent
        Me.F9Link.DescriptionLabel = Nothing
        Me.F9Link.LinkLabel = Me.ANAL_F9
        Me.F9Link.LinkSourceCode = "F9"
        Me.F9Link.LinkTextBox = Me.AnalF9TextBox
        Me.F9Link.Location = New System.Drawing.Point(403, 283)
        Me.F9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F9Link.Name = "F9Link"
        Me.F9Link.Prompt = "Select Asset Analysis Code"
        Me.F9Link.Size = New System.Drawing.Size(29, 20)
        Me.F9Link.TabIndex = 22
        Me.F9Link.TabStop = False
        '
        'AnalF9TextBox
        '
        Me.AnalF9TextBox.Location = New System.Drawing.Point(299, 285)
        Me.AnalF9TextBox.Name = "AnalF9TextBox"
        Me.AnalF9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF9TextBox.TabIndex = 10
        '
        'F4Link
        '
        Me.F4Link.AutoSize = True
        Me.F4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F4Link.BackColor = System.Drawing.Color.Transparent
        Me.F4Link.DescriptionLabel = Nothing
        Me.F4Link.LinkLabel = Me.ANAL_F4
        Me.F4Link.LinkSourceCode = "F4"
        Me.F4Link.LinkTextBox = Me.AnalF4TextBox
        Me.F4Link.Location = New System.Drawing.Point(401, 144)
        Me.F4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F4Link.Name = "F4Link"
        Me.F4Link.Prompt = "Select Asset Analysis Code"
        Me.F4Link.Size = New System.Drawing.Size(29, 20)
        Me.F4Link.TabIndex = 22
        Me.F4Link.TabStop = False
        '
        'F0Link
        '
        Me.F0Link.AutoSize = True
        Me.F0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F0Link.BackColor = System.Drawing.Color.Transparent
        Me.F0Link.DescriptionLabel = Nothing
        Me.F0Link.LinkLabel = Me.ANAL_F0
        Me.F0Link.LinkSourceCode = "F0"
        Me.F0Link.LinkTextBox = Me.AnalF0TextBox
        Me.F0Link.Location = New System.Drawing.Point(400, 35)
        Me.F0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F0Link.Name = "F0Link"
        Me.F0Link.Prompt = "Select Asset Analysis Code"
        Me.F0Link.Size = New System.Drawing.Size(29, 20)
        Me.F0Link.TabIndex = 22
        Me.F0Link.TabStop = False
        '
        'F8Link
        '
        Me.F8Link.AutoSize = True
        Me.F8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F8Link.BackColor = System.Drawing.Color.Transparent
        Me.F8Link.DescriptionLabel = Nothing
        Me.F8Link.LinkLabel = Me.ANAL_F8
        Me.F8Link.LinkSourceCode = "F8"
        Me.F8Link.LinkTextBox = Me.AnalF8TextBox
        Me.F8Link.Location = New System.Drawing.Point(403, 255)
        Me.F8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F8Link.Name = "F8Link"
        Me.F8Link.Prompt = "Select Asset Analysis Code"
        Me.F8Link.Size = New System.Drawing.Size(29, 20)
        Me.F8Link.TabIndex = 22
        Me.F8Link.TabStop = False
        '
        'F5Link
        '
        Me.F5Link.AutoSize = True
        Me.F5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F5Link.BackColor = System.Drawing.Color.Transparent
        Me.F5Link.DescriptionLabel = Nothing
        Me.F5Link.LinkLabel = Me.ANAL_F5
        Me.F5Link.LinkSourceCode = "F5"
        Me.F5Link.LinkTextBox = Me.AnalF5TextBox
        Me.F5Link.Location = New System.Drawing.Point(402, 174)
        Me.F5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F5Link.Name = "F5Link"
        Me.F5Link.Prompt = "Select Asset Analysis Code"
        Me.F5Link.Size = New System.Drawing.Size(29, 20)
        Me.F5Link.TabIndex = 22
        Me.F5Link.TabStop = False
        '
        'F3Link
        '
        Me.F3Link.AutoSize = True
        Me.F3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F3Link.BackColor = System.Drawing.Color.Transparent
        Me.F3Link.DescriptionLabel = Nothing
        Me.F3Link.LinkLabel = Me.ANAL_F3
        Me.F3Link.LinkSourceCode = "F3"
        Me.F3Link.LinkTextBox = Me.AnalF3TextBox
        Me.F3Link.Location = New System.Drawing.Point(401, 116)
        Me.F3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F3Link.Name = "F3Link"
        Me.F3Link.Prompt = "Select Asset Analysis Code"
        Me.F3Link.Size = New System.Drawing.Size(29, 20)
        Me.F3Link.TabIndex = 22
        Me.F3Link.TabStop = False
        '
        'F1Link
        '
        Me.F1Link.AutoSize = True
        Me.F1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F1Link.BackColor = System.Drawing.Color.Transparent
        Me.F1Link.DescriptionLabel = Nothing
        Me.F1Link.LinkLabel = Me.ANAL_F1
        Me.F1Link.LinkSourceCode = "F1"
        Me.F1Link.LinkTextBox = Me.AnalF1TextBox
        Me.F1Link.Location = New System.Drawing.Point(401, 63)
        Me.F1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F1Link.Name = "F1Link"
        Me.F1Link.Prompt = "Select Asset Analysis Code"
        Me.F1Link.Size = New System.Drawing.Size(29, 20)
        Me.F1Link.TabIndex = 22
        Me.F1Link.TabStop = False
        '
        'F7Link
        '
        Me.F7Link.AutoSize = True
        Me.F7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F7Link.BackColor = System.Drawing.Color.Transparent
        Me.F7Link.DescriptionLabel = Nothing
        Me.F7Link.LinkLabel = Me.ANAL_F7
        Me.F7Link.LinkSourceCode = "F7"
        Me.F7Link.LinkTextBox = Me.AnalF7TextBox
        Me.F7Link.Location = New System.Drawing.Point(403, 227)
        Me.F7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F7Link.Name = "F7Link"
        Me.F7Link.Prompt = "Select Asset Analysis Code"
        Me.F7Link.Size = New System.Drawing.Size(29, 20)
        Me.F7Link.TabIndex = 22
        Me.F7Link.TabStop = False
        '
        'F6Link
        '
        Me.F6Link.AutoSize = True
        Me.F6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F6Link.BackColor = System.Drawing.Color.Transparent
        Me.F6Link.DescriptionLabel = Nothing
        Me.F6Link.LinkLabel = Me.ANAL_F6
        Me.F6Link.LinkSourceCode = "F6"
        Me.F6Link.LinkTextBox = Me.AnalF6TextBox
        Me.F6Link.Location = New System.Drawing.Point(403, 202)
        Me.F6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F6Link.Name = "F6Link"
        Me.F6Link.Prompt = "Select Asset Analysis Code"
        Me.F6Link.Size = New System.Drawing.Size(29, 20)
        Me.F6Link.TabIndex = 22
        Me.F6Link.TabStop = False
        '
        'F2Link
        '
        Me.F2Link.AutoSize = True
        Me.F2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F2Link.BackColor = System.Drawing.Color.Transparent
        Me.F2Link.DescriptionLabel = Nothing
        Me.F2Link.LinkLabel = Me.ANAL_F2
        Me.F2Link.LinkSourceCode = "F2"
        Me.F2Link.LinkTextBox = Me.AnalF2TextBox
        Me.F2Link.Location = New System.Drawing.Point(401, 88)
        Me.F2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F2Link.Name = "F2Link"
        Me.F2Link.Prompt = "Select Asset Analysis Code"
        Me.F2Link.Size = New System.Drawing.Size(29, 20)
        Me.F2Link.TabIndex = 22
        Me.F2Link.TabStop = False
        '
        'tabDEPNRULES
        '
        Me.tabDEPNRULES.AutoScroll = True
        Me.tabDEPNRULES.Controls.Add(Me.QueryLink3)
        Me.tabDEPNRULES.Controls.Add(Me.QueryLink2)
        Me.tabDEPNRULES.Controls.Add(Me.QueryLink1)
        Me.tabDEPNRULES.Controls.Add(Me.CALCULATION)
        Me.tabDEPNRULES.Controls.Add(Me.PlAcTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BsAcTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.DispPerdTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BaseDays1stPdTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.StartPerdTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.lbDISPOSE)
        Me.tabDEPNRULES.Controls.Add(Me.BasePostFinValTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.LEDGERACCOUNTS)
        Me.tabDEPNRULES.Controls.Add(Me.EndPerdTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BasePercTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BaseMethTextBox)
        Me.tabDEPNRULES.Controls.Add(Me.BSAC)
        Me.tabDEPNRULES.Controls.Add(Me.BASEMETH)
        Me.tabDEPNRULES.Controls.Add(Me.BaseDays1stPd)
        Me.tabDEPNRULES.Controls.Add(Me.STARTPERD)
        Me.tabDEPNRULES.Controls.Add(Me.ENDPERD)
        Me.tabDEPNRULES.Controls.Add(Me.BASEPOSTFINVAL)
        Me.tabDEPNRULES.Controls.Add(Me.BASEPERC)
        Me.tabDEPNRULES.Controls.Add(Me.PlAcLink)
        Me.tabDEPNRULES.Controls.Add(Me.PLAC)
        Me.tabDEPNRULES.Controls.Add(Me.BsAcLink)
        Me.tabDEPNRULES.Controls.Add(Me.DISPPERD)
        Me.tabDEPNRULES.Controls.Add(Me.BaseActiveDays)
        Me.tabDEPNRULES.Controls.Add(Me.BaseActiveDaysTextBox)
        Me.tabDEPNRULES.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabDEPNRULES.Location = New System.Drawing.Point(0, 0)
        Me.tabDEPNRULES.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabDEPNRULES.Name = "tabDEPNRULES"
        Me.tabDEPNRULES.Size = New System.Drawing.Size(924, 430)
        Me.tabDEPNRULES.TabIndex = 1
        Me.tabDEPNRULES.Text = "Depreciation Rules"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "Period"
        Me.QueryLink3.LinkTextBox = Me.EndPerdTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(383, 145)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink3.TabIndex = 50
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "Period"
        Me.QueryLink2.LinkTextBox = Me.StartPerdTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(383, 117)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 50
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.DispPerdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(853, 204)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 50
        '
        'BASEGROSS
        '
        Me.BASEGROSS.AutoSize = True
        Me.BASEGROSS.Location = New System.Drawing.Point(13, 42)
        Me.BASEGROSS.Name = "BASEGROSS"
        Me.BASEGROSS.Size = New System.Drawing.Size(90, 20)
        Me.BASEGROSS.TabIndex = 43
        Me.BASEGROSS.Text = "Gross Value"
        '
        'BASEDEP
        '
        Me.BASEDEP.AutoSize = True
        Me.BASEDEP.Location = New System.Drawing.Point(154, 42)
        Me.BASEDEP.Name = "BASEDEP"
        Me.BASEDEP.Size = New System.Drawing.Size(89, 20)
        Me.BASEDEP.TabIndex = 43
        Me.BASEDEP.Text = "Depreciated"
        '
        'BASENET
        '
        Me.BASENET.AutoSize = True
        Me.BASENET.Location = New System.Drawing.Point(271, 42)
        Me.BASENET.Name = "BASENET"
        Me.BASENET.Size = New System.Drawing.Size(68, 20)
        Me.BASENET.TabIndex = 43
        Me.BASENET.Text = "Remains"
        '
        'LASTTRANS
        '
        Me.LASTTRANS.AutoSize = True
        Me.LASTTRANS.Location = New System.Drawing.Point(13, 95)
        Me.LASTTRANS.Name = "LASTTRANS"
        Me.LASTTRANS.Size = New System.Drawing.Size(145, 20)
        Me.LASTTRANS.TabIndex = 43
        Me.LASTTRANS.Text = "Last Transation Date"
        '
        'LASTPERD
        '
        Me.LASTPERD.AutoSize = True
        Me.LASTPERD.Location = New System.Drawing.Point(13, 123)
        Me.LASTPERD.Name = "LASTPERD"
        Me.LASTPERD.Size = New System.Drawing.Size(156, 20)
        Me.LASTPERD.TabIndex = 43
        Me.LASTPERD.Text = "Last Transation Period"
        '
        'ASSETDISPOSED
        '
        Me.ASSETDISPOSED.AutoSize = True
        Me.ASSETDISPOSED.Location = New System.Drawing.Point(13, 148)
        Me.ASSETDISPOSED.Name = "ASSETDISPOSED"
        Me.ASSETDISPOSED.Size = New System.Drawing.Size(111, 20)
        Me.ASSETDISPOSED.TabIndex = 43
        Me.ASSETDISPOSED.Text = "Asset Disposed"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(Me.readonly2)
        Me.KryptonPanel1.Controls.Add(Me.readonly1)
        Me.KryptonPanel1.Controls.Add(Me.BudgetLabel)
        Me.KryptonPanel1.Controls.Add(Me.AssetCode)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.STATUS)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(932, 176)
        Me.KryptonPanel1.TabIndex = 0
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.StatusTextBox)
        Me.readonly2.Location = New System.Drawing.Point(153, 136)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(141, 30)
        Me.readonly2.TabIndex = 50
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.LASTPERD)
        Me.readonly1.Controls.Add(Me.ASSETDISPOSED)
        Me.readonly1.Controls.Add(Me.LASTTRANS)
        Me.readonly1.Controls.Add(Me.LastTransTextBox)
        Me.readonly1.Controls.Add(Me.BASENET)
        Me.readonly1.Controls.Add(Me.BaseGrossTextBox)
        Me.readonly1.Controls.Add(Me.BaseDepTextBox)
        Me.readonly1.Controls.Add(Me.ASSETSTATUS)
        Me.readonly1.Controls.Add(Me.BASEDEP)
        Me.readonly1.Controls.Add(Me.BaseNetTextBox)
        Me.readonly1.Controls.Add(Me.BASEGROSS)
        Me.readonly1.Controls.Add(Me.DisposedTextBox)
        Me.readonly1.Controls.Add(Me.LastPerdTextBox)
        Me.readonly1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.readonly1.Location = New System.Drawing.Point(485, 0)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(447, 176)
        Me.readonly1.TabIndex = 49
        '
        'ABUI
        '
        Me.Size = New System.Drawing.Size(934, 709)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.ABBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.tabANAL_F.ResumeLayout(False)
        Me.readonly3.ResumeLayout(False)
        Me.tabDEPNRULES.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents StatusTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseNetTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseDepTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseGrossTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LastTransTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BsAcTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PlAcTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposedTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BasePostFinValTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BasePercTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseMethTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ASSETSTATUS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EndPerdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StartPerdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LastPerdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DispPerdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseActiveDaysTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseDays1stPdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PLAC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BSAC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents STATUS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseActiveDays As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseDays1stPd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ENDPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEPERC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DISPPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEPOSTFINVAL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents STARTPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEMETH As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDISPOSE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LEDGERACCOUNTS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CALCULATION As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalF9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalF0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LASTPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ASSETDISPOSED As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LASTTRANS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASENET As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEDEP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEGROSS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PlAcLink As velvatix.UI.QueryLink
    Friend WithEvents BsAcLink As velvatix.UI.QueryLink
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents ANAL_F9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ANAL_F0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabDEPNRULES As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabANAL_F As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents BudgetTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ABBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents F9Link As velvatix.UI.QueryLink
    Friend WithEvents F4Link As velvatix.UI.QueryLink
    Friend WithEvents F0Link As velvatix.UI.QueryLink
    Friend WithEvents F8Link As velvatix.UI.QueryLink
    Friend WithEvents F5Link As velvatix.UI.QueryLink
    Friend WithEvents F3Link As velvatix.UI.QueryLink
    Friend WithEvents F1Link As velvatix.UI.QueryLink
    Friend WithEvents F7Link As velvatix.UI.QueryLink
    Friend WithEvents F6Link As velvatix.UI.QueryLink
    Friend WithEvents F2Link As velvatix.UI.QueryLink
    Friend WithEvents readonly3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents AssetDescr As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents BudgetLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
