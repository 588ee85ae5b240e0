Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CBUI
    Inherits velvatix.UI.UIPart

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
      Me.components = New System.ComponentModel.Container()
      Me.LDGTextBox = New Gizmox.WebGUI.Forms.TextBox()
      Me.btnCHANGELEDGER = New Gizmox.WebGUI.Forms.Button()
      Me.CHANGELEDGER = New Gizmox.WebGUI.Forms.Label()
      Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider()
      Me.QueryLink1 = New velvatix.UI.QueryLink()
      Me.chkKeepAsDefault = New Gizmox.WebGUI.Forms.CheckBox()
      Me.lbKeepAsDefault = New Gizmox.WebGUI.Forms.Label()
      Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
      Me.Part.SuspendLayout()
      Me.SuspendLayout()
      '
      'Part
      '
      Me.Part.Controls.Add(Me.chkKeepAsDefault)
      Me.Part.Controls.Add(Me.KryptonLabel1)
      Me.Part.Controls.Add(Me.lbKeepAsDefault)
      Me.Part.Controls.Add(Me.QueryLink1)
      Me.Part.Controls.Add(Me.CHANGELEDGER)
      Me.Part.Controls.Add(Me.btnCHANGELEDGER)
      Me.Part.Controls.Add(Me.LDGTextBox)
      Me.Part.Size = New System.Drawing.Size(889, 582)
      '
      'LDGTextBox
      '
      Me.LDGTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
      Me.LDGTextBox.Location = New System.Drawing.Point(290, 71)
      Me.LDGTextBox.MaxLength = 1
      Me.LDGTextBox.Name = "LDGTextBox"
      Me.LDGTextBox.Size = New System.Drawing.Size(100, 22)
      Me.LDGTextBox.TabIndex = 0
      '
      'btnCHANGELEDGER
      '
      Me.btnCHANGELEDGER.Location = New System.Drawing.Point(290, 178)
      Me.btnCHANGELEDGER.Name = "btnCHANGELEDGER"
      Me.btnCHANGELEDGER.Size = New System.Drawing.Size(130, 43)
      Me.btnCHANGELEDGER.TabIndex = 1
      Me.btnCHANGELEDGER.Text = "Change Ledger"
      '
      'CHANGELEDGER
      '
      Me.CHANGELEDGER.Location = New System.Drawing.Point(64, 71)
      Me.CHANGELEDGER.Name = "CHANGELEDGER"
      Me.CHANGELEDGER.Size = New System.Drawing.Size(127, 19)
      Me.CHANGELEDGER.TabIndex = 3
      Me.CHANGELEDGER.Text = "Change Current Ledger"
      '
      'ErrorProvider1
      '
      Me.ErrorProvider1.ContainerControl = Me
      '
      'QueryLink1
      '
      Me.QueryLink1.AutoSize = True
      Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
      Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
      Me.QueryLink1.LinkLabel = Nothing
      Me.QueryLink1.LinkSourceCode = "BD"
      Me.QueryLink1.LinkTextBox = Me.LDGTextBox
      Me.QueryLink1.Location = New System.Drawing.Point(392, 72)
      Me.QueryLink1.Name = "QueryLink1"
      Me.QueryLink1.Prompt = ""
      Me.QueryLink1.Size = New System.Drawing.Size(28, 21)
      Me.QueryLink1.TabIndex = 4
      Me.QueryLink1.TabStop = False
      '
      'chkKeepAsDefault
      '
      Me.chkKeepAsDefault.Location = New System.Drawing.Point(290, 119)
      Me.chkKeepAsDefault.Name = "chkKeepAsDefault"
      Me.chkKeepAsDefault.Size = New System.Drawing.Size(28, 19)
      Me.chkKeepAsDefault.TabIndex = 6
      Me.chkKeepAsDefault.Text = "_"
      '
      'lbKeepAsDefault
      '
      Me.lbKeepAsDefault.Location = New System.Drawing.Point(64, 118)
      Me.lbKeepAsDefault.Name = "lbKeepAsDefault"
      Me.lbKeepAsDefault.Size = New System.Drawing.Size(88, 19)
      Me.lbKeepAsDefault.TabIndex = 5
      Me.lbKeepAsDefault.Text = "Keep as Default"
      '
      'KryptonLabel1
      '
      Me.KryptonLabel1.Location = New System.Drawing.Point(420, 75)
      Me.KryptonLabel1.Name = "KryptonLabel1"
      Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
      Me.KryptonLabel1.TabIndex = 5
      Me.KryptonLabel1.Text = "..."
      '
      'CBUI
      '
      Me.Name = "CBUI"
      Me.Size = New System.Drawing.Size(889, 582)
      Me.Part.ResumeLayout(False)
      Me.ResumeLayout(False)
      Me.PerformLayout()

    End Sub

  Friend WithEvents CHANGELEDGER As Gizmox.WebGUI.Forms.Label
  Friend WithEvents btnCHANGELEDGER As Gizmox.WebGUI.Forms.Button
  Friend WithEvents LDGTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
  Friend WithEvents QueryLink1 As QueryLink
  Friend WithEvents chkKeepAsDefault As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents lbKeepAsDefault As Gizmox.WebGUI.Forms.Label
  Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
