Namespace PB
Partial Public Class SDUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents TransType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntPerLineTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntPerLine As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SDNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navCalculations As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navAnalysis As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Detail As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Header As Gizmox.WebGUI.Forms.Label
    Friend WithEvents M0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents M9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM0CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM1CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM2CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM3CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM4CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM5CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM6CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM7CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents M1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HAnalM8CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents HAnalM9CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM0CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM1CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM9CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM2CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM8CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM3CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM7CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM4CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM6CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DAnalM5CheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents navExtDesc As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents ExText2DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExText1DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExCustCode2DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExCustCode1DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExVal5DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExVal4DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExVal3DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExVal2DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExVal1DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExDate5DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExDate4DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExDate3DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExDate2DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExDate1DescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink25 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink23 As velvatix.UI.QueryLink
    Friend WithEvents Cal11Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal01Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal12Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal02Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal03Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink26 As velvatix.UI.QueryLink
    Friend WithEvents ReportTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink27 As velvatix.UI.QueryLink

End Class
End Namespace
