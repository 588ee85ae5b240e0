Namespace TM
Partial Class TMLUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents QueryLink4 As UI.QueryLink
    Friend WithEvents QueryLink12 As UI.QueryLink
    Friend WithEvents QueryLink7 As UI.QueryLink
    Friend WithEvents QueryLink2 As UI.QueryLink
    Friend WithEvents QueryLink11 As UI.QueryLink
    Friend WithEvents QueryLink6 As UI.QueryLink
    Friend WithEvents QueryLink3 As UI.QueryLink
    Friend WithEvents QueryLink10 As UI.QueryLink
    Friend WithEvents QueryLink5 As UI.QueryLink
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cv5AmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cv4AmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SourceConditionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalSrceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TreferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents D_C As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OtherAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetIndLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetSubLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labRatioFilter As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RatioLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MemoAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TmlCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TmdCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SourceConditionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ShrinkLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
