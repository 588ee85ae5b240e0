Namespace HR
Partial Class HRLABUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents EprValue09KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue08KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue07KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue06KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue05KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue04KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue03KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprValue02KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents navRecruitment As Global.Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents RcrExtDesc4KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RcrExtDesc3KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RcrExtDesc2KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RcrExtDesc1KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RecruitmentAdminKryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents EprExtDesc5KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprExtDesc4KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprExtDesc3KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprExtDesc2KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EprExtDesc1KryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
