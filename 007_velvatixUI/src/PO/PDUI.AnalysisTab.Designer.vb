Namespace PO
Partial Public Class PDUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        'KryptonLabel21
        '
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel21.TabIndex = 0
        Me.KryptonLabel21.Text = "..."
        '
        'QueryLink22
        '
        Me.QueryLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.[EnablePreventFocusChange]
        Me.QueryLink22.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink22.DescriptionLabel = Me.KryptonLabel20
        Me.QueryLink22.DescriptionTextBox = Nothing
        Me.QueryLink22.LinkLabel = Nothing
        Me.QueryLink22.LinkSourceCode = "CD"
        Me.QueryLink22.LinkTextBox = Me.MatchValue2TextBox
        Me.QueryLink22.Location = New System.Drawing.Point(769, 126)
        Me.QueryLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink22.Name = "QueryLink22"
        Me.QueryLink22.Prompt = ""
        Me.QueryLink22.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink22.TabIndex = 39
        Me.QueryLink22.TabStop = False
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(800, 128)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel20.TabIndex = 0
        Me.KryptonLabel20.Text = "..."
        '
        'QueryLink21
        '
        Me.QueryLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.[EnablePreventFocusChange]
        Me.QueryLink21.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink21.DescriptionLabel = Me.KryptonLabel19
        Me.QueryLink21.DescriptionTextBox = Nothing
        Me.QueryLink21.LinkLabel = Nothing
        Me.QueryLink21.LinkSourceCode = "CD"
        Me.QueryLink21.LinkTextBox = Me.MatchValue1TextBox
        Me.QueryLink21.Location = New System.Drawing.Point(769, 97)
        Me.QueryLink21.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink21.Name = "QueryLink21"
        Me.QueryLink21.Prompt = ""
        Me.QueryLink21.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink21.TabIndex = 39
        Me.QueryLink21.TabStop = False
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(800, 99)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel19.TabIndex = 0
        Me.KryptonLabel19.Text = "..."
        '
        'QueryLink20
        '
        Me.QueryLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.[EnablePreventFocusChange]
        Me.QueryLink20.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink20.DescriptionLabel = Me.KryptonLabel18
        Me.QueryLink20.DescriptionTextBox = Nothing
        Me.QueryLink20.LinkLabel = Nothing
        Me.QueryLink20.LinkSourceCode = "CD"
        Me.QueryLink20.LinkTextBox = Me.LineValueTextBox
        Me.QueryLink20.Location = New System.Drawing.Point(769, 51)
        Me.QueryLink20.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink20.Name = "QueryLink20"
        Me.QueryLink20.Prompt = ""
        Me.QueryLink20.Size = New System.Drawing.Size(24, 25)
        Me.QueryLink20.TabIndex = 39
        Me.QueryLink20.TabStop = False
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(800, 53)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel18.TabIndex = 0
        Me.KryptonLabel18.Text = "..."
        '
        'EntryLabel
        '
        Me.EntryLabel.Location = New System.Drawing.Point(200, 13)
        Me.EntryLabel.Name = "EntryLabel"
        Me.EntryLabel.Size = New System.Drawing.Size(62, 19)
        Me.EntryLabel.TabIndex = 0
        Me.EntryLabel.Text = "Entry"
        '
        'labBasePurchCost
        '
        Me.labBasePurchCost.Location = New System.Drawing.Point(18, 49)
        Me.labBasePurchCost.Name = "lbBasePurchCost"
        Me.labBasePurchCost.Size = New System.Drawing.Size(106, 19)
        Me.labBasePurchCost.TabIndex = 2
        Me.labBasePurchCost.Text = "Base Purchase Cost"
        '
        'No01
        '
        Me.No01.Location = New System.Drawing.Point(18, 81)
        Me.No01.Name = "No01"
        Me.No01.Size = New System.Drawing.Size(40, 19)
        Me.No01.TabIndex = 2
        Me.No01.Text = "Cal01:"
        '
        'navAnalysis
        '
        Me.navAnalysis.AutoScroll = True
        Me.navAnalysis.Controls.Add(Me.Detail)
        Me.navAnalysis.Controls.Add(Me.Header)
        Me.navAnalysis.Controls.Add(Me.M0)
        Me.navAnalysis.Controls.Add(Me.M9)
        Me.navAnalysis.Controls.Add(Me.HAnalM0CheckBox)
        Me.navAnalysis.Controls.Add(Me.M8)
        Me.navAnalysis.Controls.Add(Me.HAnalM1CheckBox)
        Me.navAnalysis.Controls.Add(Me.M7)
        Me.navAnalysis.Controls.Add(Me.HAnalM2CheckBox)
        Me.navAnalysis.Controls.Add(Me.M6)
        Me.navAnalysis.Controls.Add(Me.HAnalM3CheckBox)
        Me.navAnalysis.Controls.Add(Me.M5)
        Me.navAnalysis.Controls.Add(Me.HAnalM4CheckBox)
        Me.navAnalysis.Controls.Add(Me.M4)
        Me.navAnalysis.Controls.Add(Me.HAnalM5CheckBox)
        Me.navAnalysis.Controls.Add(Me.M3)
        Me.navAnalysis.Controls.Add(Me.HAnalM6CheckBox)
        Me.navAnalysis.Controls.Add(Me.M2)
        Me.navAnalysis.Controls.Add(Me.HAnalM7CheckBox)
        Me.navAnalysis.Controls.Add(Me.M1)
        Me.navAnalysis.Controls.Add(Me.HAnalM8CheckBox)
        Me.navAnalysis.Controls.Add(Me.HAnalM9CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM0CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM1CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM9CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM2CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM8CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM3CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM7CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM4CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM6CheckBox)
        Me.navAnalysis.Controls.Add(Me.DAnalM5CheckBox)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(921, 614)
        Me.navAnalysis.TabIndex = 2
        Me.navAnalysis.Text = "Analysis Definition"
        '
        'PDUI
        '
        Me.Location = New System.Drawing.Point(0, -157)
        Me.Size = New System.Drawing.Size(938, 777)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.PDNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PDNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navCalculation.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
