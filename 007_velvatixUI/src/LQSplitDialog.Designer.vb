<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LQSplitDialog
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.OriginalDescription = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalAmount = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalOtherAmt = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDescription = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.txtAmount = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtOtherAmt = New Gizmox.WebGUI.Forms.TextBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.OriginalDescription)
        Me.KryptonPanel1.Controls.Add(Me.OriginalAmount)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel1.Controls.Add(Me.OriginalOtherAmt)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Controls.Add(Me.txtDescription)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.txtAmount)
        Me.KryptonPanel1.Controls.Add(Me.txtOtherAmt)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(753, 174)
        Me.KryptonPanel1.TabIndex = 0
        '
        'OriginalDescription
        '
        Me.OriginalDescription.AutoSize = True
        Me.OriginalDescription.CustomStyle = "stTitle"
        Me.OriginalDescription.Location = New System.Drawing.Point(407, 37)
        Me.OriginalDescription.Name = "OriginalDescription"
        Me.OriginalDescription.Size = New System.Drawing.Size(19, 27)
        Me.OriginalDescription.TabIndex = 4
        Me.OriginalDescription.Text = "-"
        '
        'OriginalAmount
        '
        Me.OriginalAmount.AutoSize = True
        Me.OriginalAmount.CustomStyle = "stTitle"
        Me.OriginalAmount.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.OriginalAmount.Location = New System.Drawing.Point(216, 34)
        Me.OriginalAmount.Name = "OriginalAmount"
        Me.OriginalAmount.Size = New System.Drawing.Size(19, 27)
        Me.OriginalAmount.TabIndex = 4
        Me.OriginalAmount.Text = "-"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(407, 12)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(67, 19)
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Text = "Description"
        '
        'OriginalOtherAmt
        '
        Me.OriginalOtherAmt.AutoSize = True
        Me.OriginalOtherAmt.CustomStyle = "stTitle"
        Me.OriginalOtherAmt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.OriginalOtherAmt.Location = New System.Drawing.Point(12, 34)
        Me.OriginalOtherAmt.Name = "OriginalOtherAmt"
        Me.OriginalOtherAmt.Size = New System.Drawing.Size(19, 27)
        Me.OriginalOtherAmt.TabIndex = 4
        Me.OriginalOtherAmt.Text = "-"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(216, 12)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(76, 19)
        Me.KryptonLabel2.TabIndex = 4
        Me.KryptonLabel2.Text = "Split Amount"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(107, 19)
        Me.KryptonLabel1.TabIndex = 4
        Me.KryptonLabel1.Text = "Split Other Amount"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(407, 76)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(334, 26)
        Me.txtDescription.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(602, 118)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(139, 44)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        '
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtAmount.Location = New System.Drawing.Point(216, 76)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(185, 26)
        Me.txtAmount.TabIndex = 2
        Me.txtAmount.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtOtherAmt
        '
        Me.txtOtherAmt.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtOtherAmt.Location = New System.Drawing.Point(15, 76)
        Me.txtOtherAmt.MaxLength = 18
        Me.txtOtherAmt.Name = "txtOtherAmt"
        Me.txtOtherAmt.Size = New System.Drawing.Size(195, 26)
        Me.txtOtherAmt.TabIndex = 1
        Me.txtOtherAmt.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'LQSplitDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Size = New System.Drawing.Size(753, 174)
        Me.Text = "Transaction Split"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescription As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAmount As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOtherAmt As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalAmount As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalOtherAmt As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
