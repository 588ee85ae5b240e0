Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRHUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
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
        Dim DepChargedLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim PrNoLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim DateRequestLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim DateRequiredLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim RequestedByLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim RequestedForLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim DeliverToLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim TelephoneLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim ReqTypeLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim BudgetCodeLabel As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr0Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr1Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr2Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr3Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr4Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr5Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr6Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr7Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr8Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim NcPr9Label As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Me.VendorCriteria1Label = New Gizmox.WebGUI.Forms.Label()
        Me.VendorCriteria2Label = New Gizmox.WebGUI.Forms.Label()
        Me.VendorCriteria3Label = New Gizmox.WebGUI.Forms.Label()
        Me.VendorCriteria4Label = New Gizmox.WebGUI.Forms.Label()
        Me.PRHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DepChargedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DateRequestKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DateRequiredKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequestedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequestedForKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DeliverToKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TelephoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BudgetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorCriteria1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorCriteria2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorCriteria3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorCriteria4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.ARLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PRHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.KryptonLabel13)
        Me.WP.Controls.Add(Me.ARLink)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(NcPr9Label)
        Me.WP.Controls.Add(Me.NcPr9KryptonTextBox)
        Me.WP.Controls.Add(NcPr8Label)
        Me.WP.Controls.Add(Me.NcPr8KryptonTextBox)
        Me.WP.Controls.Add(NcPr7Label)
        Me.WP.Controls.Add(Me.NcPr7KryptonTextBox)
        Me.WP.Controls.Add(NcPr6Label)
        Me.WP.Controls.Add(Me.NcPr6KryptonTextBox)
        Me.WP.Controls.Add(NcPr5Label)
        Me.WP.Controls.Add(Me.NcPr5KryptonTextBox)
        Me.WP.Controls.Add(NcPr4Label)
        Me.WP.Controls.Add(Me.NcPr4KryptonTextBox)
        Me.WP.Controls.Add(NcPr3Label)
        Me.WP.Controls.Add(Me.NcPr3KryptonTextBox)
        Me.WP.Controls.Add(NcPr2Label)
        Me.WP.Controls.Add(Me.NcPr2KryptonTextBox)
        Me.WP.Controls.Add(NcPr1Label)
        Me.WP.Controls.Add(Me.NcPr1KryptonTextBox)
        Me.WP.Controls.Add(NcPr0Label)
        Me.WP.Controls.Add(Me.NcPr0KryptonTextBox)
        Me.WP.Controls.Add(Me.VendorCriteria4Label)
        Me.WP.Controls.Add(Me.VendorCriteria4KryptonTextBox)
        Me.WP.Controls.Add(Me.VendorCriteria3Label)
        Me.WP.Controls.Add(Me.VendorCriteria3KryptonTextBox)
        Me.WP.Controls.Add(Me.VendorCriteria2Label)
        Me.WP.Controls.Add(Me.VendorCriteria2KryptonTextBox)
        Me.WP.Controls.Add(Me.VendorCriteria1Label)
        Me.WP.Controls.Add(Me.VendorCriteria1KryptonTextBox)
        Me.WP.Controls.Add(BudgetCodeLabel)
        Me.WP.Controls.Add(Me.BudgetCodeKryptonTextBox)
        Me.WP.Controls.Add(ReqTypeLabel)
        Me.WP.Controls.Add(TelephoneLabel)
        Me.WP.Controls.Add(Me.TelephoneKryptonTextBox)
        Me.WP.Controls.Add(DeliverToLabel)
        Me.WP.Controls.Add(Me.DeliverToKryptonTextBox)
        Me.WP.Controls.Add(RequestedForLabel)
        Me.WP.Controls.Add(Me.RequestedForKryptonTextBox)
        Me.WP.Controls.Add(RequestedByLabel)
        Me.WP.Controls.Add(Me.RequestedByKryptonTextBox)
        Me.WP.Controls.Add(DateRequiredLabel)
        Me.WP.Controls.Add(Me.DateRequiredKryptonTextBox)
        Me.WP.Controls.Add(DateRequestLabel)
        Me.WP.Controls.Add(Me.DateRequestKryptonTextBox)
        Me.WP.Controls.Add(PrNoLabel)
        Me.WP.Controls.Add(DepChargedLabel)
        Me.WP.Controls.Add(Me.DepChargedKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(974, 478)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(976, 560)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DepChargedLabel
        '
        DepChargedLabel.AutoSize = True
        DepChargedLabel.Location = New System.Drawing.Point(351, 15)
        DepChargedLabel.Name = "DepChargedLabel"
        DepChargedLabel.Size = New System.Drawing.Size(79, 19)
        DepChargedLabel.TabIndex = 0
        DepChargedLabel.Text = "Dep Charged:"
        '
        'PrNoLabel
        '
        PrNoLabel.AutoSize = True
        PrNoLabel.Location = New System.Drawing.Point(19, 15)
        PrNoLabel.Name = "PrNoLabel"
        PrNoLabel.Size = New System.Drawing.Size(41, 19)
        PrNoLabel.TabIndex = 2
        PrNoLabel.Text = "Pr No:"
        '
        'DateRequestLabel
        '
        DateRequestLabel.AutoSize = True
        DateRequestLabel.Location = New System.Drawing.Point(19, 71)
        DateRequestLabel.Name = "DateRequestLabel"
        DateRequestLabel.Size = New System.Drawing.Size(80, 19)
        DateRequestLabel.TabIndex = 4
        DateRequestLabel.Text = "Date Request:"
        '
        'DateRequiredLabel
        '
        DateRequiredLabel.AutoSize = True
        DateRequiredLabel.Location = New System.Drawing.Point(19, 99)
        DateRequiredLabel.Name = "DateRequiredLabel"
        DateRequiredLabel.Size = New System.Drawing.Size(84, 19)
        DateRequiredLabel.TabIndex = 6
        DateRequiredLabel.Text = "Date Required:"
        '
        'RequestedByLabel
        '
        RequestedByLabel.AutoSize = True
        RequestedByLabel.Location = New System.Drawing.Point(351, 43)
        RequestedByLabel.Name = "RequestedByLabel"
        RequestedByLabel.Size = New System.Drawing.Size(81, 19)
        RequestedByLabel.TabIndex = 8
        RequestedByLabel.Text = "Requested By:"
        '
        'RequestedForLabel
        '
        RequestedForLabel.AutoSize = True
        RequestedForLabel.Location = New System.Drawing.Point(351, 71)
        RequestedForLabel.Name = "RequestedForLabel"
        RequestedForLabel.Size = New System.Drawing.Size(85, 19)
        RequestedForLabel.TabIndex = 10
        RequestedForLabel.Text = "Requested For:"
        '
        'DeliverToLabel
        '
        DeliverToLabel.AutoSize = True
        DeliverToLabel.Location = New System.Drawing.Point(351, 99)
        DeliverToLabel.Name = "DeliverToLabel"
        DeliverToLabel.Size = New System.Drawing.Size(63, 19)
        DeliverToLabel.TabIndex = 12
        DeliverToLabel.Text = "Deliver To:"
        '
        'TelephoneLabel
        '
        TelephoneLabel.AutoSize = True
        TelephoneLabel.Location = New System.Drawing.Point(722, 44)
        TelephoneLabel.Name = "TelephoneLabel"
        TelephoneLabel.Size = New System.Drawing.Size(65, 19)
        TelephoneLabel.TabIndex = 14
        TelephoneLabel.Text = "Telephone:"
        '
        'ReqTypeLabel
        '
        ReqTypeLabel.AutoSize = True
        ReqTypeLabel.Location = New System.Drawing.Point(722, 15)
        ReqTypeLabel.Name = "ReqTypeLabel"
        ReqTypeLabel.Size = New System.Drawing.Size(59, 19)
        ReqTypeLabel.TabIndex = 16
        ReqTypeLabel.Text = "Req Type:"
        '
        'BudgetCodeLabel
        '
        BudgetCodeLabel.AutoSize = True
        BudgetCodeLabel.Location = New System.Drawing.Point(19, 150)
        BudgetCodeLabel.Name = "BudgetCodeLabel"
        BudgetCodeLabel.Size = New System.Drawing.Size(78, 19)
        BudgetCodeLabel.TabIndex = 18
        BudgetCodeLabel.Text = "Budget Code:"
        '
        'NcPr0Label
        '
        NcPr0Label.AutoSize = True
        NcPr0Label.Location = New System.Drawing.Point(19, 323)
        NcPr0Label.Name = "NcPr0Label"
        NcPr0Label.Size = New System.Drawing.Size(46, 19)
        NcPr0Label.TabIndex = 28
        NcPr0Label.Text = "Nc Pr0:"
        '
        'NcPr1Label
        '
        NcPr1Label.AutoSize = True
        NcPr1Label.Location = New System.Drawing.Point(19, 351)
        NcPr1Label.Name = "NcPr1Label"
        NcPr1Label.Size = New System.Drawing.Size(46, 19)
        NcPr1Label.TabIndex = 30
        NcPr1Label.Text = "Nc Pr1:"
        '
        'NcPr2Label
        '
        NcPr2Label.AutoSize = True
        NcPr2Label.Location = New System.Drawing.Point(19, 379)
        NcPr2Label.Name = "NcPr2Label"
        NcPr2Label.Size = New System.Drawing.Size(46, 19)
        NcPr2Label.TabIndex = 32
        NcPr2Label.Text = "Nc Pr2:"
        '
        'NcPr3Label
        '
        NcPr3Label.AutoSize = True
        NcPr3Label.Location = New System.Drawing.Point(19, 407)
        NcPr3Label.Name = "NcPr3Label"
        NcPr3Label.Size = New System.Drawing.Size(46, 19)
        NcPr3Label.TabIndex = 34
        NcPr3Label.Text = "Nc Pr3:"
        '
        'NcPr4Label
        '
        NcPr4Label.AutoSize = True
        NcPr4Label.Location = New System.Drawing.Point(19, 435)
        NcPr4Label.Name = "NcPr4Label"
        NcPr4Label.Size = New System.Drawing.Size(46, 19)
        NcPr4Label.TabIndex = 36
        NcPr4Label.Text = "Nc Pr4:"
        '
        'NcPr5Label
        '
        NcPr5Label.AutoSize = True
        NcPr5Label.Location = New System.Drawing.Point(512, 323)
        NcPr5Label.Name = "NcPr5Label"
        NcPr5Label.Size = New System.Drawing.Size(46, 19)
        NcPr5Label.TabIndex = 38
        NcPr5Label.Text = "Nc Pr5:"
        '
        'NcPr6Label
        '
        NcPr6Label.AutoSize = True
        NcPr6Label.Location = New System.Drawing.Point(512, 351)
        NcPr6Label.Name = "NcPr6Label"
        NcPr6Label.Size = New System.Drawing.Size(46, 19)
        NcPr6Label.TabIndex = 40
        NcPr6Label.Text = "Nc Pr6:"
        '
        'NcPr7Label
        '
        NcPr7Label.AutoSize = True
        NcPr7Label.Location = New System.Drawing.Point(512, 379)
        NcPr7Label.Name = "NcPr7Label"
        NcPr7Label.Size = New System.Drawing.Size(46, 19)
        NcPr7Label.TabIndex = 42
        NcPr7Label.Text = "Nc Pr7:"
        '
        'NcPr8Label
        '
        NcPr8Label.AutoSize = True
        NcPr8Label.Location = New System.Drawing.Point(512, 407)
        NcPr8Label.Name = "NcPr8Label"
        NcPr8Label.Size = New System.Drawing.Size(46, 19)
        NcPr8Label.TabIndex = 44
        NcPr8Label.Text = "Nc Pr8:"
        '
        'NcPr9Label
        '
        NcPr9Label.AutoSize = True
        NcPr9Label.Location = New System.Drawing.Point(512, 435)
        NcPr9Label.Name = "NcPr9Label"
        NcPr9Label.Size = New System.Drawing.Size(46, 19)
        NcPr9Label.TabIndex = 46
        NcPr9Label.Text = "Nc Pr9:"
        '
        'VendorCriteria1Label
        '
        Me.VendorCriteria1Label.AutoSize = True
        Me.VendorCriteria1Label.Location = New System.Drawing.Point(19, 191)
        Me.VendorCriteria1Label.Name = "VendorCriteria1Label"
        Me.VendorCriteria1Label.Size = New System.Drawing.Size(94, 19)
        Me.VendorCriteria1Label.TabIndex = 20
        Me.VendorCriteria1Label.Text = "Vendor Criteria1:"
        '
        'VendorCriteria2Label
        '
        Me.VendorCriteria2Label.AutoSize = True
        Me.VendorCriteria2Label.Location = New System.Drawing.Point(19, 219)
        Me.VendorCriteria2Label.Name = "VendorCriteria2Label"
        Me.VendorCriteria2Label.Size = New System.Drawing.Size(94, 19)
        Me.VendorCriteria2Label.TabIndex = 22
        Me.VendorCriteria2Label.Text = "Vendor Criteria2:"
        '
        'VendorCriteria3Label
        '
        Me.VendorCriteria3Label.AutoSize = True
        Me.VendorCriteria3Label.Location = New System.Drawing.Point(19, 247)
        Me.VendorCriteria3Label.Name = "VendorCriteria3Label"
        Me.VendorCriteria3Label.Size = New System.Drawing.Size(94, 19)
        Me.VendorCriteria3Label.TabIndex = 24
        Me.VendorCriteria3Label.Text = "Vendor Criteria3:"
        '
        'VendorCriteria4Label
        '
        Me.VendorCriteria4Label.AutoSize = True
        Me.VendorCriteria4Label.Location = New System.Drawing.Point(19, 275)
        Me.VendorCriteria4Label.Name = "VendorCriteria4Label"
        Me.VendorCriteria4Label.Size = New System.Drawing.Size(94, 19)
        Me.VendorCriteria4Label.TabIndex = 26
        Me.VendorCriteria4Label.Text = "Vendor Criteria4:"
        '
        'PRHBindingSource
        '
        Me.PRHBindingSource.DataSource = GetType(Global.velvatix.BO.PO.PRH)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.PRHBindingSource, True)
        '
        'DepChargedKryptonTextBox
        '
        Me.DepChargedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "DepCharged", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DepChargedKryptonTextBox.Location = New System.Drawing.Point(479, 15)
        Me.DepChargedKryptonTextBox.Name = "DepChargedKryptonTextBox"
        Me.DepChargedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DepChargedKryptonTextBox.TabIndex = 3
        '
        'PrNoKryptonTextBox
        '
        Me.PrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "PrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.PrNoKryptonTextBox.Location = New System.Drawing.Point(12, 5)
        Me.PrNoKryptonTextBox.Name = "PrNoKryptonTextBox"
        Me.PrNoKryptonTextBox.Size = New System.Drawing.Size(138, 26)
        Me.PrNoKryptonTextBox.TabIndex = 0
        '
        'DateRequestKryptonTextBox
        '
        Me.DateRequestKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "DateRequest", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DateRequestKryptonTextBox.Location = New System.Drawing.Point(160, 71)
        Me.DateRequestKryptonTextBox.Name = "DateRequestKryptonTextBox"
        Me.DateRequestKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DateRequestKryptonTextBox.TabIndex = 1
        Me.DateRequestKryptonTextBox.Tag = ""
        '
        'DateRequiredKryptonTextBox
        '
        Me.DateRequiredKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "DateRequired", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DateRequiredKryptonTextBox.Location = New System.Drawing.Point(160, 99)
        Me.DateRequiredKryptonTextBox.Name = "DateRequiredKryptonTextBox"
        Me.DateRequiredKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DateRequiredKryptonTextBox.TabIndex = 2
        Me.DateRequiredKryptonTextBox.Tag = ""
        '
        'RequestedByKryptonTextBox
        '
        Me.RequestedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "RequestedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RequestedByKryptonTextBox.Location = New System.Drawing.Point(479, 43)
        Me.RequestedByKryptonTextBox.Name = "RequestedByKryptonTextBox"
        Me.RequestedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RequestedByKryptonTextBox.TabIndex = 4
        '
        'RequestedForKryptonTextBox
        '
        Me.RequestedForKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "RequestedFor", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RequestedForKryptonTextBox.Location = New System.Drawing.Point(479, 71)
        Me.RequestedForKryptonTextBox.Name = "RequestedForKryptonTextBox"
        Me.RequestedForKryptonTextBox.Size = New System.Drawing.Size(460, 22)
        Me.RequestedForKryptonTextBox.TabIndex = 6
        '
        'DeliverToKryptonTextBox
        '
        Me.DeliverToKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "DeliverTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DeliverToKryptonTextBox.Location = New System.Drawing.Point(479, 99)
        Me.DeliverToKryptonTextBox.Name = "DeliverToKryptonTextBox"
        Me.DeliverToKryptonTextBox.Size = New System.Drawing.Size(460, 22)
        Me.DeliverToKryptonTextBox.TabIndex = 7
        '
        'TelephoneKryptonTextBox
        '
        Me.TelephoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "Telephone", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TelephoneKryptonTextBox.Location = New System.Drawing.Point(811, 43)
        Me.TelephoneKryptonTextBox.Name = "TelephoneKryptonTextBox"
        Me.TelephoneKryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.TelephoneKryptonTextBox.TabIndex = 5
        '
        'ReqTypeKryptonTextBox
        '
        Me.ReqTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "ReqType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqTypeKryptonTextBox.Location = New System.Drawing.Point(28, 6)
        Me.ReqTypeKryptonTextBox.Name = "ReqTypeKryptonTextBox"
        Me.ReqTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReqTypeKryptonTextBox.TabIndex = 17
        '
        'BudgetCodeKryptonTextBox
        '
        Me.BudgetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "BudgetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetCodeKryptonTextBox.Location = New System.Drawing.Point(160, 150)
        Me.BudgetCodeKryptonTextBox.Name = "BudgetCodeKryptonTextBox"
        Me.BudgetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BudgetCodeKryptonTextBox.TabIndex = 8
        '
        'VendorCriteria1KryptonTextBox
        '
        Me.VendorCriteria1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "VendorCriteria1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorCriteria1KryptonTextBox.Location = New System.Drawing.Point(160, 191)
        Me.VendorCriteria1KryptonTextBox.Name = "VendorCriteria1KryptonTextBox"
        Me.VendorCriteria1KryptonTextBox.Size = New System.Drawing.Size(779, 22)
        Me.VendorCriteria1KryptonTextBox.TabIndex = 9
        '
        'VendorCriteria2KryptonTextBox
        '
        Me.VendorCriteria2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "VendorCriteria2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorCriteria2KryptonTextBox.Location = New System.Drawing.Point(160, 219)
        Me.VendorCriteria2KryptonTextBox.Name = "VendorCriteria2KryptonTextBox"
        Me.VendorCriteria2KryptonTextBox.Size = New System.Drawing.Size(779, 22)
        Me.VendorCriteria2KryptonTextBox.TabIndex = 10
        '
        'VendorCriteria3KryptonTextBox
        '
        Me.VendorCriteria3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "VendorCriteria3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorCriteria3KryptonTextBox.Location = New System.Drawing.Point(160, 247)
        Me.VendorCriteria3KryptonTextBox.Name = "VendorCriteria3KryptonTextBox"
        Me.VendorCriteria3KryptonTextBox.Size = New System.Drawing.Size(779, 22)
        Me.VendorCriteria3KryptonTextBox.TabIndex = 11
        '
        'VendorCriteria4KryptonTextBox
        '
        Me.VendorCriteria4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "VendorCriteria4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorCriteria4KryptonTextBox.Location = New System.Drawing.Point(160, 275)
        Me.VendorCriteria4KryptonTextBox.Name = "VendorCriteria4KryptonTextBox"
        Me.VendorCriteria4KryptonTextBox.Size = New System.Drawing.Size(779, 22)
        Me.VendorCriteria4KryptonTextBox.TabIndex = 12
        '
        'NcPr0KryptonTextBox
        '
        Me.NcPr0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr0KryptonTextBox.Location = New System.Drawing.Point(160, 323)
        Me.NcPr0KryptonTextBox.Name = "NcPr0KryptonTextBox"
        Me.NcPr0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr0KryptonTextBox.TabIndex = 13
        '
        'NcPr1KryptonTextBox
        '
        Me.NcPr1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr1KryptonTextBox.Location = New System.Drawing.Point(160, 351)
        Me.NcPr1KryptonTextBox.Name = "NcPr1KryptonTextBox"
        Me.NcPr1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr1KryptonTextBox.TabIndex = 14
        '
        'NcPr2KryptonTextBox
        '
        Me.NcPr2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr2KryptonTextBox.Location = New System.Drawing.Point(160, 379)
        Me.NcPr2KryptonTextBox.Name = "NcPr2KryptonTextBox"
        Me.NcPr2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr2KryptonTextBox.TabIndex = 15
        '
        'NcPr3KryptonTextBox
        '
        Me.NcPr3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr3KryptonTextBox.Location = New System.Drawing.Point(160, 407)
        Me.NcPr3KryptonTextBox.Name = "NcPr3KryptonTextBox"
        Me.NcPr3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr3KryptonTextBox.TabIndex = 16
        '
        'NcPr4KryptonTextBox
        '
        Me.NcPr4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr4KryptonTextBox.Location = New System.Drawing.Point(160, 435)
        Me.NcPr4KryptonTextBox.Name = "NcPr4KryptonTextBox"
        Me.NcPr4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr4KryptonTextBox.TabIndex = 17
        '
        'NcPr5KryptonTextBox
        '
        Me.NcPr5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr5KryptonTextBox.Location = New System.Drawing.Point(645, 323)
        Me.NcPr5KryptonTextBox.Name = "NcPr5KryptonTextBox"
        Me.NcPr5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr5KryptonTextBox.TabIndex = 18
        '
        'NcPr6KryptonTextBox
        '
        Me.NcPr6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr6KryptonTextBox.Location = New System.Drawing.Point(645, 351)
        Me.NcPr6KryptonTextBox.Name = "NcPr6KryptonTextBox"
        Me.NcPr6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr6KryptonTextBox.TabIndex = 19
        '
        'NcPr7KryptonTextBox
        '
        Me.NcPr7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr7KryptonTextBox.Location = New System.Drawing.Point(645, 379)
        Me.NcPr7KryptonTextBox.Name = "NcPr7KryptonTextBox"
        Me.NcPr7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr7KryptonTextBox.TabIndex = 20
        '
        'NcPr8KryptonTextBox
        '
        Me.NcPr8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr8KryptonTextBox.Location = New System.Drawing.Point(645, 407)
        Me.NcPr8KryptonTextBox.Name = "NcPr8KryptonTextBox"
        Me.NcPr8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr8KryptonTextBox.TabIndex = 21
        '
        'NcPr9KryptonTextBox
        '
        Me.NcPr9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRHBindingSource, "NcPr9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr9KryptonTextBox.Location = New System.Drawing.Point(645, 435)
        Me.NcPr9KryptonTextBox.Name = "NcPr9KryptonTextBox"
        Me.NcPr9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr9KryptonTextBox.TabIndex = 22
        '
        'key
        '
        Me.key.Controls.Add(Me.PrNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(148, 8)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(170, 45)
        Me.key.TabIndex = 0
        '
        'CalendarLink1
        '
        CType(Me.CalendarLink1, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DateRequestKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(260, 71)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 87
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        CType(Me.CalendarLink2, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.DateRequiredKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(260, 99)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 88
        Me.CalendarLink2.TabStop = False
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        CType(Me.ARLink, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.KryptonLabel1
        Me.ARLink.DescriptionTextBox = Nothing
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "EMP"
        Me.ARLink.LinkTextBox = Me.RequestedByKryptonTextBox
        Me.ARLink.Location = New System.Drawing.Point(582, 43)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Analysis Code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 89
        Me.ARLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(603, 42)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(105, 22)
        Me.KryptonLabel1.TabIndex = 90
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        CType(Me.QueryLink1, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = NcPr0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.NcPr0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(267, 325)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 91
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel2.Location = New System.Drawing.Point(291, 325)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(185, 22)
        Me.KryptonLabel2.TabIndex = 92
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        CType(Me.QueryLink2, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = NcPr1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.NcPr1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(267, 354)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Analysis Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 93
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel3.Location = New System.Drawing.Point(291, 354)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(185, 22)
        Me.KryptonLabel3.TabIndex = 94
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        CType(Me.QueryLink3, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = NcPr2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.NcPr2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(267, 379)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 95
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel4.Location = New System.Drawing.Point(291, 379)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(185, 22)
        Me.KryptonLabel4.TabIndex = 96
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        CType(Me.QueryLink4, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = NcPr3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcPr3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(267, 409)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 97
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel5.Location = New System.Drawing.Point(291, 409)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(185, 22)
        Me.KryptonLabel5.TabIndex = 98
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        CType(Me.QueryLink5, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = NcPr4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcPr4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(267, 437)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink5.TabIndex = 99
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel6.Location = New System.Drawing.Point(291, 437)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(185, 22)
        Me.KryptonLabel6.TabIndex = 100
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        CType(Me.QueryLink6, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = NcPr5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcPr5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(752, 325)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink6.TabIndex = 101
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel7.Location = New System.Drawing.Point(776, 325)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel7.TabIndex = 102
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        CType(Me.QueryLink7, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = NcPr6Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.NcPr6KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(752, 354)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink7.TabIndex = 103
        Me.QueryLink7.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel8.Location = New System.Drawing.Point(776, 354)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel8.TabIndex = 104
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        CType(Me.QueryLink8, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = NcPr7Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcPr7KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(752, 379)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink8.TabIndex = 105
        Me.QueryLink8.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel9.Location = New System.Drawing.Point(774, 379)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel9.TabIndex = 106
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        CType(Me.QueryLink9, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = NcPr8Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcPr8KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(752, 409)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink9.TabIndex = 107
        Me.QueryLink9.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel10.Location = New System.Drawing.Point(774, 409)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel10.TabIndex = 108
        Me.KryptonLabel10.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        CType(Me.QueryLink10, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = NcPr9Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcPr9KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(752, 435)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink10.TabIndex = 109
        Me.QueryLink10.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel11.Location = New System.Drawing.Point(776, 435)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel11.TabIndex = 110
        Me.KryptonLabel11.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        CType(Me.QueryLink11, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.BudgetCodeKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(267, 150)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Budget Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink11.TabIndex = 111
        Me.QueryLink11.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel12.Location = New System.Drawing.Point(291, 150)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(163, 22)
        Me.KryptonLabel12.TabIndex = 112
        Me.KryptonLabel12.Text = "..."
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.ReqTypeKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(811, 6)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(150, 31)
        Me.readonly1.TabIndex = 113
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel13.Location = New System.Drawing.Point(603, 14)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(105, 22)
        Me.KryptonLabel13.TabIndex = 90
        Me.KryptonLabel13.Text = "..."
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoSize = True
        CType(Me.QueryLink12, Gizmox.WebGUI.Forms.ContainerControl).AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.KryptonLabel13
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.DepChargedKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(582, 15)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = "Select Department Code"
        Me.QueryLink12.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink12.TabIndex = 89
        Me.QueryLink12.TabStop = False
        '
        'PRHUI
        '
        Me.Size = New System.Drawing.Size(976, 560)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PRHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DepChargedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PRHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents TelephoneKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DeliverToKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequestedForKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequestedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DateRequiredKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DateRequestKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorCriteria4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorCriteria3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorCriteria2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorCriteria1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BudgetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VendorCriteria4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VendorCriteria3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VendorCriteria2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VendorCriteria1Label As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
