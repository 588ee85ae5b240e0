<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpViewer
    Inherits Gizmox.WebGUI.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non apportare modifiche mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.panelRelatedHelps = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.HelpBox = New Gizmox.WebGUI.Forms.RichTextBox()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.panelRelatedHelps)
        Me.KryptonPanel.Controls.Add(Me.HelpBox)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(819, 536)
        Me.KryptonPanel.TabIndex = 0
        '
        'panelRelatedHelps
        '
        Me.panelRelatedHelps.BackColor = System.Drawing.Color.Transparent
        Me.panelRelatedHelps.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.panelRelatedHelps.Location = New System.Drawing.Point(0, 484)
        Me.panelRelatedHelps.Name = "panelRelatedHelps"
        Me.panelRelatedHelps.Size = New System.Drawing.Size(819, 52)
        Me.panelRelatedHelps.TabIndex = 1
        '
        'HelpBox
        '
        Me.HelpBox.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.HelpBox.CausesValidation = False
        Me.HelpBox.Location = New System.Drawing.Point(12, 12)
        Me.HelpBox.Name = "HelpBox"
        Me.HelpBox.ReadOnly = True
        Me.HelpBox.Size = New System.Drawing.Size(795, 466)
        Me.HelpBox.TabIndex = 0
        '
        'HelpViewer
        '
        Me.ClientSize = New System.Drawing.Size(819, 536)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Name = "HelpViewer"
        Me.Text = "HelpViewer"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents HelpBox As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents panelRelatedHelps As Gizmox.WebGUI.Forms.FlowLayoutPanel
End Class
