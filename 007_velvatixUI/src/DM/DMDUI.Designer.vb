Namespace DM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DMDUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StorageLocLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MonitoringLocLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ClearSourceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OverwriteLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LAReferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ICReferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lbApplyDAG = New Gizmox.WebGUI.Forms.Label()
        Me.DMDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.StorageLocTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MonitoringLocTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ClearSourceKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OverwriteKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.LAReferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ICReferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.labLinkReference = New Gizmox.WebGUI.Forms.Label()
        Me.labFiling = New Gizmox.WebGUI.Forms.Label()
        Me.ApplyDAGKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.DMDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ApplyDAGKryptonCheckBox)
        Me.WP.Controls.Add(Me.labFiling)
        Me.WP.Controls.Add(Me.labLinkReference)
        Me.WP.Controls.Add(Me.ICReferenceLabel)
        Me.WP.Controls.Add(Me.ICReferenceTextBox)
        Me.WP.Controls.Add(Me.LAReferenceLabel)
        Me.WP.Controls.Add(Me.LAReferenceTextBox)
        Me.WP.Controls.Add(Me.lbApplyDAG)
        Me.WP.Controls.Add(Me.OverwriteLabel)
        Me.WP.Controls.Add(Me.OverwriteKryptonCheckBox)
        Me.WP.Controls.Add(Me.ClearSourceLabel)
        Me.WP.Controls.Add(Me.ClearSourceKryptonCheckBox)
        Me.WP.Controls.Add(Me.MonitoringLocLabel)
        Me.WP.Controls.Add(Me.MonitoringLocTextBox)
        Me.WP.Controls.Add(Me.StorageLocLabel)
        Me.WP.Controls.Add(Me.StorageLocTextBox)
        Me.WP.Size = New System.Drawing.Size(844, 458)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(846, 535)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'StorageLocLabel
        '
        Me.StorageLocLabel.Location = New System.Drawing.Point(50, 132)
        Me.StorageLocLabel.Name = "StorageLocLabel"
        Me.StorageLocLabel.Size = New System.Drawing.Size(72, 19)
        Me.StorageLocLabel.TabIndex = 0
        Me.StorageLocLabel.Text = "Storage Loc:"
        '
        'MonitoringLocLabel
        '
        Me.MonitoringLocLabel.Location = New System.Drawing.Point(50, 90)
        Me.MonitoringLocLabel.Name = "MonitoringLocLabel"
        Me.MonitoringLocLabel.Size = New System.Drawing.Size(89, 19)
        Me.MonitoringLocLabel.TabIndex = 2
        Me.MonitoringLocLabel.Text = "Monitoring Loc:"
        '
        'ClearSourceLabel
        '
        Me.ClearSourceLabel.Location = New System.Drawing.Point(50, 172)
        Me.ClearSourceLabel.Name = "ClearSourceLabel"
        Me.ClearSourceLabel.Size = New System.Drawing.Size(75, 19)
        Me.ClearSourceLabel.TabIndex = 4
        Me.ClearSourceLabel.Text = "Clear Source:"
        '
        'OverwriteLabel
        '
        Me.OverwriteLabel.Location = New System.Drawing.Point(50, 220)
        Me.OverwriteLabel.Name = "OverwriteLabel"
        Me.OverwriteLabel.Size = New System.Drawing.Size(61, 19)
        Me.OverwriteLabel.TabIndex = 6
        Me.OverwriteLabel.Text = "Overwrite:"
        '
        'LAReferenceLabel
        '
        Me.LAReferenceLabel.Location = New System.Drawing.Point(50, 380)
        Me.LAReferenceLabel.Name = "LAReferenceLabel"
        Me.LAReferenceLabel.Size = New System.Drawing.Size(75, 19)
        Me.LAReferenceLabel.TabIndex = 23
        Me.LAReferenceLabel.Text = "LAReference:"
        '
        'ICReferenceLabel
        '
        Me.ICReferenceLabel.Location = New System.Drawing.Point(50, 419)
        Me.ICReferenceLabel.Name = "ICReferenceLabel"
        Me.ICReferenceLabel.Size = New System.Drawing.Size(72, 19)
        Me.ICReferenceLabel.TabIndex = 24
        Me.ICReferenceLabel.Text = "ICReference:"
        '
        'lbApplyDAG
        '
        Me.lbApplyDAG.Location = New System.Drawing.Point(50, 256)
        Me.lbApplyDAG.Name = "lbApplyDAG"
        Me.lbApplyDAG.Size = New System.Drawing.Size(65, 19)
        Me.lbApplyDAG.TabIndex = 6
        Me.lbApplyDAG.Text = "Apply DAG"
        '
        'DMDBindingSource
        '
        Me.DMDBindingSource.DataSource = GetType(velvatix.BO.DM.DMD)
        '
        'StorageLocTextBox
        '
        Me.StorageLocTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DMDBindingSource, "StorageLoc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StorageLocTextBox.Location = New System.Drawing.Point(291, 132)
        Me.StorageLocTextBox.Name = "StorageLocTextBox"
        Me.StorageLocTextBox.Size = New System.Drawing.Size(523, 22)
        Me.StorageLocTextBox.TabIndex = 1
        '
        'MonitoringLocTextBox
        '
        Me.MonitoringLocTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DMDBindingSource, "MonitoringLoc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MonitoringLocTextBox.Location = New System.Drawing.Point(291, 90)
        Me.MonitoringLocTextBox.Name = "MonitoringLocTextBox"
        Me.MonitoringLocTextBox.Size = New System.Drawing.Size(523, 22)
        Me.MonitoringLocTextBox.TabIndex = 0
        '
        'ClearSourceKryptonCheckBox
        '
        Me.ClearSourceKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ClearSourceKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DMDBindingSource, "ClearSource", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ClearSourceKryptonCheckBox.Location = New System.Drawing.Point(291, 172)
        Me.ClearSourceKryptonCheckBox.Name = "ClearSourceKryptonCheckBox"
        Me.ClearSourceKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ClearSourceKryptonCheckBox.TabIndex = 2
        Me.ClearSourceKryptonCheckBox.Text = "_"
        '
        'OverwriteKryptonCheckBox
        '
        Me.OverwriteKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.OverwriteKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DMDBindingSource, "Overwrite", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OverwriteKryptonCheckBox.Location = New System.Drawing.Point(291, 214)
        Me.OverwriteKryptonCheckBox.Name = "OverwriteKryptonCheckBox"
        Me.OverwriteKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.OverwriteKryptonCheckBox.TabIndex = 3
        Me.OverwriteKryptonCheckBox.Text = "_"
        '
        'LAReferenceTextBox
        '
        Me.LAReferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DMDBindingSource, "LAReference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LAReferenceTextBox.Location = New System.Drawing.Point(291, 377)
        Me.LAReferenceTextBox.Name = "LAReferenceTextBox"
        Me.LAReferenceTextBox.Size = New System.Drawing.Size(523, 22)
        Me.LAReferenceTextBox.TabIndex = 5
        '
        'ICReferenceTextBox
        '
        Me.ICReferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DMDBindingSource, "ICReference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ICReferenceTextBox.Location = New System.Drawing.Point(291, 416)
        Me.ICReferenceTextBox.Name = "ICReferenceTextBox"
        Me.ICReferenceTextBox.Size = New System.Drawing.Size(523, 22)
        Me.ICReferenceTextBox.TabIndex = 6
        '
        'labLinkReference
        '
        Me.labLinkReference.CustomStyle = "stTitle"
        Me.labLinkReference.Location = New System.Drawing.Point(50, 330)
        Me.labLinkReference.Name = "lbLinkReference"
        Me.labLinkReference.Size = New System.Drawing.Size(408, 27)
        Me.labLinkReference.TabIndex = 26
        Me.labLinkReference.Text = "Link Reference "
        '
        'labFiling
        '
        Me.labFiling.CustomStyle = "stTitle"
        Me.labFiling.Location = New System.Drawing.Point(50, 40)
        Me.labFiling.Name = "lbFiling"
        Me.labFiling.Size = New System.Drawing.Size(58, 27)
        Me.labFiling.TabIndex = 26
        Me.labFiling.Text = "Filing"
        '
        'ApplyDAGKryptonCheckBox
        '
        Me.ApplyDAGKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ApplyDAGKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.DMDBindingSource, "ApplyDAG", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyDAGKryptonCheckBox.Location = New System.Drawing.Point(291, 256)
        Me.ApplyDAGKryptonCheckBox.Name = "ApplyDAGKryptonCheckBox"
        Me.ApplyDAGKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ApplyDAGKryptonCheckBox.TabIndex = 4
        Me.ApplyDAGKryptonCheckBox.Text = "_"
        '
        'DMDUI
        '
        Me.Size = New System.Drawing.Size(846, 535)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.DMDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StorageLocTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DMDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents OverwriteKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ClearSourceKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MonitoringLocTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ICReferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LAReferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labLinkReference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labFiling As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApplyDAGKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ICReferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LAReferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbApplyDAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OverwriteLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ClearSourceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MonitoringLocLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StorageLocLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
