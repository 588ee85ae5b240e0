Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ARUI
    Inherits UIGenPart
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ARBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents StatusTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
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
    Friend WithEvents LOOKUP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseActiveDays As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseDays1stPd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ENDPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEPERC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DISPPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEPOSTFINVAL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents STARTPERD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEMETH As Gizmox.WebGUI.Forms.Label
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
    Friend WithEvents F4Link As velvatix.UI.QueryLink
    Friend WithEvents F3Link As velvatix.UI.QueryLink
    Friend WithEvents F2Link As velvatix.UI.QueryLink
    Friend WithEvents F1Link As velvatix.UI.QueryLink
    Friend WithEvents F0Link As velvatix.UI.QueryLink
    Friend WithEvents F9Link As velvatix.UI.QueryLink
    Friend WithEvents F8Link As velvatix.UI.QueryLink
    Friend WithEvents F7Link As velvatix.UI.QueryLink
    Friend WithEvents F6Link As velvatix.UI.QueryLink
    Friend WithEvents F5Link As velvatix.UI.QueryLink
    Friend WithEvents PlAcLink As velvatix.UI.QueryLink
    Friend WithEvents BsAcLink As velvatix.UI.QueryLink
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
    Friend WithEvents FvOverCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents FvOver As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents lbANAL_F As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ARUI))
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ARBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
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
        Me.AssetName = New Gizmox.WebGUI.Forms.Label()
        Me.LOOKUP = New Gizmox.WebGUI.Forms.Label()
        Me.STATUS = New Gizmox.WebGUI.Forms.Label()
        Me.BSAC = New Gizmox.WebGUI.Forms.Label()
        Me.PLAC = New Gizmox.WebGUI.Forms.Label()
        Me.FvOverCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PlAcLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.BsAcLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.LEDGERACCOUNTS = New Gizmox.WebGUI.Forms.Label()
        Me.CALCULATION = New Gizmox.WebGUI.Forms.Label()
        Me.BaseActiveDays = New Gizmox.WebGUI.Forms.Label()
        Me.BaseDays1stPd = New Gizmox.WebGUI.Forms.Label()
        Me.ENDPERD = New Gizmox.WebGUI.Forms.Label()
        Me.BASEPERC = New Gizmox.WebGUI.Forms.Label()
        Me.DISPPERD = New Gizmox.WebGUI.Forms.Label()
        Me.FvOver = New Gizmox.WebGUI.Forms.Label()
        Me.BASEPOSTFINVAL = New Gizmox.WebGUI.Forms.Label()
        Me.STARTPERD = New Gizmox.WebGUI.Forms.Label()
        Me.BASEMETH = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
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
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalF9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.F4Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.F0Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.F8Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.F5Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.F3Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.F1Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.F7Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.F6Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.F2Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.BASEGROSS = New Gizmox.WebGUI.Forms.Label()
        Me.BASEDEP = New Gizmox.WebGUI.Forms.Label()
        Me.BASENET = New Gizmox.WebGUI.Forms.Label()
        Me.LASTTRANS = New Gizmox.WebGUI.Forms.Label()
        Me.LASTPERD = New Gizmox.WebGUI.Forms.Label()
        Me.ASSETDISPOSED = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.lbANAL_F = New Gizmox.WebGUI.Forms.Label()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.ARBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Size = New System.Drawing.Size(972, 603)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(974, 687)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.key.Controls.Add(Me.AssetCodeTextBox)
        Me.key.Location = New System.Drawing.Point(136, 10)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(192, 49)
        Me.key.TabIndex = 0
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never, resources.GetObject("AssetCodeTextBox.DataBindings")))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(45, 15)
        Me.AssetCodeTextBox.MaxLength = 10
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(126, 23)
        Me.AssetCodeTextBox.TabIndex = 0
        Me.AssetCodeTextBox.Tag = ""
        '
        'ARBindingSource
        '
        Me.ARBindingSource.DataSource = GetType(velvatix.BO.FA.AR)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ARBindingSource, True)
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Location = New System.Drawing.Point(181, 65)
        Me.NameTextBox.MaxLength = 25
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(341, 23)
        Me.NameTextBox.TabIndex = 1
        '
        'StatusTextBox
        '
        Me.StatusTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "Status", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StatusTextBox.Location = New System.Drawing.Point(181, 121)
        Me.StatusTextBox.Name = "StatusTextBox"
        Me.StatusTextBox.Size = New System.Drawing.Size(51, 23)
        Me.StatusTextBox.TabIndex = 3
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(181, 94)
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupTextBox.TabIndex = 2
        '
        'LastTransTextBox
        '
        Me.LastTransTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "LastTrans", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LastTransTextBox.Location = New System.Drawing.Point(286, 91)
        Me.LastTransTextBox.Name = "LastTransTextBox"
        Me.LastTransTextBox.ReadOnly = True
        Me.LastTransTextBox.Size = New System.Drawing.Size(112, 23)
        Me.LastTransTextBox.TabIndex = 8
        Me.LastTransTextBox.TabStop = False
        '
        'BaseGrossTextBox
        '
        Me.BaseGrossTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseGross", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseGrossTextBox.Location = New System.Drawing.Point(14, 62)
        Me.BaseGrossTextBox.Name = "BaseGrossTextBox"
        Me.BaseGrossTextBox.ReadOnly = True
        Me.BaseGrossTextBox.Size = New System.Drawing.Size(139, 23)
        Me.BaseGrossTextBox.TabIndex = 5
        Me.BaseGrossTextBox.TabStop = False
        Me.BaseGrossTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseDepTextBox
        '
        Me.BaseDepTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseDep", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseDepTextBox.Location = New System.Drawing.Point(159, 62)
        Me.BaseDepTextBox.Name = "BaseDepTextBox"
        Me.BaseDepTextBox.ReadOnly = True
        Me.BaseDepTextBox.Size = New System.Drawing.Size(124, 23)
        Me.BaseDepTextBox.TabIndex = 6
        Me.BaseDepTextBox.TabStop = False
        Me.BaseDepTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseNetTextBox
        '
        Me.BaseNetTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseNet", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseNetTextBox.Location = New System.Drawing.Point(286, 62)
        Me.BaseNetTextBox.Name = "BaseNetTextBox"
        Me.BaseNetTextBox.ReadOnly = True
        Me.BaseNetTextBox.Size = New System.Drawing.Size(112, 23)
        Me.BaseNetTextBox.TabIndex = 7
        Me.BaseNetTextBox.TabStop = False
        Me.BaseNetTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BaseMethTextBox
        '
        Me.BaseMethTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseMeth", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseMethTextBox.Location = New System.Drawing.Point(809, 243)
        Me.BaseMethTextBox.Name = "BaseMethTextBox"
        Me.BaseMethTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseMethTextBox.TabIndex = 15
        '
        'BasePercTextBox
        '
        Me.BasePercTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BasePerc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePercTextBox.Location = New System.Drawing.Point(809, 271)
        Me.BasePercTextBox.Name = "BasePercTextBox"
        Me.BasePercTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePercTextBox.TabIndex = 16
        '
        'BasePostFinValTextBox
        '
        Me.BasePostFinValTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BasePostFinVal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePostFinValTextBox.Location = New System.Drawing.Point(809, 461)
        Me.BasePostFinValTextBox.Name = "BasePostFinValTextBox"
        Me.BasePostFinValTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePostFinValTextBox.TabIndex = 22
        '
        'ASSETSTATUS
        '
        Me.ASSETSTATUS.CustomStyle = "stTitle"
        Me.ASSETSTATUS.Location = New System.Drawing.Point(4, 6)
        Me.ASSETSTATUS.Name = "ASSETSTATUS"
        Me.ASSETSTATUS.Size = New System.Drawing.Size(143, 30)
        Me.ASSETSTATUS.TabIndex = 16
        Me.ASSETSTATUS.Text = "Asset Status"
        '
        'DisposedTextBox
        '
        Me.DisposedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "Disposed", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DisposedTextBox.Location = New System.Drawing.Point(286, 149)
        Me.DisposedTextBox.Name = "DisposedTextBox"
        Me.DisposedTextBox.ReadOnly = True
        Me.DisposedTextBox.Size = New System.Drawing.Size(30, 23)
        Me.DisposedTextBox.TabIndex = 10
        Me.DisposedTextBox.TabStop = False
        '
        'PlAcTextBox
        '
        Me.PlAcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "PlAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PlAcTextBox.Location = New System.Drawing.Point(213, 243)
        Me.PlAcTextBox.Name = "PlAcTextBox"
        Me.PlAcTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PlAcTextBox.TabIndex = 5
        '
        'BsAcTextBox
        '
        Me.BsAcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BsAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BsAcTextBox.Location = New System.Drawing.Point(213, 215)
        Me.BsAcTextBox.Name = "BsAcTextBox"
        Me.BsAcTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BsAcTextBox.TabIndex = 4
        '
        'BaseDays1stPdTextBox
        '
        Me.BaseDays1stPdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseDays1stPd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseDays1stPdTextBox.Location = New System.Drawing.Point(809, 355)
        Me.BaseDays1stPdTextBox.Name = "BaseDays1stPdTextBox"
        Me.BaseDays1stPdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseDays1stPdTextBox.TabIndex = 19
        '
        'BaseActiveDaysTextBox
        '
        Me.BaseActiveDaysTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "BaseActiveDays", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseActiveDaysTextBox.Location = New System.Drawing.Point(809, 383)
        Me.BaseActiveDaysTextBox.Name = "BaseActiveDaysTextBox"
        Me.BaseActiveDaysTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseActiveDaysTextBox.TabIndex = 20
        '
        'DispPerdTextBox
        '
        Me.DispPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "DispPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DispPerdTextBox.Location = New System.Drawing.Point(809, 433)
        Me.DispPerdTextBox.Name = "DispPerdTextBox"
        Me.DispPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DispPerdTextBox.TabIndex = 21
        '
        'LastPerdTextBox
        '
        Me.LastPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "LastPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LastPerdTextBox.Location = New System.Drawing.Point(286, 120)
        Me.LastPerdTextBox.Name = "LastPerdTextBox"
        Me.LastPerdTextBox.ReadOnly = True
        Me.LastPerdTextBox.Size = New System.Drawing.Size(112, 23)
        Me.LastPerdTextBox.TabIndex = 9
        Me.LastPerdTextBox.TabStop = False
        '
        'StartPerdTextBox
        '
        Me.StartPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "StartPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StartPerdTextBox.Location = New System.Drawing.Point(809, 299)
        Me.StartPerdTextBox.Name = "StartPerdTextBox"
        Me.StartPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StartPerdTextBox.TabIndex = 17
        '
        'EndPerdTextBox
        '
        Me.EndPerdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "EndPerd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EndPerdTextBox.Location = New System.Drawing.Point(809, 327)
        Me.EndPerdTextBox.Name = "EndPerdTextBox"
        Me.EndPerdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EndPerdTextBox.TabIndex = 18
        '
        'AssetCode
        '
        Me.AssetCode.Location = New System.Drawing.Point(12, 25)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(86, 20)
        Me.AssetCode.TabIndex = 43
        Me.AssetCode.Text = "Asset Code"
        '
        'AssetName
        '
        Me.AssetName.AutoSize = True
        Me.AssetName.Location = New System.Drawing.Point(12, 68)
        Me.AssetName.Name = "AssetName"
        Me.AssetName.Size = New System.Drawing.Size(50, 20)
        Me.AssetName.TabIndex = 43
        Me.AssetName.Text = "Name"
        '
        'LOOKUP
        '
        Me.LOOKUP.AutoSize = True
        Me.LOOKUP.Location = New System.Drawing.Point(12, 96)
        Me.LOOKUP.Name = "LOOKUP"
        Me.LOOKUP.Size = New System.Drawing.Size(62, 20)
        Me.LOOKUP.TabIndex = 43
        Me.LOOKUP.Text = "Look up"
        '
        'STATUS
        '
        Me.STATUS.AutoSize = True
        Me.STATUS.Location = New System.Drawing.Point(12, 124)
        Me.STATUS.Name = "STATUS"
        Me.STATUS.Size = New System.Drawing.Size(126, 20)
        Me.STATUS.TabIndex = 43
        Me.STATUS.Text = "Asset Status"
        '
        'BSAC
        '
        Me.BSAC.AutoSize = True
        Me.BSAC.Location = New System.Drawing.Point(12, 215)
        Me.BSAC.Name = "BSAC"
        Me.BSAC.Size = New System.Drawing.Size(199, 20)
        Me.BSAC.TabIndex = 43
        Me.BSAC.Text = "Balance Sheet Depn Account"
        '
        'PLAC
        '
        Me.PLAC.AutoSize = True
        Me.PLAC.Location = New System.Drawing.Point(12, 247)
        Me.PLAC.Name = "PLAC"
        Me.PLAC.Size = New System.Drawing.Size(170, 20)
        Me.PLAC.TabIndex = 43
        Me.PLAC.Text = "P&L Depreciation Account"
        '
        'FvOverCheckBox
        '
        Me.FvOverCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.FvOverCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.ARBindingSource, "FvOver", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FvOverCheckBox.Location = New System.Drawing.Point(810, 489)
        Me.FvOverCheckBox.Name = "FvOverCheckBox"
        Me.FvOverCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.FvOverCheckBox.TabIndex = 23
        '
        'PlAcLink
        '
        Me.PlAcLink.AutoSize = True
        Me.PlAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PlAcLink.BackColor = System.Drawing.Color.Transparent
        Me.PlAcLink.DescriptionLabel = Me.KryptonLabel3
        Me.PlAcLink.LinkLabel = Nothing
        Me.PlAcLink.LinkSourceCode = "CA"
        Me.PlAcLink.LinkTextBox = Me.PlAcTextBox
        Me.PlAcLink.Location = New System.Drawing.Point(319, 243)
        Me.PlAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlAcLink.Name = "PlAcLink"
        Me.PlAcLink.Prompt = "Select P&L Depreciation Account"
        Me.PlAcLink.Size = New System.Drawing.Size(29, 20)
        Me.PlAcLink.TabIndex = 49
        Me.PlAcLink.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(343, 246)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(197, 21)
        Me.KryptonLabel3.TabIndex = 43
        Me.KryptonLabel3.Text = "..."
        '
        'BsAcLink
        '
        Me.BsAcLink.AutoSize = True
        Me.BsAcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BsAcLink.BackColor = System.Drawing.Color.Transparent
        Me.BsAcLink.DescriptionLabel = Me.KryptonLabel2
        Me.BsAcLink.LinkLabel = Nothing
        Me.BsAcLink.LinkSourceCode = "CA"
        Me.BsAcLink.LinkTextBox = Me.BsAcTextBox
        Me.BsAcLink.Location = New System.Drawing.Point(319, 216)
        Me.BsAcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.BsAcLink.Name = "BsAcLink"
        Me.BsAcLink.Prompt = "Select Balance Sheet Depreciation Account"
        Me.BsAcLink.Size = New System.Drawing.Size(29, 20)
        Me.BsAcLink.TabIndex = 49
        Me.BsAcLink.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(343, 217)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(197, 23)
        Me.KryptonLabel2.TabIndex = 43
        Me.KryptonLabel2.Text = "..."
        '
        'LEDGERACCOUNTS
        '
        Me.LEDGERACCOUNTS.AutoSize = True
        Me.LEDGERACCOUNTS.CustomStyle = "stTitle"
        Me.LEDGERACCOUNTS.Location = New System.Drawing.Point(12, 171)
        Me.LEDGERACCOUNTS.Name = "LEDGERACCOUNTS"
        Me.LEDGERACCOUNTS.Size = New System.Drawing.Size(186, 30)
        Me.LEDGERACCOUNTS.TabIndex = 44
        Me.LEDGERACCOUNTS.Text = "Ledger Accounts"
        '
        'CALCULATION
        '
        Me.CALCULATION.CustomStyle = "stTitle"
        Me.CALCULATION.Location = New System.Drawing.Point(547, 198)
        Me.CALCULATION.Name = "CALCULATION"
        Me.CALCULATION.Size = New System.Drawing.Size(128, 30)
        Me.CALCULATION.TabIndex = 44
        Me.CALCULATION.Text = "Calculation"
        '
        'BaseActiveDays
        '
        Me.BaseActiveDays.Location = New System.Drawing.Point(563, 386)
        Me.BaseActiveDays.Name = "BaseActiveDays"
        Me.BaseActiveDays.Size = New System.Drawing.Size(173, 20)
        Me.BaseActiveDays.TabIndex = 43
        Me.BaseActiveDays.Text = "Total days in Start Period"
        '
        'BaseDays1stPd
        '
        Me.BaseDays1stPd.Location = New System.Drawing.Point(561, 358)
        Me.BaseDays1stPd.Name = "BaseDays1stPd"
        Me.BaseDays1stPd.Size = New System.Drawing.Size(175, 20)
        Me.BaseDays1stPd.TabIndex = 43
        Me.BaseDays1stPd.Text = "No of days in Start Period"
        '
        'ENDPERD
        '
        Me.ENDPERD.Location = New System.Drawing.Point(562, 327)
        Me.ENDPERD.Name = "ENDPERD"
        Me.ENDPERD.Size = New System.Drawing.Size(121, 20)
        Me.ENDPERD.TabIndex = 43
        Me.ENDPERD.Text = "End Period Depn"
        '
        'BASEPERC
        '
        Me.BASEPERC.Location = New System.Drawing.Point(562, 271)
        Me.BASEPERC.Name = "BASEPERC"
        Me.BASEPERC.Size = New System.Drawing.Size(62, 20)
        Me.BASEPERC.TabIndex = 43
        Me.BASEPERC.Text = "Depn %"
        '
        'DISPPERD
        '
        Me.DISPPERD.Location = New System.Drawing.Point(561, 433)
        Me.DISPPERD.Name = "DISPPERD"
        Me.DISPPERD.Size = New System.Drawing.Size(112, 20)
        Me.DISPPERD.TabIndex = 43
        Me.DISPPERD.Text = "Disposal Period"
        '
        'FvOver
        '
        Me.FvOver.Location = New System.Drawing.Point(562, 489)
        Me.FvOver.Name = "FvOver"
        Me.FvOver.Size = New System.Drawing.Size(150, 20)
        Me.FvOver.TabIndex = 43
        Me.FvOver.Text = "Final Value Overrides"
        '
        'BASEPOSTFINVAL
        '
        Me.BASEPOSTFINVAL.Location = New System.Drawing.Point(562, 461)
        Me.BASEPOSTFINVAL.Name = "BASEPOSTFINVAL"
        Me.BASEPOSTFINVAL.Size = New System.Drawing.Size(139, 20)
        Me.BASEPOSTFINVAL.TabIndex = 43
        Me.BASEPOSTFINVAL.Text = "Final Salvage Value"
        '
        'STARTPERD
        '
        Me.STARTPERD.Location = New System.Drawing.Point(562, 299)
        Me.STARTPERD.Name = "STARTPERD"
        Me.STARTPERD.Size = New System.Drawing.Size(125, 20)
        Me.STARTPERD.TabIndex = 43
        Me.STARTPERD.Text = "Start Period Depn"
        '
        'BASEMETH
        '
        Me.BASEMETH.Location = New System.Drawing.Point(562, 243)
        Me.BASEMETH.Name = "BASEMETH"
        Me.BASEMETH.Size = New System.Drawing.Size(98, 20)
        Me.BASEMETH.TabIndex = 43
        Me.BASEMETH.Text = "Depn Method"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "Period"
        Me.QueryLink3.LinkTextBox = Me.EndPerdTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(915, 328)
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
        Me.QueryLink2.Location = New System.Drawing.Point(915, 300)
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
        Me.QueryLink1.Location = New System.Drawing.Point(915, 435)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 50
        '
        'ANAL_F9
        '
        Me.ANAL_F9.AutoSize = True
        Me.ANAL_F9.ClientMode = False
        Me.ANAL_F9.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F9.Location = New System.Drawing.Point(13, 571)
        Me.ANAL_F9.Name = "ANAL_F9"
        Me.ANAL_F9.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F9.TabIndex = 23
        Me.ANAL_F9.TabStop = True
        Me.ANAL_F9.Text = "F code"
        '
        'ANAL_F0
        '
        Me.ANAL_F0.AutoSize = True
        Me.ANAL_F0.ClientMode = False
        Me.ANAL_F0.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F0.Location = New System.Drawing.Point(13, 318)
        Me.ANAL_F0.Name = "ANAL_F0"
        Me.ANAL_F0.Size = New System.Drawing.Size(152, 23)
        Me.ANAL_F0.TabIndex = 23
        Me.ANAL_F0.TabStop = True
        Me.ANAL_F0.Text = "F code"
        '
        'ANAL_F4
        '
        Me.ANAL_F4.AutoSize = True
        Me.ANAL_F4.ClientMode = False
        Me.ANAL_F4.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F4.Location = New System.Drawing.Point(13, 431)
        Me.ANAL_F4.Name = "ANAL_F4"
        Me.ANAL_F4.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F4.TabIndex = 23
        Me.ANAL_F4.TabStop = True
        Me.ANAL_F4.Text = "F code"
        '
        'AnalF0TextBox
        '
        Me.AnalF0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF0TextBox.Location = New System.Drawing.Point(181, 322)
        Me.AnalF0TextBox.Name = "AnalF0TextBox"
        Me.AnalF0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF0TextBox.TabIndex = 6
        '
        'ANAL_F8
        '
        Me.ANAL_F8.AutoSize = True
        Me.ANAL_F8.ClientMode = False
        Me.ANAL_F8.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F8.Location = New System.Drawing.Point(13, 543)
        Me.ANAL_F8.Name = "ANAL_F8"
        Me.ANAL_F8.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F8.TabIndex = 23
        Me.ANAL_F8.TabStop = True
        Me.ANAL_F8.Text = "F code"
        '
        'AnalF1TextBox
        '
        Me.AnalF1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF1TextBox.Location = New System.Drawing.Point(181, 350)
        Me.AnalF1TextBox.Name = "AnalF1TextBox"
        Me.AnalF1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF1TextBox.TabIndex = 7
        '
        'ANAL_F3
        '
        Me.ANAL_F3.AutoSize = True
        Me.ANAL_F3.ClientMode = False
        Me.ANAL_F3.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F3.Location = New System.Drawing.Point(13, 400)
        Me.ANAL_F3.Name = "ANAL_F3"
        Me.ANAL_F3.Size = New System.Drawing.Size(152, 25)
        Me.ANAL_F3.TabIndex = 23
        Me.ANAL_F3.TabStop = True
        Me.ANAL_F3.Text = "F code"
        '
        'AnalF2TextBox
        '
        Me.AnalF2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF2TextBox.Location = New System.Drawing.Point(181, 378)
        Me.AnalF2TextBox.Name = "AnalF2TextBox"
        Me.AnalF2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF2TextBox.TabIndex = 8
        '
        'ANAL_F7
        '
        Me.ANAL_F7.AutoSize = True
        Me.ANAL_F7.ClientMode = False
        Me.ANAL_F7.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F7.Location = New System.Drawing.Point(13, 515)
        Me.ANAL_F7.Name = "ANAL_F7"
        Me.ANAL_F7.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F7.TabIndex = 23
        Me.ANAL_F7.TabStop = True
        Me.ANAL_F7.Text = "F code"
        '
        'AnalF3TextBox
        '
        Me.AnalF3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF3TextBox.Location = New System.Drawing.Point(181, 406)
        Me.AnalF3TextBox.Name = "AnalF3TextBox"
        Me.AnalF3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF3TextBox.TabIndex = 9
        '
        'ANAL_F2
        '
        Me.ANAL_F2.AutoSize = True
        Me.ANAL_F2.ClientMode = False
        Me.ANAL_F2.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F2.Location = New System.Drawing.Point(13, 375)
        Me.ANAL_F2.Name = "ANAL_F2"
        Me.ANAL_F2.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F2.TabIndex = 23
        Me.ANAL_F2.TabStop = True
        Me.ANAL_F2.Text = "F code"
        '
        'AnalF4TextBox
        '
        Me.AnalF4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF4TextBox.Location = New System.Drawing.Point(181, 434)
        Me.AnalF4TextBox.Name = "AnalF4TextBox"
        Me.AnalF4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF4TextBox.TabIndex = 10
        '
        'ANAL_F6
        '
        Me.ANAL_F6.AutoSize = True
        Me.ANAL_F6.ClientMode = False
        Me.ANAL_F6.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F6.Location = New System.Drawing.Point(13, 487)
        Me.ANAL_F6.Name = "ANAL_F6"
        Me.ANAL_F6.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F6.TabIndex = 23
        Me.ANAL_F6.TabStop = True
        Me.ANAL_F6.Text = "F code"
        '
        'AnalF5TextBox
        '
        Me.AnalF5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF5TextBox.Location = New System.Drawing.Point(181, 462)
        Me.AnalF5TextBox.Name = "AnalF5TextBox"
        Me.AnalF5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF5TextBox.TabIndex = 11
        '
        'ANAL_F1
        '
        Me.ANAL_F1.AutoSize = True
        Me.ANAL_F1.ClientMode = False
        Me.ANAL_F1.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F1.Location = New System.Drawing.Point(13, 347)
        Me.ANAL_F1.Name = "ANAL_F1"
        Me.ANAL_F1.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F1.TabIndex = 23
        Me.ANAL_F1.TabStop = True
        Me.ANAL_F1.Text = "F code"
        '
        'AnalF6TextBox
        '
        Me.AnalF6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF6TextBox.Location = New System.Drawing.Point(181, 490)
        Me.AnalF6TextBox.Name = "AnalF6TextBox"
        Me.AnalF6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF6TextBox.TabIndex = 12
        '
        'ANAL_F5
        '
        Me.ANAL_F5.AutoSize = True
        Me.ANAL_F5.ClientMode = False
        Me.ANAL_F5.LinkColor = System.Drawing.Color.Blue
        Me.ANAL_F5.Location = New System.Drawing.Point(13, 459)
        Me.ANAL_F5.Name = "ANAL_F5"
        Me.ANAL_F5.Size = New System.Drawing.Size(152, 22)
        Me.ANAL_F5.TabIndex = 23
        Me.ANAL_F5.TabStop = True
        Me.ANAL_F5.Text = "F code"
        '
        'AnalF7TextBox
        '
        Me.AnalF7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF7TextBox.Location = New System.Drawing.Point(181, 518)
        Me.AnalF7TextBox.Name = "AnalF7TextBox"
        Me.AnalF7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF7TextBox.TabIndex = 13
        '
        'AnalF8TextBox
        '
        Me.AnalF8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF8TextBox.Location = New System.Drawing.Point(181, 546)
        Me.AnalF8TextBox.Name = "AnalF8TextBox"
        Me.AnalF8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF8TextBox.TabIndex = 14
        '
        'F9Link
        '
        Me.F9Link.AutoSize = True
        Me.F9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F9Link.BackColor = System.Drawing.Color.Transparent
        Me.F9Link.DescriptionLabel = Me.KryptonLabel13
        Me.F9Link.LinkLabel = Me.ANAL_F9
        Me.F9Link.LinkSourceCode = "F9"
        Me.F9Link.LinkTextBox = Me.AnalF9TextBox
        Me.F9Link.Location = New System.Drawing.Point(285, 576)
        Me.F9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F9Link.Name = "F9Link"
        Me.F9Link.Prompt = "Select Asset Analysis Code"
        Me.F9Link.Size = New System.Drawing.Size(29, 20)
        Me.F9Link.TabIndex = 22
        Me.F9Link.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(323, 573)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel13.TabIndex = 43
        Me.KryptonLabel13.Text = "..."
        '
        'AnalF9TextBox
        '
        Me.AnalF9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ARBindingSource, "AnalF9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalF9TextBox.Location = New System.Drawing.Point(181, 574)
        Me.AnalF9TextBox.Name = "AnalF9TextBox"
        Me.AnalF9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalF9TextBox.TabIndex = 10
        '
        'F4Link
        '
        Me.F4Link.AutoSize = True
        Me.F4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F4Link.BackColor = System.Drawing.Color.Transparent
        Me.F4Link.DescriptionLabel = Me.KryptonLabel8
        Me.F4Link.LinkLabel = Me.ANAL_F4
        Me.F4Link.LinkSourceCode = "F4"
        Me.F4Link.LinkTextBox = Me.AnalF4TextBox
        Me.F4Link.Location = New System.Drawing.Point(287, 434)
        Me.F4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F4Link.Name = "F4Link"
        Me.F4Link.Prompt = "Select Asset Analysis Code"
        Me.F4Link.Size = New System.Drawing.Size(29, 20)
        Me.F4Link.TabIndex = 22
        Me.F4Link.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(321, 431)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel8.TabIndex = 43
        Me.KryptonLabel8.Text = "..."
        '
        'F0Link
        '
        Me.F0Link.AutoSize = True
        Me.F0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F0Link.BackColor = System.Drawing.Color.Transparent
        Me.F0Link.DescriptionLabel = Me.KryptonLabel4
        Me.F0Link.LinkLabel = Me.ANAL_F0
        Me.F0Link.LinkSourceCode = "F0"
        Me.F0Link.LinkTextBox = Me.AnalF0TextBox
        Me.F0Link.Location = New System.Drawing.Point(287, 325)
        Me.F0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F0Link.Name = "F0Link"
        Me.F0Link.Prompt = "Select Asset Analysis Code"
        Me.F0Link.Size = New System.Drawing.Size(29, 20)
        Me.F0Link.TabIndex = 22
        Me.F0Link.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(323, 319)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(212, 26)
        Me.KryptonLabel4.TabIndex = 43
        Me.KryptonLabel4.Text = "..."
        '
        'F8Link
        '
        Me.F8Link.AutoSize = True
        Me.F8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F8Link.BackColor = System.Drawing.Color.Transparent
        Me.F8Link.DescriptionLabel = Me.KryptonLabel12
        Me.F8Link.LinkLabel = Me.ANAL_F8
        Me.F8Link.LinkSourceCode = "F8"
        Me.F8Link.LinkTextBox = Me.AnalF8TextBox
        Me.F8Link.Location = New System.Drawing.Point(285, 548)
        Me.F8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F8Link.Name = "F8Link"
        Me.F8Link.Prompt = "Select Asset Analysis Code"
        Me.F8Link.Size = New System.Drawing.Size(29, 20)
        Me.F8Link.TabIndex = 22
        Me.F8Link.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(323, 543)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel12.TabIndex = 43
        Me.KryptonLabel12.Text = "..."
        '
        'F5Link
        '
        Me.F5Link.AutoSize = True
        Me.F5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F5Link.BackColor = System.Drawing.Color.Transparent
        Me.F5Link.DescriptionLabel = Me.KryptonLabel9
        Me.F5Link.LinkLabel = Me.ANAL_F5
        Me.F5Link.LinkSourceCode = "F5"
        Me.F5Link.LinkTextBox = Me.AnalF5TextBox
        Me.F5Link.Location = New System.Drawing.Point(287, 463)
        Me.F5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F5Link.Name = "F5Link"
        Me.F5Link.Prompt = "Select Asset Analysis Code"
        Me.F5Link.Size = New System.Drawing.Size(29, 20)
        Me.F5Link.TabIndex = 22
        Me.F5Link.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(321, 459)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel9.TabIndex = 43
        Me.KryptonLabel9.Text = "..."
        '
        'F3Link
        '
        Me.F3Link.AutoSize = True
        Me.F3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F3Link.BackColor = System.Drawing.Color.Transparent
        Me.F3Link.DescriptionLabel = Me.KryptonLabel7
        Me.F3Link.LinkLabel = Me.ANAL_F3
        Me.F3Link.LinkSourceCode = "F3"
        Me.F3Link.LinkTextBox = Me.AnalF3TextBox
        Me.F3Link.Location = New System.Drawing.Point(287, 406)
        Me.F3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F3Link.Name = "F3Link"
        Me.F3Link.Prompt = "Select Asset Analysis Code"
        Me.F3Link.Size = New System.Drawing.Size(29, 20)
        Me.F3Link.TabIndex = 22
        Me.F3Link.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(321, 400)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(212, 28)
        Me.KryptonLabel7.TabIndex = 43
        Me.KryptonLabel7.Text = "..."
        '
        'F1Link
        '
        Me.F1Link.AutoSize = True
        Me.F1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F1Link.BackColor = System.Drawing.Color.Transparent
        Me.F1Link.DescriptionLabel = Me.KryptonLabel5
        Me.F1Link.LinkLabel = Me.ANAL_F1
        Me.F1Link.LinkSourceCode = "F1"
        Me.F1Link.LinkTextBox = Me.AnalF1TextBox
        Me.F1Link.Location = New System.Drawing.Point(287, 353)
        Me.F1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F1Link.Name = "F1Link"
        Me.F1Link.Prompt = "Select Asset Analysis Code"
        Me.F1Link.Size = New System.Drawing.Size(29, 20)
        Me.F1Link.TabIndex = 22
        Me.F1Link.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(321, 347)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel5.TabIndex = 43
        Me.KryptonLabel5.Text = "..."
        '
        'F7Link
        '
        Me.F7Link.AutoSize = True
        Me.F7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F7Link.BackColor = System.Drawing.Color.Transparent
        Me.F7Link.DescriptionLabel = Me.KryptonLabel11
        Me.F7Link.LinkLabel = Me.ANAL_F7
        Me.F7Link.LinkSourceCode = "F7"
        Me.F7Link.LinkTextBox = Me.AnalF7TextBox
        Me.F7Link.Location = New System.Drawing.Point(287, 520)
        Me.F7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F7Link.Name = "F7Link"
        Me.F7Link.Prompt = "Select Asset Analysis Code"
        Me.F7Link.Size = New System.Drawing.Size(29, 20)
        Me.F7Link.TabIndex = 22
        Me.F7Link.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(321, 515)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel11.TabIndex = 43
        Me.KryptonLabel11.Text = "..."
        '
        'F6Link
        '
        Me.F6Link.AutoSize = True
        Me.F6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F6Link.BackColor = System.Drawing.Color.Transparent
        Me.F6Link.DescriptionLabel = Me.KryptonLabel10
        Me.F6Link.LinkLabel = Me.ANAL_F6
        Me.F6Link.LinkSourceCode = "F6"
        Me.F6Link.LinkTextBox = Me.AnalF6TextBox
        Me.F6Link.Location = New System.Drawing.Point(287, 491)
        Me.F6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F6Link.Name = "F6Link"
        Me.F6Link.Prompt = "Select Asset Analysis Code"
        Me.F6Link.Size = New System.Drawing.Size(29, 20)
        Me.F6Link.TabIndex = 22
        Me.F6Link.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(321, 487)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel10.TabIndex = 43
        Me.KryptonLabel10.Text = "..."
        '
        'F2Link
        '
        Me.F2Link.AutoSize = True
        Me.F2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.F2Link.BackColor = System.Drawing.Color.Transparent
        Me.F2Link.DescriptionLabel = Me.KryptonLabel6
        Me.F2Link.LinkLabel = Me.ANAL_F2
        Me.F2Link.LinkSourceCode = "F2"
        Me.F2Link.LinkTextBox = Me.AnalF2TextBox
        Me.F2Link.Location = New System.Drawing.Point(287, 378)
        Me.F2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.F2Link.Name = "F2Link"
        Me.F2Link.Prompt = "Select Asset Analysis Code"
        Me.F2Link.Size = New System.Drawing.Size(29, 20)
        Me.F2Link.TabIndex = 22
        Me.F2Link.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(321, 375)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(212, 25)
        Me.KryptonLabel6.TabIndex = 43
        Me.KryptonLabel6.Text = "..."
        '
        'BASEGROSS
        '
        Me.BASEGROSS.Location = New System.Drawing.Point(14, 37)
        Me.BASEGROSS.Name = "BASEGROSS"
        Me.BASEGROSS.Size = New System.Drawing.Size(90, 20)
        Me.BASEGROSS.TabIndex = 43
        Me.BASEGROSS.Text = "Gross Value"
        '
        'BASEDEP
        '
        Me.BASEDEP.Location = New System.Drawing.Point(159, 37)
        Me.BASEDEP.Name = "BASEDEP"
        Me.BASEDEP.Size = New System.Drawing.Size(89, 20)
        Me.BASEDEP.TabIndex = 43
        Me.BASEDEP.Text = "Depreciated"
        '
        'BASENET
        '
        Me.BASENET.Location = New System.Drawing.Point(298, 35)
        Me.BASENET.Name = "BASENET"
        Me.BASENET.Size = New System.Drawing.Size(68, 20)
        Me.BASENET.TabIndex = 43
        Me.BASENET.Text = "Remains"
        '
        'LASTTRANS
        '
        Me.LASTTRANS.Location = New System.Drawing.Point(14, 94)
        Me.LASTTRANS.Name = "LASTTRANS"
        Me.LASTTRANS.Size = New System.Drawing.Size(145, 20)
        Me.LASTTRANS.TabIndex = 43
        Me.LASTTRANS.Text = "Last Transation Date"
        '
        'LASTPERD
        '
        Me.LASTPERD.Location = New System.Drawing.Point(14, 123)
        Me.LASTPERD.Name = "LASTPERD"
        Me.LASTPERD.Size = New System.Drawing.Size(156, 20)
        Me.LASTPERD.TabIndex = 43
        Me.LASTPERD.Text = "Last Transation Period"
        '
        'ASSETDISPOSED
        '
        Me.ASSETDISPOSED.Location = New System.Drawing.Point(14, 152)
        Me.ASSETDISPOSED.Name = "ASSETDISPOSED"
        Me.ASSETDISPOSED.Size = New System.Drawing.Size(111, 20)
        Me.ASSETDISPOSED.TabIndex = 43
        Me.ASSETDISPOSED.Text = "Asset Disposed"
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.FvOverCheckBox)
        Me.WP.Controls.Add(Me.ANAL_F9)
        Me.WP.Controls.Add(Me.DispPerdTextBox)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.BasePostFinValTextBox)
        Me.WP.Controls.Add(Me.ANAL_F8)
        Me.WP.Controls.Add(Me.BASEPOSTFINVAL)
        Me.WP.Controls.Add(Me.ANAL_F0)
        Me.WP.Controls.Add(Me.FvOver)
        Me.WP.Controls.Add(Me.CALCULATION)
        Me.WP.Controls.Add(Me.DISPPERD)
        Me.WP.Controls.Add(Me.ANAL_F7)
        Me.WP.Controls.Add(Me.BaseActiveDays)
        Me.WP.Controls.Add(Me.BaseActiveDaysTextBox)
        Me.WP.Controls.Add(Me.BaseDays1stPdTextBox)
        Me.WP.Controls.Add(Me.PlAcTextBox)
        Me.WP.Controls.Add(Me.AssetCode)
        Me.WP.Controls.Add(Me.BsAcTextBox)
        Me.WP.Controls.Add(Me.StartPerdTextBox)
        Me.WP.Controls.Add(Me.ANAL_F6)
        Me.WP.Controls.Add(Me.ANAL_F4)
        Me.WP.Controls.Add(Me.EndPerdTextBox)
        Me.WP.Controls.Add(Me.BasePercTextBox)
        Me.WP.Controls.Add(Me.AnalF5TextBox)
        Me.WP.Controls.Add(Me.BaseMethTextBox)
        Me.WP.Controls.Add(Me.AnalF6TextBox)
        Me.WP.Controls.Add(Me.BASEMETH)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.BaseDays1stPd)
        Me.WP.Controls.Add(Me.ANAL_F5)
        Me.WP.Controls.Add(Me.STARTPERD)
        Me.WP.Controls.Add(Me.AnalF0TextBox)
        Me.WP.Controls.Add(Me.ENDPERD)
        Me.WP.Controls.Add(Me.AnalF7TextBox)
        Me.WP.Controls.Add(Me.lbANAL_F)
        Me.WP.Controls.Add(Me.LEDGERACCOUNTS)
        Me.WP.Controls.Add(Me.BASEPERC)
        Me.WP.Controls.Add(Me.NameTextBox)
        Me.WP.Controls.Add(Me.AnalF8TextBox)
        Me.WP.Controls.Add(Me.AnalF1TextBox)
        Me.WP.Controls.Add(Me.BSAC)
        Me.WP.Controls.Add(Me.F9Link)
        Me.WP.Controls.Add(Me.StatusTextBox)
        Me.WP.Controls.Add(Me.AnalF9TextBox)
        Me.WP.Controls.Add(Me.ANAL_F3)
        Me.WP.Controls.Add(Me.F8Link)
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.F5Link)
        Me.WP.Controls.Add(Me.PlAcLink)
        Me.WP.Controls.Add(Me.AnalF2TextBox)
        Me.WP.Controls.Add(Me.F7Link)
        Me.WP.Controls.Add(Me.PLAC)
        Me.WP.Controls.Add(Me.STATUS)
        Me.WP.Controls.Add(Me.BsAcLink)
        Me.WP.Controls.Add(Me.F6Link)
        Me.WP.Controls.Add(Me.LOOKUP)
        Me.WP.Controls.Add(Me.AnalF3TextBox)
        Me.WP.Controls.Add(Me.AssetName)
        Me.WP.Controls.Add(Me.ANAL_F2)
        Me.WP.Controls.Add(Me.F2Link)
        Me.WP.Controls.Add(Me.AnalF4TextBox)
        Me.WP.Controls.Add(Me.F1Link)
        Me.WP.Controls.Add(Me.F3Link)
        Me.WP.Controls.Add(Me.F0Link)
        Me.WP.Controls.Add(Me.ANAL_F1)
        Me.WP.Controls.Add(Me.F4Link)
        '
        'readonly1
        '
        Me.readonly1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.readonly1.Controls.Add(Me.ASSETSTATUS)
        Me.readonly1.Controls.Add(Me.LASTPERD)
        Me.readonly1.Controls.Add(Me.ASSETDISPOSED)
        Me.readonly1.Controls.Add(Me.LASTTRANS)
        Me.readonly1.Controls.Add(Me.LastTransTextBox)
        Me.readonly1.Controls.Add(Me.BASENET)
        Me.readonly1.Controls.Add(Me.BaseGrossTextBox)
        Me.readonly1.Controls.Add(Me.BaseDepTextBox)
        Me.readonly1.Controls.Add(Me.BASEDEP)
        Me.readonly1.Controls.Add(Me.BaseNetTextBox)
        Me.readonly1.Controls.Add(Me.BASEGROSS)
        Me.readonly1.Controls.Add(Me.DisposedTextBox)
        Me.readonly1.Controls.Add(Me.LastPerdTextBox)
        Me.readonly1.Location = New System.Drawing.Point(554, 3)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(415, 184)
        Me.readonly1.TabIndex = 49
        '
        'lbANAL_F
        '
        Me.lbANAL_F.AutoSize = True
        Me.lbANAL_F.CustomStyle = "stTitle"
        Me.lbANAL_F.Location = New System.Drawing.Point(12, 278)
        Me.lbANAL_F.Name = "lbANAL_F"
        Me.lbANAL_F.Size = New System.Drawing.Size(164, 30)
        Me.lbANAL_F.TabIndex = 44
        Me.lbANAL_F.Text = "Asset Analysis"
        '
        'ARUI
        '
        Me.Size = New System.Drawing.Size(974, 687)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.ARBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
