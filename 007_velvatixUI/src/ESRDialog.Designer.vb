<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ESRDialog
    Inherits Gizmox.WebGUI.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ESRDialog))
        Me.ExtDescriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn6Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.ExtDescriptn6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ESRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ExtDescriptn5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.ESRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExtDescriptn1Label
        '
        Me.ExtDescriptn1Label.Location = New System.Drawing.Point(12, 35)
        Me.ExtDescriptn1Label.Name = "ExtDescriptn1Label"
        Me.ExtDescriptn1Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn1Label.TabIndex = 40
        Me.ExtDescriptn1Label.Text = "Ext Descriptn1:"
        '
        'ExtDescriptn2Label
        '
        Me.ExtDescriptn2Label.Location = New System.Drawing.Point(12, 73)
        Me.ExtDescriptn2Label.Name = "ExtDescriptn2Label"
        Me.ExtDescriptn2Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn2Label.TabIndex = 41
        Me.ExtDescriptn2Label.Text = "Ext Descriptn2:"
        '
        'ExtDescriptn3Label
        '
        Me.ExtDescriptn3Label.Location = New System.Drawing.Point(12, 111)
        Me.ExtDescriptn3Label.Name = "ExtDescriptn3Label"
        Me.ExtDescriptn3Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn3Label.TabIndex = 42
        Me.ExtDescriptn3Label.Text = "Ext Descriptn3:"
        '
        'ExtDescriptn4Label
        '
        Me.ExtDescriptn4Label.Location = New System.Drawing.Point(12, 149)
        Me.ExtDescriptn4Label.Name = "ExtDescriptn4Label"
        Me.ExtDescriptn4Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn4Label.TabIndex = 43
        Me.ExtDescriptn4Label.Text = "Ext Descriptn4:"
        '
        'ExtDescriptn5Label
        '
        Me.ExtDescriptn5Label.Location = New System.Drawing.Point(12, 187)
        Me.ExtDescriptn5Label.Name = "ExtDescriptn5Label"
        Me.ExtDescriptn5Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn5Label.TabIndex = 44
        Me.ExtDescriptn5Label.Text = "Ext Descriptn5:"
        '
        'ExtDescriptn6Label
        '
        Me.ExtDescriptn6Label.Location = New System.Drawing.Point(12, 225)
        Me.ExtDescriptn6Label.Name = "ExtDescriptn6Label"
        Me.ExtDescriptn6Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn6Label.TabIndex = 45
        Me.ExtDescriptn6Label.Text = "Ext Descriptn6:"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn6Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn6KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn5Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn5KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn4Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn4KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn3Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn3KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn2Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn2KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn1Label)
        Me.KryptonPanel.Controls.Add(Me.ExtDescriptn1KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel.Controls.Add(Me.btnCancel)
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(616, 342)
        Me.KryptonPanel.TabIndex = 0
        '
        'ExtDescriptn6KryptonTextBox
        '
        Me.ExtDescriptn6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn6KryptonTextBox.Location = New System.Drawing.Point(282, 222)
        Me.ExtDescriptn6KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn6KryptonTextBox.Name = "ExtDescriptn6KryptonTextBox"
        Me.ExtDescriptn6KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn6KryptonTextBox.TabIndex = 5
        Me.ExtDescriptn6KryptonTextBox.WordWrap = False
        '
        'ESRBindingSource
        '
        Me.ESRBindingSource.DataSource = GetType(velvatix.BO.LA.ESR)
        '
        'ExtDescriptn5KryptonTextBox
        '
        Me.ExtDescriptn5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn5KryptonTextBox.Location = New System.Drawing.Point(282, 184)
        Me.ExtDescriptn5KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn5KryptonTextBox.Name = "ExtDescriptn5KryptonTextBox"
        Me.ExtDescriptn5KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn5KryptonTextBox.TabIndex = 4
        Me.ExtDescriptn5KryptonTextBox.WordWrap = False
        '
        'ExtDescriptn4KryptonTextBox
        '
        Me.ExtDescriptn4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnPropertyChanged, resources.GetObject("ExtDescriptn4KryptonTextBox.DataBindings")))
        Me.ExtDescriptn4KryptonTextBox.Location = New System.Drawing.Point(282, 146)
        Me.ExtDescriptn4KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn4KryptonTextBox.Name = "ExtDescriptn4KryptonTextBox"
        Me.ExtDescriptn4KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn4KryptonTextBox.TabIndex = 3
        Me.ExtDescriptn4KryptonTextBox.WordWrap = False
        '
        'ExtDescriptn3KryptonTextBox
        '
        Me.ExtDescriptn3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn3KryptonTextBox.Location = New System.Drawing.Point(282, 108)
        Me.ExtDescriptn3KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn3KryptonTextBox.Name = "ExtDescriptn3KryptonTextBox"
        Me.ExtDescriptn3KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn3KryptonTextBox.TabIndex = 2
        Me.ExtDescriptn3KryptonTextBox.WordWrap = False
        '
        'ExtDescriptn2KryptonTextBox
        '
        Me.ExtDescriptn2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn2KryptonTextBox.Location = New System.Drawing.Point(282, 70)
        Me.ExtDescriptn2KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn2KryptonTextBox.Name = "ExtDescriptn2KryptonTextBox"
        Me.ExtDescriptn2KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn2KryptonTextBox.TabIndex = 1
        Me.ExtDescriptn2KryptonTextBox.WordWrap = False
        '
        'ExtDescriptn1KryptonTextBox
        '
        Me.ExtDescriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn1KryptonTextBox.Location = New System.Drawing.Point(282, 32)
        Me.ExtDescriptn1KryptonTextBox.MaxLength = 40
        Me.ExtDescriptn1KryptonTextBox.Name = "ExtDescriptn1KryptonTextBox"
        Me.ExtDescriptn1KryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.ExtDescriptn1KryptonTextBox.TabIndex = 0
        Me.ExtDescriptn1KryptonTextBox.WordWrap = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 320)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(616, 22)
        Me.StatusStrip1.TabIndex = 40
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(282, 268)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(130, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnSave.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(462, 268)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(130, 32)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'ESRDialog
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.Size = New System.Drawing.Size(616, 342)
        Me.Text = "Extended Description"
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.ESRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ExtDescriptn6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ESRBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ExtDescriptn5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn6Label As Gizmox.WebGUI.Forms.Label
End Class
