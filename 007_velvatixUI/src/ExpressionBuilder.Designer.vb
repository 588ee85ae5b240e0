<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExpressionBuilder
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        components = New System.ComponentModel.Container
        Me.aPanel = New Gizmox.WebGUI.Forms.Panel
        Me.KryptonSplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer
        Me.SelectionList = New Gizmox.WebGUI.Forms.HeaderedPanel
        Me.Expression = New Gizmox.WebGUI.Forms.HeaderedPanel
        Me.ExpressionTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel
        Me.lbFieldName = New Gizmox.WebGUI.Forms.Label
        Me.UDOName = New Gizmox.WebGUI.Forms.TextBox
        Me.radNumber = New Gizmox.WebGUI.Forms.RadioButton
        Me.radDateType = New Gizmox.WebGUI.Forms.RadioButton
        Me.radText = New Gizmox.WebGUI.Forms.RadioButton
        Me.btnOK = New Gizmox.WebGUI.Forms.Button
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(components)
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView
        Me.aPanel.SuspendLayout()
        Me.SelectionList.SuspendLayout()
        Me.Expression.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'aPanel
        '
        Me.aPanel.Controls.Add(Me.KryptonSplitContainer1)
        Me.aPanel.Location = New System.Drawing.Point(0, 0)
        Me.aPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.aPanel.Name = "aPanel"
        Me.aPanel.Size = New System.Drawing.Size(1092, 476)
        Me.aPanel.TabIndex = 0
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KryptonSplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.KryptonSplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.None
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Vertical
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.SelectionList)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.AutoScroll = True
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.Expression)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(1092, 476)
        Me.KryptonSplitContainer1.SplitterDistance = 470
        Me.KryptonSplitContainer1.TabIndex = 0
        '
        'SelectionList
        '
        Me.SelectionList.Controls.Add(Me.ListView1)
        Me.SelectionList.CustomStyle = "HeaderedPanel"
        Me.SelectionList.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SelectionList.Location = New System.Drawing.Point(0, 0)
        Me.SelectionList.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SelectionList.Name = "SelectionList"
        Me.SelectionList.Size = New System.Drawing.Size(470, 476)
        Me.SelectionList.TabIndex = 3
        Me.SelectionList.Text = "Selectable Item"
        '
        'Expression
        '
        Me.Expression.Controls.Add(Me.ExpressionTextBox)
        Me.Expression.Controls.Add(Me.KryptonPanel1)
        Me.Expression.CustomStyle = "HeaderedPanel"
        Me.Expression.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Expression.DockPadding.All = 5
        Me.Expression.Location = New System.Drawing.Point(0, 0)
        Me.Expression.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Expression.Name = "Expression"
        Me.Expression.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Expression.Size = New System.Drawing.Size(618, 476)
        Me.Expression.TabIndex = 3
        Me.Expression.Text = "Expression"
        '
        'ExpressionTextBox
        '
        Me.ExpressionTextBox.AllowDrop = True
        Me.ExpressionTextBox.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ExpressionTextBox.Location = New System.Drawing.Point(5, 5)
        Me.ExpressionTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ExpressionTextBox.Multiline = True
        Me.ExpressionTextBox.Name = "ExpressionTextBox"
        Me.ExpressionTextBox.Size = New System.Drawing.Size(606, 361)
        Me.ExpressionTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(Me.lbFieldName)
        Me.KryptonPanel1.Controls.Add(Me.UDOName)
        Me.KryptonPanel1.Controls.Add(Me.radNumber)
        Me.KryptonPanel1.Controls.Add(Me.radDateType)
        Me.KryptonPanel1.Controls.Add(Me.radText)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(5, 366)
        Me.KryptonPanel1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(606, 103)
        Me.KryptonPanel1.TabIndex = 1
        '
        'lbFieldName
        '
        Me.lbFieldName.Location = New System.Drawing.Point(17, 18)
        Me.lbFieldName.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbFieldName.Name = "lbFieldName"
        Me.lbFieldName.Size = New System.Drawing.Size(100, 23)
        Me.lbFieldName.TabIndex = 4
        Me.lbFieldName.Text = "Field Name"
        '
        'UDOName
        '
        Me.UDOName.Location = New System.Drawing.Point(17, 49)
        Me.UDOName.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.UDOName.Name = "UDOName"
        Me.UDOName.Size = New System.Drawing.Size(100, 20)
        Me.UDOName.TabIndex = 3
        '
        'radNumber
        '
        Me.radNumber.Location = New System.Drawing.Point(271, 69)
        Me.radNumber.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.radNumber.Name = "radNumber"
        Me.radNumber.Size = New System.Drawing.Size(75, 23)
        Me.radNumber.TabIndex = 2
        Me.radNumber.Text = "Number"
        '
        'radDateType
        '
        Me.radDateType.Location = New System.Drawing.Point(271, 41)
        Me.radDateType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.radDateType.Name = "radDateType"
        Me.radDateType.Size = New System.Drawing.Size(54, 20)
        Me.radDateType.TabIndex = 2
        Me.radDateType.Text = "Date"
        '
        'radText
        '
        Me.radText.Checked = True
        Me.radText.Location = New System.Drawing.Point(271, 13)
        Me.radText.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.radText.Name = "radText"
        Me.radText.Size = New System.Drawing.Size(75, 23)
        Me.radText.TabIndex = 1
        Me.radText.Text = "Text"
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(474, 0)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(132, 103)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'ListView1
        '
        Me.ListView1.AutoGenerateColumns = True
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = False
        Me.ListView1.Size = New System.Drawing.Size(468, 474)
        Me.ListView1.TabIndex = 0
        '
        'ExpressionBuilder
        '
        Me.Controls.Add(Me.aPanel)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(1092, 476)
        Me.Text = "ExpressionBuilder"
        Me.aPanel.ResumeLayout(False)
        Me.SelectionList.ResumeLayout(False)
        Me.Expression.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents aPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonSplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents SelectionList As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents Expression As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbFieldName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UDOName As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents radNumber As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents radDateType As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents radText As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ExpressionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView
End Class
