Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents ElcPeriod4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents ElcPeriod3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink16 As velvatix.UI.QueryLink
    Friend WithEvents ElcPeriod2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink17 As velvatix.UI.QueryLink
    Friend WithEvents ElcPeriod1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents ElcDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents ElcDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink6 As velvatix.UI.CalendarLink
    Friend WithEvents ElcDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink7 As velvatix.UI.CalendarLink
    Friend WithEvents ElcDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink8 As velvatix.UI.CalendarLink
    Friend WithEvents ElcDate0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue39KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue38KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue37KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue36KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue35KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue34KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue33KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue32KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue31KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue30KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue29KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue28KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue27KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue26KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue25KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue24KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue23KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue22KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue21KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue20KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue19KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue18KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue17KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue16KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue15KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue14KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue13KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue12KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue11KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue09KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue08KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue07KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue06KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue05KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue04KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue03KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue02KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ElcValue01KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssuedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EffectiveDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpiryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankAccLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseSalaryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BeneficiaryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcElc0Label As Gizmox.WebGUI.Forms.Label

End Class

End Namespace
