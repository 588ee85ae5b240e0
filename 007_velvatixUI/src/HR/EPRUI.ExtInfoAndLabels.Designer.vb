Namespace HR
Partial Class EPRUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents Value30Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value29Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value28Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value27Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value26Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value25Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value24Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value23Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value22Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value21Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value20Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value19Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value18Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value17Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value16Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PostedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PostedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navEPR As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navExtInfo As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents ExtDesc5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents ExtDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalY0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseSalaryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprovedDateLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
