Imports velvatix.Helper
Imports velvatix.BO
Imports Csla
Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADEUI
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
        Dim LineNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ExpDateLabel As Gizmox.WebGUI.Forms.Label
        Dim ExpDocLabel As Gizmox.WebGUI.Forms.Label
        Dim PurposeOfExpLabel As Gizmox.WebGUI.Forms.Label
        Dim BudgetCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim TxnAmountLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim AmountLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvRateLabel As Gizmox.WebGUI.Forms.Label
        Dim CrAccntLabel As Gizmox.WebGUI.Forms.Label
        Dim DrAccntLabel As Gizmox.WebGUI.Forms.Label
        Dim MemoAmtLabel As Gizmox.WebGUI.Forms.Label
        Dim NcAd0Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd1Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd2Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd3Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd4Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd5Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd6Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd7Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd8Label As Gizmox.WebGUI.Forms.Label
        Dim NcAd9Label As Gizmox.WebGUI.Forms.Label
        Dim NotesLabel As Gizmox.WebGUI.Forms.Label
        Dim ForAccountantLabel1 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel1 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel2 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel3 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel4 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel5 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel6 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel7 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel8 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel9 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel10 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel11 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel12 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel13 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel14 As Gizmox.WebGUI.Forms.Label
        Me.ADEBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpDocKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurposeOfExpKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BudgetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxnAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CrAccntKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DrAccntKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MemoAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcAd9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.AccountantPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        ExpDateLabel = New Gizmox.WebGUI.Forms.Label()
        ExpDocLabel = New Gizmox.WebGUI.Forms.Label()
        PurposeOfExpLabel = New Gizmox.WebGUI.Forms.Label()
        BudgetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        TxnAmountLabel = New Gizmox.WebGUI.Forms.Label()
        ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        AmountLabel = New Gizmox.WebGUI.Forms.Label()
        ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        CrAccntLabel = New Gizmox.WebGUI.Forms.Label()
        DrAccntLabel = New Gizmox.WebGUI.Forms.Label()
        MemoAmtLabel = New Gizmox.WebGUI.Forms.Label()
        NcAd0Label = New Gizmox.WebGUI.Forms.Label()
        NcAd1Label = New Gizmox.WebGUI.Forms.Label()
        NcAd2Label = New Gizmox.WebGUI.Forms.Label()
        NcAd3Label = New Gizmox.WebGUI.Forms.Label()
        NcAd4Label = New Gizmox.WebGUI.Forms.Label()
        NcAd5Label = New Gizmox.WebGUI.Forms.Label()
        NcAd6Label = New Gizmox.WebGUI.Forms.Label()
        NcAd7Label = New Gizmox.WebGUI.Forms.Label()
        NcAd8Label = New Gizmox.WebGUI.Forms.Label()
        NcAd9Label = New Gizmox.WebGUI.Forms.Label()
        NotesLabel = New Gizmox.WebGUI.Forms.Label()
        ForAccountantLabel1 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.ADEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.AccountantPanel)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(MemoAmtLabel)
        Me.WP.Controls.Add(Me.MemoAmtKryptonTextBox)
        Me.WP.Controls.Add(ConvRateLabel)
        Me.WP.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.WP.Controls.Add(AmountLabel)
        Me.WP.Controls.Add(Me.AmountKryptonTextBox)
        Me.WP.Controls.Add(ConvCodeLabel)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.WP.Controls.Add(TxnAmountLabel)
        Me.WP.Controls.Add(Me.TxnAmountKryptonTextBox)
        Me.WP.Controls.Add(PurposeOfExpLabel)
        Me.WP.Controls.Add(Me.PurposeOfExpKryptonTextBox)
        Me.WP.Controls.Add(ExpDocLabel)
        Me.WP.Controls.Add(Me.ExpDocKryptonTextBox)
        Me.WP.Controls.Add(ExpDateLabel)
        Me.WP.Controls.Add(Me.ExpDateKryptonTextBox)
        Me.WP.Controls.Add(KryptonLabel14)
        Me.WP.Size = New System.Drawing.Size(818, 544)
        '
        'ActionBar1
        '
        Me.ActionBar1.Size = New System.Drawing.Size(818, 25)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(528, 0)
        '
        'btnOKAndClose
        '
        Me.btnOKAndClose.Location = New System.Drawing.Point(723, 0)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(820, 626)
        '
        'LineNoLabel
        '
        LineNoLabel.Location = New System.Drawing.Point(23, 18)
        LineNoLabel.Name = "LineNoLabel"
        LineNoLabel.Size = New System.Drawing.Size(51, 19)
        LineNoLabel.TabIndex = 0
        LineNoLabel.Text = "Line No:"
        '
        'ExpDateLabel
        '
        ExpDateLabel.Location = New System.Drawing.Point(23, 70)
        ExpDateLabel.Name = "ExpDateLabel"
        ExpDateLabel.Size = New System.Drawing.Size(57, 19)
        ExpDateLabel.TabIndex = 2
        ExpDateLabel.Text = "Exp Date:"
        '
        'ExpDocLabel
        '
        ExpDocLabel.Location = New System.Drawing.Point(362, 70)
        ExpDocLabel.Name = "ExpDocLabel"
        ExpDocLabel.Size = New System.Drawing.Size(53, 19)
        ExpDocLabel.TabIndex = 4
        ExpDocLabel.Text = "Exp Doc:"
        '
        'PurposeOfExpLabel
        '
        PurposeOfExpLabel.Location = New System.Drawing.Point(23, 106)
        PurposeOfExpLabel.Name = "PurposeOfExpLabel"
        PurposeOfExpLabel.Size = New System.Drawing.Size(89, 19)
        PurposeOfExpLabel.TabIndex = 6
        PurposeOfExpLabel.Text = "Purpose Of Exp:"
        '
        'BudgetCodeLabel
        '
        BudgetCodeLabel.Location = New System.Drawing.Point(23, 90)
        BudgetCodeLabel.Name = "BudgetCodeLabel"
        BudgetCodeLabel.Size = New System.Drawing.Size(78, 19)
        BudgetCodeLabel.TabIndex = 8
        BudgetCodeLabel.Text = "Budget Code:"
        '
        'TxnAmountLabel
        '
        TxnAmountLabel.Location = New System.Drawing.Point(23, 203)
        TxnAmountLabel.Name = "TxnAmountLabel"
        TxnAmountLabel.Size = New System.Drawing.Size(74, 19)
        TxnAmountLabel.TabIndex = 10
        TxnAmountLabel.Text = "Txn Amount:"
        '
        'ConvCodeLabel
        '
        ConvCodeLabel.Location = New System.Drawing.Point(23, 175)
        ConvCodeLabel.Name = "ConvCodeLabel"
        ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        ConvCodeLabel.TabIndex = 12
        ConvCodeLabel.Text = "Conv Code:"
        '
        'AmountLabel
        '
        AmountLabel.Location = New System.Drawing.Point(23, 231)
        AmountLabel.Name = "AmountLabel"
        AmountLabel.Size = New System.Drawing.Size(53, 19)
        AmountLabel.TabIndex = 14
        AmountLabel.Text = "Amount:"
        '
        'ConvRateLabel
        '
        ConvRateLabel.Location = New System.Drawing.Point(362, 203)
        ConvRateLabel.Name = "ConvRateLabel"
        ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        ConvRateLabel.TabIndex = 16
        ConvRateLabel.Text = "Conv Rate:"
        '
        'CrAccntLabel
        '
        CrAccntLabel.Location = New System.Drawing.Point(23, 64)
        CrAccntLabel.Name = "CrAccntLabel"
        CrAccntLabel.Size = New System.Drawing.Size(55, 19)
        CrAccntLabel.TabIndex = 18
        CrAccntLabel.Text = "Cr Accnt:"
        '
        'DrAccntLabel
        '
        DrAccntLabel.Location = New System.Drawing.Point(23, 34)
        DrAccntLabel.Name = "DrAccntLabel"
        DrAccntLabel.Size = New System.Drawing.Size(56, 19)
        DrAccntLabel.TabIndex = 20
        DrAccntLabel.Text = "Dr Accnt:"
        '
        'MemoAmtLabel
        '
        MemoAmtLabel.Location = New System.Drawing.Point(363, 231)
        MemoAmtLabel.Name = "MemoAmtLabel"
        MemoAmtLabel.Size = New System.Drawing.Size(69, 19)
        MemoAmtLabel.TabIndex = 22
        MemoAmtLabel.Text = "Memo Amt:"
        '
        'NcAd0Label
        '
        NcAd0Label.Location = New System.Drawing.Point(23, 130)
        NcAd0Label.Name = "NcAd0Label"
        NcAd0Label.Size = New System.Drawing.Size(50, 19)
        NcAd0Label.TabIndex = 24
        NcAd0Label.Text = "Nc Ad0:"
        '
        'NcAd1Label
        '
        NcAd1Label.Location = New System.Drawing.Point(23, 158)
        NcAd1Label.Name = "NcAd1Label"
        NcAd1Label.Size = New System.Drawing.Size(50, 19)
        NcAd1Label.TabIndex = 26
        NcAd1Label.Text = "Nc Ad1:"
        '
        'NcAd2Label
        '
        NcAd2Label.Location = New System.Drawing.Point(23, 186)
        NcAd2Label.Name = "NcAd2Label"
        NcAd2Label.Size = New System.Drawing.Size(50, 19)
        NcAd2Label.TabIndex = 28
        NcAd2Label.Text = "Nc Ad2:"
        '
        'NcAd3Label
        '
        NcAd3Label.Location = New System.Drawing.Point(23, 214)
        NcAd3Label.Name = "NcAd3Label"
        NcAd3Label.Size = New System.Drawing.Size(50, 19)
        NcAd3Label.TabIndex = 30
        NcAd3Label.Text = "Nc Ad3:"
        '
        'NcAd4Label
        '
        NcAd4Label.Location = New System.Drawing.Point(23, 242)
        NcAd4Label.Name = "NcAd4Label"
        NcAd4Label.Size = New System.Drawing.Size(50, 19)
        NcAd4Label.TabIndex = 32
        NcAd4Label.Text = "Nc Ad4:"
        '
        'NcAd5Label
        '
        NcAd5Label.Location = New System.Drawing.Point(491, 130)
        NcAd5Label.Name = "NcAd5Label"
        NcAd5Label.Size = New System.Drawing.Size(50, 19)
        NcAd5Label.TabIndex = 34
        NcAd5Label.Text = "Nc Ad5:"
        '
        'NcAd6Label
        '
        NcAd6Label.Location = New System.Drawing.Point(491, 158)
        NcAd6Label.Name = "NcAd6Label"
        NcAd6Label.Size = New System.Drawing.Size(50, 19)
        NcAd6Label.TabIndex = 36
        NcAd6Label.Text = "Nc Ad6:"
        '
        'NcAd7Label
        '
        NcAd7Label.Location = New System.Drawing.Point(491, 186)
        NcAd7Label.Name = "NcAd7Label"
        NcAd7Label.Size = New System.Drawing.Size(50, 19)
        NcAd7Label.TabIndex = 38
        NcAd7Label.Text = "Nc Ad7:"
        '
        'NcAd8Label
        '
        NcAd8Label.Location = New System.Drawing.Point(491, 214)
        NcAd8Label.Name = "NcAd8Label"
        NcAd8Label.Size = New System.Drawing.Size(50, 19)
        NcAd8Label.TabIndex = 40
        NcAd8Label.Text = "Nc Ad8:"
        '
        'NcAd9Label
        '
        NcAd9Label.Location = New System.Drawing.Point(491, 242)
        NcAd9Label.Name = "NcAd9Label"
        NcAd9Label.Size = New System.Drawing.Size(50, 19)
        NcAd9Label.TabIndex = 42
        NcAd9Label.Text = "Nc Ad9:"
        '
        'NotesLabel
        '
        NotesLabel.Location = New System.Drawing.Point(23, 134)
        NotesLabel.Name = "NotesLabel"
        NotesLabel.Size = New System.Drawing.Size(42, 19)
        NotesLabel.TabIndex = 44
        NotesLabel.Text = "Notes:"
        '
        'ForAccountantLabel1
        '
        ForAccountantLabel1.CustomStyle = "stTitle"
        ForAccountantLabel1.Location = New System.Drawing.Point(23, 3)
        ForAccountantLabel1.Name = "ForAccountantLabel1"
        ForAccountantLabel1.Size = New System.Drawing.Size(138, 27)
        ForAccountantLabel1.TabIndex = 14
        ForAccountantLabel1.Text = "For Accountant"
        '
        'KryptonLabel1
        '
        KryptonLabel1.AutoSize = False
        KryptonLabel1.Location = New System.Drawing.Point(314, 36)
        KryptonLabel1.Name = "KryptonLabel1"
        KryptonLabel1.Size = New System.Drawing.Size(171, 19)
        KryptonLabel1.TabIndex = 20
        KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        KryptonLabel2.Location = New System.Drawing.Point(314, 64)
        KryptonLabel2.Name = "KryptonLabel2"
        KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        KryptonLabel2.TabIndex = 20
        KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        KryptonLabel3.Location = New System.Drawing.Point(314, 91)
        KryptonLabel3.Name = "KryptonLabel3"
        KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        KryptonLabel3.TabIndex = 20
        KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        KryptonLabel4.Location = New System.Drawing.Point(761, 130)
        KryptonLabel4.Name = "KryptonLabel4"
        KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        KryptonLabel4.TabIndex = 20
        KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        KryptonLabel5.AutoSize = False
        KryptonLabel5.Location = New System.Drawing.Point(314, 159)
        KryptonLabel5.Name = "KryptonLabel5"
        KryptonLabel5.Size = New System.Drawing.Size(158, 19)
        KryptonLabel5.TabIndex = 20
        KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        KryptonLabel6.AutoSize = False
        KryptonLabel6.Location = New System.Drawing.Point(314, 187)
        KryptonLabel6.Name = "KryptonLabel6"
        KryptonLabel6.Size = New System.Drawing.Size(158, 19)
        KryptonLabel6.TabIndex = 20
        KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        KryptonLabel7.AutoSize = False
        KryptonLabel7.Location = New System.Drawing.Point(314, 215)
        KryptonLabel7.Name = "KryptonLabel7"
        KryptonLabel7.Size = New System.Drawing.Size(158, 19)
        KryptonLabel7.TabIndex = 20
        KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        KryptonLabel8.AutoSize = False
        KryptonLabel8.Location = New System.Drawing.Point(314, 243)
        KryptonLabel8.Name = "KryptonLabel8"
        KryptonLabel8.Size = New System.Drawing.Size(158, 19)
        KryptonLabel8.TabIndex = 20
        KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        KryptonLabel9.Location = New System.Drawing.Point(761, 160)
        KryptonLabel9.Name = "KryptonLabel9"
        KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        KryptonLabel9.TabIndex = 20
        KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        KryptonLabel10.Location = New System.Drawing.Point(761, 188)
        KryptonLabel10.Name = "KryptonLabel10"
        KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        KryptonLabel10.TabIndex = 20
        KryptonLabel10.Text = "..."
        '
        'KryptonLabel11
        '
        KryptonLabel11.Location = New System.Drawing.Point(761, 215)
        KryptonLabel11.Name = "KryptonLabel11"
        KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        KryptonLabel11.TabIndex = 20
        KryptonLabel11.Text = "..."
        '
        'KryptonLabel12
        '
        KryptonLabel12.Location = New System.Drawing.Point(761, 243)
        KryptonLabel12.Name = "KryptonLabel12"
        KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        KryptonLabel12.TabIndex = 20
        KryptonLabel12.Text = "..."
        '
        'KryptonLabel13
        '
        KryptonLabel13.AutoSize = False
        KryptonLabel13.Location = New System.Drawing.Point(314, 131)
        KryptonLabel13.Name = "KryptonLabel13"
        KryptonLabel13.Size = New System.Drawing.Size(158, 19)
        KryptonLabel13.TabIndex = 20
        KryptonLabel13.Text = "..."
        '
        'KryptonLabel14
        '
        KryptonLabel14.Location = New System.Drawing.Point(309, 177)
        KryptonLabel14.Name = "KryptonLabel14"
        KryptonLabel14.Size = New System.Drawing.Size(18, 19)
        KryptonLabel14.TabIndex = 20
        KryptonLabel14.Text = "..."
        '
        'ADEBindingSource
        '
        Me.ADEBindingSource.DataSource = GetType(velvatix.BO.HR.ADE)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ADEBindingSource, True)
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "LineNo", True))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(182, 18)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 0
        '
        'ExpDateKryptonTextBox
        '
        Me.ExpDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "ExpDate", True))
        Me.ExpDateKryptonTextBox.Location = New System.Drawing.Point(182, 70)
        Me.ExpDateKryptonTextBox.Name = "ExpDateKryptonTextBox"
        Me.ExpDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExpDateKryptonTextBox.TabIndex = 1
        Me.ExpDateKryptonTextBox.Tag = ""
        '
        'ExpDocKryptonTextBox
        '
        Me.ExpDocKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "ExpDoc", True))
        Me.ExpDocKryptonTextBox.Location = New System.Drawing.Point(482, 70)
        Me.ExpDocKryptonTextBox.Name = "ExpDocKryptonTextBox"
        Me.ExpDocKryptonTextBox.Size = New System.Drawing.Size(249, 22)
        Me.ExpDocKryptonTextBox.TabIndex = 2
        '
        'PurposeOfExpKryptonTextBox
        '
        Me.PurposeOfExpKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "PurposeOfExp", True))
        Me.PurposeOfExpKryptonTextBox.Location = New System.Drawing.Point(182, 106)
        Me.PurposeOfExpKryptonTextBox.Name = "PurposeOfExpKryptonTextBox"
        Me.PurposeOfExpKryptonTextBox.Size = New System.Drawing.Size(549, 22)
        Me.PurposeOfExpKryptonTextBox.TabIndex = 3
        '
        'BudgetCodeKryptonTextBox
        '
        Me.BudgetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "BudgetCode", True))
        Me.BudgetCodeKryptonTextBox.Location = New System.Drawing.Point(182, 90)
        Me.BudgetCodeKryptonTextBox.Name = "BudgetCodeKryptonTextBox"
        Me.BudgetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BudgetCodeKryptonTextBox.TabIndex = 2
        '
        'TxnAmountKryptonTextBox
        '
        Me.TxnAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "TxnAmount", True))
        Me.TxnAmountKryptonTextBox.Location = New System.Drawing.Point(182, 203)
        Me.TxnAmountKryptonTextBox.Name = "TxnAmountKryptonTextBox"
        Me.TxnAmountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TxnAmountKryptonTextBox.TabIndex = 6
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "ConvCode", True))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(182, 175)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 5
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "Amount", True))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(182, 231)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AmountKryptonTextBox.TabIndex = 8
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "ConvRate", True))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(566, 203)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(165, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 7
        '
        'CrAccntKryptonTextBox
        '
        Me.CrAccntKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "CrAccnt", True))
        Me.CrAccntKryptonTextBox.Location = New System.Drawing.Point(182, 62)
        Me.CrAccntKryptonTextBox.Name = "CrAccntKryptonTextBox"
        Me.CrAccntKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CrAccntKryptonTextBox.TabIndex = 1
        '
        'DrAccntKryptonTextBox
        '
        Me.DrAccntKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "DrAccnt", True))
        Me.DrAccntKryptonTextBox.Location = New System.Drawing.Point(182, 34)
        Me.DrAccntKryptonTextBox.Name = "DrAccntKryptonTextBox"
        Me.DrAccntKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DrAccntKryptonTextBox.TabIndex = 0
        '
        'MemoAmtKryptonTextBox
        '
        Me.MemoAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "MemoAmt", True))
        Me.MemoAmtKryptonTextBox.Location = New System.Drawing.Point(566, 231)
        Me.MemoAmtKryptonTextBox.Name = "MemoAmtKryptonTextBox"
        Me.MemoAmtKryptonTextBox.Size = New System.Drawing.Size(165, 22)
        Me.MemoAmtKryptonTextBox.TabIndex = 9
        '
        'NcAd0KryptonTextBox
        '
        Me.NcAd0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd0", True))
        Me.NcAd0KryptonTextBox.Location = New System.Drawing.Point(182, 130)
        Me.NcAd0KryptonTextBox.Name = "NcAd0KryptonTextBox"
        Me.NcAd0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd0KryptonTextBox.TabIndex = 3
        '
        'NcAd1KryptonTextBox
        '
        Me.NcAd1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd1", True))
        Me.NcAd1KryptonTextBox.Location = New System.Drawing.Point(182, 158)
        Me.NcAd1KryptonTextBox.Name = "NcAd1KryptonTextBox"
        Me.NcAd1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd1KryptonTextBox.TabIndex = 4
        '
        'NcAd2KryptonTextBox
        '
        Me.NcAd2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd2", True))
        Me.NcAd2KryptonTextBox.Location = New System.Drawing.Point(182, 186)
        Me.NcAd2KryptonTextBox.Name = "NcAd2KryptonTextBox"
        Me.NcAd2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd2KryptonTextBox.TabIndex = 5
        '
        'NcAd3KryptonTextBox
        '
        Me.NcAd3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd3", True))
        Me.NcAd3KryptonTextBox.Location = New System.Drawing.Point(182, 214)
        Me.NcAd3KryptonTextBox.Name = "NcAd3KryptonTextBox"
        Me.NcAd3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd3KryptonTextBox.TabIndex = 6
        '
        'NcAd4KryptonTextBox
        '
        Me.NcAd4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd4", True))
        Me.NcAd4KryptonTextBox.Location = New System.Drawing.Point(182, 242)
        Me.NcAd4KryptonTextBox.Name = "NcAd4KryptonTextBox"
        Me.NcAd4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd4KryptonTextBox.TabIndex = 7
        '
        'NcAd5KryptonTextBox
        '
        Me.NcAd5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd5", True))
        Me.NcAd5KryptonTextBox.Location = New System.Drawing.Point(631, 130)
        Me.NcAd5KryptonTextBox.Name = "NcAd5KryptonTextBox"
        Me.NcAd5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd5KryptonTextBox.TabIndex = 8
        '
        'NcAd6KryptonTextBox
        '
        Me.NcAd6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd6", True))
        Me.NcAd6KryptonTextBox.Location = New System.Drawing.Point(631, 158)
        Me.NcAd6KryptonTextBox.Name = "NcAd6KryptonTextBox"
        Me.NcAd6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd6KryptonTextBox.TabIndex = 9
        '
        'NcAd7KryptonTextBox
        '
        Me.NcAd7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd7", True))
        Me.NcAd7KryptonTextBox.Location = New System.Drawing.Point(631, 186)
        Me.NcAd7KryptonTextBox.Name = "NcAd7KryptonTextBox"
        Me.NcAd7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd7KryptonTextBox.TabIndex = 10
        '
        'NcAd8KryptonTextBox
        '
        Me.NcAd8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd8", True))
        Me.NcAd8KryptonTextBox.Location = New System.Drawing.Point(631, 214)
        Me.NcAd8KryptonTextBox.Name = "NcAd8KryptonTextBox"
        Me.NcAd8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd8KryptonTextBox.TabIndex = 11
        '
        'NcAd9KryptonTextBox
        '
        Me.NcAd9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "NcAd9", True))
        Me.NcAd9KryptonTextBox.Location = New System.Drawing.Point(631, 242)
        Me.NcAd9KryptonTextBox.Name = "NcAd9KryptonTextBox"
        Me.NcAd9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcAd9KryptonTextBox.TabIndex = 12
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADEBindingSource, "Notes", True))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(182, 134)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(549, 22)
        Me.NotesKryptonTextBox.TabIndex = 4
        '
        'key
        '
        Me.key.Controls.Add(LineNoLabel)
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.key.Location = New System.Drawing.Point(0, 0)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(818, 53)
        Me.key.TabIndex = 0
        '
        'AccountantPanel
        '
        Me.AccountantPanel.AutoSize = True
        Me.AccountantPanel.BackColor = System.Drawing.Color.Transparent
        Me.AccountantPanel.Controls.Add(Me.QueryLink8)
        Me.AccountantPanel.Controls.Add(Me.QueryLink7)
        Me.AccountantPanel.Controls.Add(Me.QueryLink6)
        Me.AccountantPanel.Controls.Add(Me.QueryLink13)
        Me.AccountantPanel.Controls.Add(Me.QueryLink5)
        Me.AccountantPanel.Controls.Add(Me.QueryLink12)
        Me.AccountantPanel.Controls.Add(Me.QueryLink11)
        Me.AccountantPanel.Controls.Add(Me.QueryLink10)
        Me.AccountantPanel.Controls.Add(Me.QueryLink9)
        Me.AccountantPanel.Controls.Add(ForAccountantLabel1)
        Me.AccountantPanel.Controls.Add(Me.QueryLink4)
        Me.AccountantPanel.Controls.Add(Me.QueryLink3)
        Me.AccountantPanel.Controls.Add(Me.QueryLink2)
        Me.AccountantPanel.Controls.Add(Me.QueryLink1)
        Me.AccountantPanel.Controls.Add(NcAd9Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd9KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd8Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd8KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd7Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd7KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd6Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd6KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd5Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd5KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd4Label)
        Me.AccountantPanel.Controls.Add(Me.NcAd4KryptonTextBox)
        Me.AccountantPanel.Controls.Add(NcAd3Label)
        Me.AccountantPanel.Controls.Add(KryptonLabel8)
        Me.AccountantPanel.Controls.Add(Me.NcAd3KryptonTextBox)
        Me.AccountantPanel.Controls.Add(KryptonLabel7)
        Me.AccountantPanel.Controls.Add(NcAd2Label)
        Me.AccountantPanel.Controls.Add(KryptonLabel12)
        Me.AccountantPanel.Controls.Add(KryptonLabel6)
        Me.AccountantPanel.Controls.Add(KryptonLabel11)
        Me.AccountantPanel.Controls.Add(Me.NcAd2KryptonTextBox)
        Me.AccountantPanel.Controls.Add(KryptonLabel13)
        Me.AccountantPanel.Controls.Add(KryptonLabel10)
        Me.AccountantPanel.Controls.Add(KryptonLabel5)
        Me.AccountantPanel.Controls.Add(KryptonLabel9)
        Me.AccountantPanel.Controls.Add(NcAd1Label)
        Me.AccountantPanel.Controls.Add(KryptonLabel4)
        Me.AccountantPanel.Controls.Add(Me.NcAd1KryptonTextBox)
        Me.AccountantPanel.Controls.Add(KryptonLabel3)
        Me.AccountantPanel.Controls.Add(NcAd0Label)
        Me.AccountantPanel.Controls.Add(KryptonLabel2)
        Me.AccountantPanel.Controls.Add(Me.NcAd0KryptonTextBox)
        Me.AccountantPanel.Controls.Add(KryptonLabel1)
        Me.AccountantPanel.Controls.Add(DrAccntLabel)
        Me.AccountantPanel.Controls.Add(Me.DrAccntKryptonTextBox)
        Me.AccountantPanel.Controls.Add(CrAccntLabel)
        Me.AccountantPanel.Controls.Add(Me.CrAccntKryptonTextBox)
        Me.AccountantPanel.Controls.Add(BudgetCodeLabel)
        Me.AccountantPanel.Controls.Add(Me.BudgetCodeKryptonTextBox)
        Me.AccountantPanel.Location = New System.Drawing.Point(0, 265)
        Me.AccountantPanel.Name = "AccountantPanel"
        Me.AccountantPanel.Size = New System.Drawing.Size(815, 273)
        Me.AccountantPanel.TabIndex = 10
        '
        'QueryLink8
        '
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = KryptonLabel8
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = NcAd4Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcAd4KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(289, 241)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 44
        '
        'QueryLink7
        '
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = KryptonLabel7
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = NcAd3Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.NcAd3KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(289, 213)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 44
        '
        'QueryLink6
        '
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = KryptonLabel6
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = NcAd2Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcAd2KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(289, 185)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 44
        '
        'QueryLink13
        '
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = KryptonLabel13
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = NcAd0Label
        Me.QueryLink13.LinkSourceCode = ""
        Me.QueryLink13.LinkTextBox = Me.NcAd0KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(289, 129)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 44
        '
        'QueryLink5
        '
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = KryptonLabel5
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = NcAd1Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcAd1KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(289, 157)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 44
        '
        'QueryLink12
        '
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = KryptonLabel12
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = NcAd9Label
        Me.QueryLink12.LinkSourceCode = ""
        Me.QueryLink12.LinkTextBox = Me.NcAd9KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(736, 241)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink12.TabIndex = 44
        '
        'QueryLink11
        '
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = KryptonLabel11
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = NcAd8Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.NcAd8KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(736, 213)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 44
        '
        'QueryLink10
        '
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = KryptonLabel10
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = NcAd7Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcAd7KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(736, 186)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 44
        '
        'QueryLink9
        '
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = KryptonLabel9
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = NcAd6Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcAd6KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(736, 158)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 44
        '
        'QueryLink4
        '
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = KryptonLabel4
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = NcAd5Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcAd5KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(736, 128)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 44
        '
        'QueryLink3
        '
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = KryptonLabel3
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.BudgetCodeKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(289, 89)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 44
        '
        'QueryLink2
        '
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = KryptonLabel2
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CA"
        Me.QueryLink2.LinkTextBox = Me.CrAccntKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(289, 62)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 44
        '
        'QueryLink1
        '
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = KryptonLabel1
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.DrAccntKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(289, 34)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 44
        '
        'CalendarLink1
        '
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ExpDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(282, 70)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 49
        Me.CalendarLink1.TabStop = False
        '
        'QueryLink14
        '
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = KryptonLabel14
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "CN"
        Me.QueryLink14.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(284, 175)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink14.TabIndex = 44
        '
        'ADEUI
        '
        Me.Name = "ADEUI"
        Me.Size = New System.Drawing.Size(820, 626)
        CType(Me.ADEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ADEBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcAd0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MemoAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DrAccntKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CrAccntKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxnAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BudgetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurposeOfExpKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpDocKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExpDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents AccountantPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink

End Class
End Namespace
