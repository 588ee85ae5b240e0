Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.UI.WF

Namespace WF
Partial Class WDTUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents WDTBindingSource As BindingSource
    Friend WithEvents TimeOut4KryptonTextBox As TextBox
    Friend WithEvents TimeOut3KryptonTextBox As TextBox
    Friend WithEvents TimeOut2KryptonTextBox As TextBox
    Friend WithEvents TimeOutKryptonTextBox As TextBox
    Friend WithEvents TimeOut1KryptonTextBox As TextBox
    Friend WithEvents ProcessByKryptonTextBox As TextBox
    Friend WithEvents txtGoTo1 As TextBox
    Friend WithEvents txtIf1 As TextBox
    Friend WithEvents DescriptnKryptonTextBox As TextBox
    Friend WithEvents WfStepKryptonTextBox As TextBox
    Friend WithEvents key As Panel
    Friend WithEvents lnkIf1 As velvatix.UI.QueryLink
    Friend WithEvents lnkGoto1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Label
    Friend WithEvents KryptonLabel1 As Label
    Friend WithEvents lnkWLO As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents IsEndingKryptonCheckBox As CheckBox
    Friend WithEvents IsStartingKryptonCheckBox As CheckBox
    Friend WithEvents lnkIf9 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel34 As Label
    Friend WithEvents lnkIf8 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel30 As Label
    Friend WithEvents lnkIf7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel26 As Label
    Friend WithEvents lnkIf6 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel22 As Label
    Friend WithEvents lnkIf5 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel18 As Label
    Friend WithEvents lnkIf4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel14 As Label
    Friend WithEvents lnkIf3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Label
    Friend WithEvents lnkIf2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel7 As Label
    Friend WithEvents lnkGoto9 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel33 As Label
    Friend WithEvents txtGoTo9 As TextBox
    Friend WithEvents lnkGoto8 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel29 As Label
    Friend WithEvents txtGoTo8 As TextBox
    Friend WithEvents lnkGoto7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel25 As Label
    Friend WithEvents txtGoTo7 As TextBox
    Friend WithEvents lnkGoto6 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel21 As Label
    Friend WithEvents txtGoTo6 As TextBox
    Friend WithEvents lnkGoto5 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel17 As Label
    Friend WithEvents txtGoTo5 As TextBox
    Friend WithEvents lnkGoto4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel13 As Label
    Friend WithEvents txtGoTo4 As TextBox
    Friend WithEvents lnkGoto3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Label
    Friend WithEvents txtGoTo3 As TextBox
    Friend WithEvents lnkGoto2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel6 As Label
    Friend WithEvents txtGoTo2 As TextBox
    Friend WithEvents txtIf9 As TextBox
    Friend WithEvents txtIf8 As TextBox
    Friend WithEvents txtIf7 As TextBox
    Friend WithEvents txtIf6 As TextBox
    Friend WithEvents txtIf5 As TextBox
    Friend WithEvents txtIf4 As TextBox
    Friend WithEvents txtIf3 As TextBox
    Friend WithEvents txtIf2 As TextBox
    Friend WithEvents IsEndingLabel As Label
    Friend WithEvents IsStartingLabel As Label
    Friend WithEvents TimeOut4Label As Label
    Friend WithEvents TimeOut3Label As Label
    Friend WithEvents TimeOut2Label As Label
    Friend WithEvents TimeOutLabel As Label
    Friend WithEvents TimeOut1Label As Label
    Friend WithEvents lbDeadline As Label
    Friend WithEvents lbNextStep As Label
    Friend WithEvents ProcessByLabel As Label
    Friend WithEvents GotoLabel9 As Label
    Friend WithEvents GotoLabel8 As Label
    Friend WithEvents GotoLabel7 As Label
    Friend WithEvents GotoLabel6 As Label
    Friend WithEvents GotoLabel5 As Label
    Friend WithEvents GotoLabel4 As Label
    Friend WithEvents GotoLabel3 As Label
    Friend WithEvents GotoLabel2 As Label
    Friend WithEvents GotoLabel1 As Label
    Friend WithEvents ElseIfLabel8 As Label
    Friend WithEvents ElseIfLabel7 As Label
    Friend WithEvents ElseIfLabel6 As Label
    Friend WithEvents ElseIfLabel5 As Label
    Friend WithEvents ElseIfLabel4 As Label
    Friend WithEvents ElseIfLabel3 As Label
End Class
End Namespace
