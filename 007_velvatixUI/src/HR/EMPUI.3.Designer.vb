Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMPUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents EMPLink0 As velvatix.UI.CalendarLink
    Friend WithEvents PeriodLink4 As velvatix.UI.QueryLink
    Friend WithEvents PeriodLink3 As velvatix.UI.QueryLink
    Friend WithEvents PeriodLink2 As velvatix.UI.QueryLink
    Friend WithEvents PeriodLink1 As velvatix.UI.QueryLink
    Friend WithEvents PeriodLink0 As velvatix.UI.QueryLink
    Friend WithEvents EmpNote5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpNote4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpNote3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpNote2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpNote1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPeriod4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPeriod3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPeriod2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPeriod1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpPeriod0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDate0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmpDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OtherNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DobLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PobLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NationalityLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EthnicLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MaritalStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IdCardNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GenderLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PassportNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HomeTelLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PermanentAddrLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CityLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CellPhoneLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CurrentAddrLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CityLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ImLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WwwLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalE9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmergencyContactLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HobbyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataAccessGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbSuspend As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
