Partial Class PBFUI
    Inherits UIGenPart

    Friend WithEvents navColumnNames As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Flag5NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag4NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag3NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag2NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag1NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocValue5NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocValue4NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocValue3NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocValue2NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocValue1NameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag5NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag4NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag3NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag2NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag1NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocValue5NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocValue4NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocValue3NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocValue2NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocValue1NameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ref4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ref3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ref2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ref1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HideCommentsCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ValidationRangeLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FormRangeLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ValidationRangeTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FormRangeTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkShowTableHeader As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents RenderMethodLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RenderMethodTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
