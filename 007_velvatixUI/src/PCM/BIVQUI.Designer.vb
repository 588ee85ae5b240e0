Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BIVQUI
    Inherits UISheetDGV

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the W2 Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the W2 Form Designer
    'It can be modified using the W2 Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TotalLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WbsCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.PaymentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EstimatedFinalCostLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VOWDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CommitmentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BudgetLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PaymentTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EFC = New Gizmox.WebGUI.Forms.TextBox()
        Me.VOWD = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommitmentTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BudgetTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WbsNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WBIInfoBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WbsCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.readonly1.SuspendLayout()
        CType(Me.WBIInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridEX1
        '
        Me.GridEX1.Location = New System.Drawing.Point(0, 99)
        Me.GridEX1.RowTemplate.Height = 26
        Me.GridEX1.Size = New System.Drawing.Size(898, 543)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.readonly1)
        Me.Panel1.Controls.SetChildIndex(Me.readonly1, 0)
        Me.Panel1.Controls.SetChildIndex(Me.GridEX1, 0)
        '
        'TotalLabel1
        '
        Me.TotalLabel1.CustomStyle = "stTitle"
        Me.TotalLabel1.Location = New System.Drawing.Point(17, 57)
        Me.TotalLabel1.Name = "TotalLabel1"
        Me.TotalLabel1.Size = New System.Drawing.Size(65, 30)
        Me.TotalLabel1.TabIndex = 3
        Me.TotalLabel1.Text = "Total"
        '
        'WbsCodeLabel
        '
        Me.WbsCodeLabel.Location = New System.Drawing.Point(17, 7)
        Me.WbsCodeLabel.Name = "WbsCodeLabel"
        Me.WbsCodeLabel.Size = New System.Drawing.Size(82, 20)
        Me.WbsCodeLabel.TabIndex = 0
        Me.WbsCodeLabel.Text = "Wbs Code:"
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.PaymentLabel)
        Me.readonly1.Controls.Add(Me.EstimatedFinalCostLabel)
        Me.readonly1.Controls.Add(Me.VOWDLabel)
        Me.readonly1.Controls.Add(Me.CommitmentLabel)
        Me.readonly1.Controls.Add(Me.BudgetLabel)
        Me.readonly1.Controls.Add(Me.PaymentTextBox)
        Me.readonly1.Controls.Add(Me.EFC)
        Me.readonly1.Controls.Add(Me.VOWD)
        Me.readonly1.Controls.Add(Me.CommitmentTextBox)
        Me.readonly1.Controls.Add(Me.BudgetTextBox)
        Me.readonly1.Controls.Add(Me.TotalLabel1)
        Me.readonly1.Controls.Add(Me.WbsNameKryptonTextBox)
        Me.readonly1.Controls.Add(Me.WbsCodeLabel)
        Me.readonly1.Controls.Add(Me.WbsCodeKryptonTextBox)
        Me.readonly1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.readonly1.Location = New System.Drawing.Point(0, 0)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(898, 99)
        Me.readonly1.TabIndex = 2
        '
        'PaymentLabel
        '
        Me.PaymentLabel.CustomStyle = "stTitle"
        Me.PaymentLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PaymentLabel.Location = New System.Drawing.Point(586, 34)
        Me.PaymentLabel.Name = "PaymentLabel"
        Me.PaymentLabel.Size = New System.Drawing.Size(72, 26)
        Me.PaymentLabel.TabIndex = 8
        Me.PaymentLabel.Text = "Payment"
        '
        'EstimatedFinalCostLabel
        '
        Me.EstimatedFinalCostLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.EstimatedFinalCostLabel.Location = New System.Drawing.Point(726, 34)
        Me.EstimatedFinalCostLabel.Name = "EstimatedFinalCostLabel"
        Me.EstimatedFinalCostLabel.Size = New System.Drawing.Size(152, 26)
        Me.EstimatedFinalCostLabel.TabIndex = 8
        Me.EstimatedFinalCostLabel.Text = "Estimated Final Cost"
        '
        'VOWDLabel
        '
        Me.VOWDLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.VOWDLabel.Location = New System.Drawing.Point(438, 34)
        Me.VOWDLabel.Name = "VOWDLabel"
        Me.VOWDLabel.Size = New System.Drawing.Size(59, 26)
        Me.VOWDLabel.TabIndex = 8
        Me.VOWDLabel.Text = "VOWD"
        '
        'CommitmentLabel
        '
        Me.CommitmentLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CommitmentLabel.Location = New System.Drawing.Point(287, 34)
        Me.CommitmentLabel.Name = "CommitmentLabel"
        Me.CommitmentLabel.Size = New System.Drawing.Size(98, 26)
        Me.CommitmentLabel.TabIndex = 8
        Me.CommitmentLabel.Text = "Commitment"
        '
        'BudgetLabel
        '
        Me.BudgetLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BudgetLabel.Location = New System.Drawing.Point(138, 34)
        Me.BudgetLabel.Name = "BudgetLabel"
        Me.BudgetLabel.Size = New System.Drawing.Size(61, 26)
        Me.BudgetLabel.TabIndex = 8
        Me.BudgetLabel.Text = "Budget"
        '
        'PaymentTextBox
        '
        Me.PaymentTextBox.Location = New System.Drawing.Point(586, 64)
        Me.PaymentTextBox.Name = "PaymentTextBox"
        Me.PaymentTextBox.Size = New System.Drawing.Size(142, 23)
        Me.PaymentTextBox.TabIndex = 7
        Me.PaymentTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'EFC
        '
        Me.EFC.Location = New System.Drawing.Point(734, 64)
        Me.EFC.Name = "EFC"
        Me.EFC.Size = New System.Drawing.Size(142, 23)
        Me.EFC.TabIndex = 7
        Me.EFC.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'VOWD
        '
        Me.VOWD.Location = New System.Drawing.Point(438, 64)
        Me.VOWD.Name = "VOWD"
        Me.VOWD.Size = New System.Drawing.Size(142, 23)
        Me.VOWD.TabIndex = 7
        Me.VOWD.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'CommitmentTextBox
        '
        Me.CommitmentTextBox.Location = New System.Drawing.Point(287, 64)
        Me.CommitmentTextBox.Name = "CommitmentTextBox"
        Me.CommitmentTextBox.Size = New System.Drawing.Size(142, 23)
        Me.CommitmentTextBox.TabIndex = 7
        Me.CommitmentTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'BudgetTextBox
        '
        Me.BudgetTextBox.Location = New System.Drawing.Point(136, 64)
        Me.BudgetTextBox.Name = "BudgetTextBox"
        Me.BudgetTextBox.Size = New System.Drawing.Size(142, 23)
        Me.BudgetTextBox.TabIndex = 7
        Me.BudgetTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'WbsNameKryptonTextBox
        '
        Me.WbsNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIInfoBindingSource, "WbsName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsNameKryptonTextBox.Location = New System.Drawing.Point(242, 7)
        Me.WbsNameKryptonTextBox.Name = "WbsNameKryptonTextBox"
        Me.WbsNameKryptonTextBox.Size = New System.Drawing.Size(634, 23)
        Me.WbsNameKryptonTextBox.TabIndex = 3
        '
        'WBIInfoBindingSource
        '
        Me.WBIInfoBindingSource.DataSource = GetType(velvatix.BO.PCM.WBIInfo)
        '
        'WbsCodeKryptonTextBox
        '
        Me.WbsCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WBIInfoBindingSource, "WbsCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WbsCodeKryptonTextBox.Location = New System.Drawing.Point(136, 7)
        Me.WbsCodeKryptonTextBox.Name = "WbsCodeKryptonTextBox"
        Me.WbsCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WbsCodeKryptonTextBox.TabIndex = 1
        '
        'BIVQUI
        '
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        CType(Me.WBIInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents WbsNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WBIInfoBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents WbsCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommitmentTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BudgetTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EFC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VOWD As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EstimatedFinalCostLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VOWDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CommitmentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BudgetLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymentTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TotalLabel1 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
