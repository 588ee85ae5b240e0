Namespace PB
Partial Class SDUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.ExText1DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExText1DescKryptonTextBox.TabIndex = 12
        '
        'ExCustCode2DescKryptonTextBox
        '
        Me.ExCustCode2DescKryptonTextBox.AllowDrag = False
        Me.ExCustCode2DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExCustCode2Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExCustCode2DescKryptonTextBox.Location = New System.Drawing.Point(571, 24)
        Me.ExCustCode2DescKryptonTextBox.MaxLength = 25
        Me.ExCustCode2DescKryptonTextBox.Name = "ExCustCode2DescKryptonTextBox"
        Me.ExCustCode2DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExCustCode2DescKryptonTextBox.TabIndex = 1
        '
        'ExCustCode1DescKryptonTextBox
        '
        Me.ExCustCode1DescKryptonTextBox.AllowDrag = False
        Me.ExCustCode1DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExCustCode1Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExCustCode1DescKryptonTextBox.Location = New System.Drawing.Point(173, 27)
        Me.ExCustCode1DescKryptonTextBox.MaxLength = 25
        Me.ExCustCode1DescKryptonTextBox.Name = "ExCustCode1DescKryptonTextBox"
        Me.ExCustCode1DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExCustCode1DescKryptonTextBox.TabIndex = 0
        '
        'ExVal5DescKryptonTextBox
        '
        Me.ExVal5DescKryptonTextBox.AllowDrag = False
        Me.ExVal5DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExVal5Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExVal5DescKryptonTextBox.Location = New System.Drawing.Point(571, 182)
        Me.ExVal5DescKryptonTextBox.MaxLength = 25
        Me.ExVal5DescKryptonTextBox.Name = "ExVal5DescKryptonTextBox"
        Me.ExVal5DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExVal5DescKryptonTextBox.TabIndex = 11
        '
        'ExVal4DescKryptonTextBox
        '
        Me.ExVal4DescKryptonTextBox.AllowDrag = False
        Me.ExVal4DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExVal4Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExVal4DescKryptonTextBox.Location = New System.Drawing.Point(571, 154)
        Me.ExVal4DescKryptonTextBox.MaxLength = 25
        Me.ExVal4DescKryptonTextBox.Name = "ExVal4DescKryptonTextBox"
        Me.ExVal4DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExVal4DescKryptonTextBox.TabIndex = 10
        '
        'ExVal3DescKryptonTextBox
        '
        Me.ExVal3DescKryptonTextBox.AllowDrag = False
        Me.ExVal3DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExVal3Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExVal3DescKryptonTextBox.Location = New System.Drawing.Point(571, 126)
        Me.ExVal3DescKryptonTextBox.MaxLength = 25
        Me.ExVal3DescKryptonTextBox.Name = "ExVal3DescKryptonTextBox"
        Me.ExVal3DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExVal3DescKryptonTextBox.TabIndex = 9
        '
        'ExVal2DescKryptonTextBox
        '
        Me.ExVal2DescKryptonTextBox.AllowDrag = False
        Me.ExVal2DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExVal2Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExVal2DescKryptonTextBox.Location = New System.Drawing.Point(571, 98)
        Me.ExVal2DescKryptonTextBox.MaxLength = 25
        Me.ExVal2DescKryptonTextBox.Name = "ExVal2DescKryptonTextBox"
        Me.ExVal2DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExVal2DescKryptonTextBox.TabIndex = 8
        '
        'ExVal1DescKryptonTextBox
        '
        Me.ExVal1DescKryptonTextBox.AllowDrag = False
        Me.ExVal1DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExVal1Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExVal1DescKryptonTextBox.Location = New System.Drawing.Point(571, 70)
        Me.ExVal1DescKryptonTextBox.MaxLength = 25
        Me.ExVal1DescKryptonTextBox.Name = "ExVal1DescKryptonTextBox"
        Me.ExVal1DescKryptonTextBox.Size = New System.Drawing.Size(207, 22)
        Me.ExVal1DescKryptonTextBox.TabIndex = 7
        '
        'ExDate5DescKryptonTextBox
        '
        Me.ExDate5DescKryptonTextBox.AllowDrag = False
        Me.ExDate5DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExDate5Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExDate5DescKryptonTextBox.Location = New System.Drawing.Point(173, 185)
        Me.ExDate5DescKryptonTextBox.MaxLength = 25
        Me.ExDate5DescKryptonTextBox.Name = "ExDate5DescKryptonTextBox"
        Me.ExDate5DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExDate5DescKryptonTextBox.TabIndex = 6
        '
        'ExDate4DescKryptonTextBox
        '
        Me.ExDate4DescKryptonTextBox.AllowDrag = False
        Me.ExDate4DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExDate4Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExDate4DescKryptonTextBox.Location = New System.Drawing.Point(173, 157)
        Me.ExDate4DescKryptonTextBox.MaxLength = 25
        Me.ExDate4DescKryptonTextBox.Name = "ExDate4DescKryptonTextBox"
        Me.ExDate4DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExDate4DescKryptonTextBox.TabIndex = 5
        '
        'ExDate3DescKryptonTextBox
        '
        Me.ExDate3DescKryptonTextBox.AllowDrag = False
        Me.ExDate3DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExDate3Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExDate3DescKryptonTextBox.Location = New System.Drawing.Point(173, 129)
        Me.ExDate3DescKryptonTextBox.MaxLength = 25
        Me.ExDate3DescKryptonTextBox.Name = "ExDate3DescKryptonTextBox"
        Me.ExDate3DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExDate3DescKryptonTextBox.TabIndex = 4
        '
        'ExDate2DescKryptonTextBox
        '
        Me.ExDate2DescKryptonTextBox.AllowDrag = False
        Me.ExDate2DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExDate2Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExDate2DescKryptonTextBox.Location = New System.Drawing.Point(173, 101)
        Me.ExDate2DescKryptonTextBox.MaxLength = 25
        Me.ExDate2DescKryptonTextBox.Name = "ExDate2DescKryptonTextBox"
        Me.ExDate2DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExDate2DescKryptonTextBox.TabIndex = 3
        '
        'ExDate1DescKryptonTextBox
        '
        Me.ExDate1DescKryptonTextBox.AllowDrag = False
        Me.ExDate1DescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "ExDate1Desc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExDate1DescKryptonTextBox.Location = New System.Drawing.Point(173, 73)
        Me.ExDate1DescKryptonTextBox.MaxLength = 25
        Me.ExDate1DescKryptonTextBox.Name = "ExDate1DescKryptonTextBox"
        Me.ExDate1DescKryptonTextBox.Size = New System.Drawing.Size(215, 22)
        Me.ExDate1DescKryptonTextBox.TabIndex = 2
        '
        'SDUI
        '
        Me.Size = New System.Drawing.Size(857, 580)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.SDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.SDNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SDNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navCalculations.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.navExtDesc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
