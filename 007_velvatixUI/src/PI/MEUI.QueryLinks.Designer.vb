Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.PI
Namespace PI
Partial Class MEUI
    Inherits velvatix.UI.cmdUIPart

#Region "Windows Form Designer generated code "


    Friend WithEvents QueryLinkM9 As QueryLink
    Friend WithEvents QueryLinkM8 As QueryLink
    Friend WithEvents QueryLinkM5 As QueryLink
    Friend WithEvents QueryLinkM7 As QueryLink
    Friend WithEvents QueryLinkM6 As QueryLink
    Friend WithEvents QueryLinkM4 As QueryLink
    Friend WithEvents QueryLinkM3 As QueryLink
    Friend WithEvents QueryLinkCA As QueryLink
    Friend WithEvents QueryLinkAR As QueryLink
    Friend WithEvents QueryLinkToM9 As QueryLink
    Friend WithEvents QueryLinkToM8 As QueryLink
    Friend WithEvents QueryLinkToM5 As QueryLink
    Friend WithEvents QueryLinkToM2 As QueryLink
    Friend WithEvents QueryLinkToM7 As QueryLink
    Friend WithEvents QueryLinkToM6 As QueryLink
    Friend WithEvents QueryLinkToM4 As QueryLink
    Friend WithEvents QueryLinkToM3 As QueryLink
    Friend WithEvents QueryLinkToM1 As QueryLink
    Friend WithEvents QueryLinkToM0 As QueryLink
    Friend WithEvents lnkDocumentLink As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemBalanceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemBalanceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents labTransAmt As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val05TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val04TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
#End Region

End Class
End Namespace
