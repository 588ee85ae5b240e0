Namespace PB
Partial Class SDUI

    Friend WithEvents RejectMailKryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReleaseMailKryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VerifyMailKryptonTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink28 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink24 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink22 As velvatix.UI.QueryLink
    Friend WithEvents MailLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents RejectMailLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReleaseMailLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents VerifyMailLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportTemplateLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal03 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal04 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal05 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal06 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal07 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal08 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal18 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal09 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents COGSCode As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents SalesVolumeCode As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal19 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal10 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal20 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal11 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal12 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal13 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal14 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal15 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal16 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cal17 As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExText2DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExText1DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExCustCode2DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExCustCode1DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExVal5DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExVal4DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExVal3DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExVal2DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExVal1DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExDate5DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExDate4DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExDate3DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExDate2DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExDate1DescLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Global.Gizmox.WebGUI.Forms.Label

End Class
End Namespace
