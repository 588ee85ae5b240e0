Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEUI
    Inherits velvatix.UI.cmdUIPart

    Friend WithEvents DebitCreditTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntNameKLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents lnkDocumentLink As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTarget As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCode As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents ExtDesc0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MemoAmtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReportAmtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents ReportRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MemoAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navBasic As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navExtendedInfo As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumber1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DocNumPref1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumPref1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VchrNumLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VchrNumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
