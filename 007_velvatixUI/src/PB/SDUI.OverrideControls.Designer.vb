Namespace PB
Partial Class SDUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents TransTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CredDebTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Cal02 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal01 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal11TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal03TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal02TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal01TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal20OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal19OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal18OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal17OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal16OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal15OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal14OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal13OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal12OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal11OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal10OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal09OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal08OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal07OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal06OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal05OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal04OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal03OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal02OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal01OverrideTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cal12TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents EnterPmtDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EnterDelDueDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StkInterface As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PriceBaseDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InvInterface As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdateStock As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QuotationExpiryDays As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SeqCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ManualNos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CredDeb As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
