Namespace HR
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents ElcValue39Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue38Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue37Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue36Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue35Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue34Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue33Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue32Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue31Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue30Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue29Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue28Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue27Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue26Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue25Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue24Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue23Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue22Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue21Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcPeriod5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcPeriod4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcPeriod3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcPeriod2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcPeriod1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcDate0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue20Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue19Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue18Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue17Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue16Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue15Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue14Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue13Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue12Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue11Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue10Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue09Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue08Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue07Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue06Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue05Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue04Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue03Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue02Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ElcValue01Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CtrNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CtrStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CtrTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
