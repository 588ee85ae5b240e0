Namespace HR
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'ElcValue12KryptonTextBox
        '
        Me.ElcValue12KryptonTextBox.Name = "ElcValue12KryptonTextBox"
        Me.ElcValue12KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue12KryptonTextBox.TabIndex = 11
        '
        'ElcValue11KryptonTextBox
        '
        Me.ElcValue11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue11KryptonTextBox.Location = New System.Drawing.Point(148, 286)
        Me.ElcValue11KryptonTextBox.Name = "ElcValue11KryptonTextBox"
        Me.ElcValue11KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue11KryptonTextBox.TabIndex = 10
        '
        'ElcValue10KryptonTextBox
        '
        Me.ElcValue10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue10KryptonTextBox.Location = New System.Drawing.Point(148, 258)
        Me.ElcValue10KryptonTextBox.Name = "ElcValue10KryptonTextBox"
        Me.ElcValue10KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue10KryptonTextBox.TabIndex = 9
        '
        'ElcValue09KryptonTextBox
        '
        Me.ElcValue09KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue09", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue09KryptonTextBox.Location = New System.Drawing.Point(148, 230)
        Me.ElcValue09KryptonTextBox.Name = "ElcValue09KryptonTextBox"
        Me.ElcValue09KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue09KryptonTextBox.TabIndex = 8
        '
        'ElcValue08KryptonTextBox
        '
        Me.ElcValue08KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue08", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue08KryptonTextBox.Location = New System.Drawing.Point(148, 202)
        Me.ElcValue08KryptonTextBox.Name = "ElcValue08KryptonTextBox"
        Me.ElcValue08KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue08KryptonTextBox.TabIndex = 7
        '
        'ElcValue07KryptonTextBox
        '
        Me.ElcValue07KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue07", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue07KryptonTextBox.Location = New System.Drawing.Point(148, 174)
        Me.ElcValue07KryptonTextBox.Name = "ElcValue07KryptonTextBox"
        Me.ElcValue07KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue07KryptonTextBox.TabIndex = 6
        '
        'ElcValue06KryptonTextBox
        '
        Me.ElcValue06KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue06", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue06KryptonTextBox.Location = New System.Drawing.Point(148, 146)
        Me.ElcValue06KryptonTextBox.Name = "ElcValue06KryptonTextBox"
        Me.ElcValue06KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue06KryptonTextBox.TabIndex = 5
        '
        'ElcValue05KryptonTextBox
        '
        Me.ElcValue05KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue05", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue05KryptonTextBox.Location = New System.Drawing.Point(148, 118)
        Me.ElcValue05KryptonTextBox.Name = "ElcValue05KryptonTextBox"
        Me.ElcValue05KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue05KryptonTextBox.TabIndex = 4
        '
        'ElcValue04KryptonTextBox
        '
        Me.ElcValue04KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue04", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue04KryptonTextBox.Location = New System.Drawing.Point(148, 90)
        Me.ElcValue04KryptonTextBox.Name = "ElcValue04KryptonTextBox"
        Me.ElcValue04KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue04KryptonTextBox.TabIndex = 3
        '
        'ElcValue03KryptonTextBox
        '
        Me.ElcValue03KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue03", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue03KryptonTextBox.Location = New System.Drawing.Point(148, 62)
        Me.ElcValue03KryptonTextBox.Name = "ElcValue03KryptonTextBox"
        Me.ElcValue03KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue03KryptonTextBox.TabIndex = 2
        '
        'ElcValue02KryptonTextBox
        '
        Me.ElcValue02KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue02", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue02KryptonTextBox.Location = New System.Drawing.Point(148, 34)
        Me.ElcValue02KryptonTextBox.Name = "ElcValue02KryptonTextBox"
        Me.ElcValue02KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue02KryptonTextBox.TabIndex = 1
        '
        'ElcValue01KryptonTextBox
        '
        Me.ElcValue01KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "ElcValue01", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ElcValue01KryptonTextBox.Location = New System.Drawing.Point(148, 6)
        Me.ElcValue01KryptonTextBox.Name = "ElcValue01KryptonTextBox"
        Me.ElcValue01KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ElcValue01KryptonTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.CtrNoLabel)
        Me.KryptonPanel1.Controls.Add(Me.SuspendKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.readonly1)
        Me.KryptonPanel1.Controls.Add(Me.CtrStatusLabel)
        Me.KryptonPanel1.Controls.Add(Me.EmplCodeLabel)
        Me.KryptonPanel1.Controls.Add(Me.CtrTypeKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.CtrStatusKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.CtrTypeLabel)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink7)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(982, 76)
        Me.KryptonPanel1.TabIndex = 0
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ELCBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(834, 44)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(75, 22)
        Me.SuspendKryptonTextBox.TabIndex = 4
        '
        'ELCUI
        '
        Me.Size = New System.Drawing.Size(984, 764)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ELCBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ELCNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navExtInfo.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
