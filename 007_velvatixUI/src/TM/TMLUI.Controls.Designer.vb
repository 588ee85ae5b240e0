Imports Gizmox.WebGUI.Forms

Namespace TM
Partial Class TMLUI
    Inherits Global.velvatix.UI.UIGenPart

    '''<summary>
    '''TmdCodeKryptonTextBox control.
    '''</summary>
    Friend WithEvents TmdCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TMLBindingSource control.
    '''</summary>
    Friend WithEvents TMLBindingSource As Gizmox.WebGUI.Forms.BindingSource

    '''<summary>
    '''TmlCodeKryptonTextBox control.
    '''</summary>
    Friend WithEvents TmlCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''LINavigator control.
    '''</summary>
    Friend WithEvents LINavigator As Gizmox.WebGUI.Forms.TabControl

    '''<summary>
    '''navGeneral control.
    '''</summary>
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage

    '''<summary>
    '''TreeLink26 control.
    '''</summary>
    Friend WithEvents TreeLink26 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''DcTextBox control.
    '''</summary>
    Friend WithEvents DcTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink22 control.
    '''</summary>
    Friend WithEvents TreeLink22 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''DueDateTextBox control.
    '''</summary>
    Friend WithEvents DueDateTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink19 control.
    '''</summary>
    Friend WithEvents TreeLink19 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AssetCodeTextBox control.
    '''</summary>
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink25 control.
    '''</summary>
    Friend WithEvents TreeLink25 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AmountTextBox control.
    '''</summary>
    Friend WithEvents AmountTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink13 control.
    '''</summary>
    Friend WithEvents TreeLink13 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''TreferenceTextBox control.
    '''</summary>
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink21 control.
    '''</summary>
    Friend WithEvents TreeLink21 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AssetIndTextBox control.
    '''</summary>
    Friend WithEvents AssetIndTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink20 control.
    '''</summary>
    Friend WithEvents TreeLink20 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AssetSubTextBox control.
    '''</summary>
    Friend WithEvents AssetSubTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink18 control.
    '''</summary>
    Friend WithEvents TreeLink18 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AccntCodeTextBox control.
    '''</summary>
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink17 control.
    '''</summary>
    Friend WithEvents TreeLink17 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''DescriptnTextBox control.
    '''</summary>
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink24 control.
    '''</summary>
    Friend WithEvents TreeLink24 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''OtherAmtTextBox control.
    '''</summary>
    Friend WithEvents OtherAmtTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink23 control.
    '''</summary>
    Friend WithEvents TreeLink23 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''ConvCodeTextBox control.
    '''</summary>
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink15 control.
    '''</summary>
    Friend WithEvents TreeLink15 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''TransDateTextBox control.
    '''</summary>
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink14 control.
    '''</summary>
    Friend WithEvents TreeLink14 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''PeriodTextBox control.
    '''</summary>
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink12 control.
    '''</summary>
    Friend WithEvents TreeLink12 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''JrnalSrceTextBox control.
    '''</summary>
    Friend WithEvents JrnalSrceTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink11 control.
    '''</summary>
    Friend WithEvents TreeLink11 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''JrnalTypeTextBox control.
    '''</summary>
    Friend WithEvents JrnalTypeTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''navAnalysisCode control.
    '''</summary>
    Friend WithEvents navAnalysisCode As Gizmox.WebGUI.Forms.TabPage

    '''<summary>
    '''TreeLink10 control.
    '''</summary>
    Friend WithEvents TreeLink10 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT9TextBox control.
    '''</summary>
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink9 control.
    '''</summary>
    Friend WithEvents TreeLink9 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT8TextBox control.
    '''</summary>
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink6 control.
    '''</summary>
    Friend WithEvents TreeLink6 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT5TextBox control.
    '''</summary>
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink3 control.
    '''</summary>
    Friend WithEvents TreeLink3 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT2TextBox control.
    '''</summary>
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink8 control.
    '''</summary>
    Friend WithEvents TreeLink8 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT7TextBox control.
    '''</summary>
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink7 control.
    '''</summary>
    Friend WithEvents TreeLink7 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT6TextBox control.
    '''</summary>
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink5 control.
    '''</summary>
    Friend WithEvents TreeLink5 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT4TextBox control.
    '''</summary>
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink4 control.
    '''</summary>
    Friend WithEvents TreeLink4 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT3TextBox control.
    '''</summary>
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink2 control.
    '''</summary>
    Friend WithEvents TreeLink2 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT1TextBox control.
    '''</summary>
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''TreeLink1 control.
    '''</summary>
    Friend WithEvents TreeLink1 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''AnalT0TextBox control.
    '''</summary>
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''AnalT9Label control.
    '''</summary>
    Friend WithEvents AnalT9Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT8Label control.
    '''</summary>
    Friend WithEvents AnalT8Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT7Label control.
    '''</summary>
    Friend WithEvents AnalT7Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT6Label control.
    '''</summary>
    Friend WithEvents AnalT6Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT5Label control.
    '''</summary>
    Friend WithEvents AnalT5Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT4Label control.
    '''</summary>
    Friend WithEvents AnalT4Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT3Label control.
    '''</summary>
    Friend WithEvents AnalT3Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT2Label control.
    '''</summary>
    Friend WithEvents AnalT2Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT1Label control.
    '''</summary>
    Friend WithEvents AnalT1Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''AnalT0Label control.
    '''</summary>
    Friend WithEvents AnalT0Label As Gizmox.WebGUI.Forms.LinkLabel

    '''<summary>
    '''headerPanel control.
    '''</summary>
    Friend WithEvents headerPanel As Gizmox.WebGUI.Forms.Panel

    '''<summary>
    '''lnkTMD control.
    '''</summary>
    Friend WithEvents lnkTMD As Global.velvatix.UI.QueryLink

    '''<summary>
    '''ShrinkKryptonCheckBox control.
    '''</summary>
    Friend WithEvents ShrinkKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox

    '''<summary>
    '''key control.
    '''</summary>
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel

    '''<summary>
    '''RatioKryptonTextBox control.
    '''</summary>
    Friend WithEvents RatioKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''lnkRatio control.
    '''</summary>
    Friend WithEvents lnkRatio As Global.velvatix.UI.QueryLink

    '''<summary>
    '''RatioFilterKryptonTextBox control.
    '''</summary>
    Friend WithEvents RatioFilterKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''lnkRatioFilter control.
    '''</summary>
    Friend WithEvents lnkRatioFilter As Global.velvatix.UI.QueryLink

    '''<summary>
    '''navExtendedInfo control.
    '''</summary>
    Friend WithEvents navExtendedInfo As Gizmox.WebGUI.Forms.TabPage

    '''<summary>
    '''ExtDesc4KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDesc3KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDesc2KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDesc1KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDesc0KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDesc0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDate4KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDate3KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDate2KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDate1KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ExtDate0KryptonTextBox control.
    '''</summary>
    Friend WithEvents ExtDate0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''Cv5AmtKryptonTextBox control.
    '''</summary>
    Friend WithEvents Cv5AmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''Cv4AmtKryptonTextBox control.
    '''</summary>
    Friend WithEvents Cv4AmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''MemoAmtKryptonTextBox control.
    '''</summary>
    Friend WithEvents MemoAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''ReportAmtKryptonTextBox control.
    '''</summary>
    Friend WithEvents ReportAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

    '''<summary>
    '''QueryLink1 control.
    '''</summary>
    Friend WithEvents QueryLink1 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''QueryLink14 control.
    '''</summary>
    Friend WithEvents QueryLink14 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''QueryLink9 control.
    '''</summary>
    Friend WithEvents QueryLink9 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''QueryLink13 control.
    '''</summary>
    Friend WithEvents QueryLink13 As Global.velvatix.UI.QueryLink

    '''<summary>
    '''QueryLink8 control.
    '''</summary>
    Friend WithEvents QueryLink8 As Global.velvatix.UI.QueryLink

End Class
End Namespace
