Imports Gizmox.WebGUI.Forms

Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEUI
    Inherits cmdUIPart

    Friend WithEvents WP As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents JrnalTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LinesBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DebitTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CreditTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnBalanceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalSrceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalSrce As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Debit As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Credit As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UnBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalLineTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Treference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalLine As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Period As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetIndTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetSubTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetSub As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetInd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OtherAmtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OtherAmt As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Amount As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OCreditTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ODebitTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents D_C As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbPostingTarget As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OUnBalanceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CALink As QueryLink
    Friend WithEvents ARLink As QueryLink
    Friend WithEvents CNLink As QueryLink
    Friend WithEvents T0Link As QueryLink
    Friend WithEvents T1Link As QueryLink
    Friend WithEvents T2Link As QueryLink
    Friend WithEvents T3Link As QueryLink
    Friend WithEvents T4Link As QueryLink
    Friend WithEvents T5Link As QueryLink
    Friend WithEvents T6Link As QueryLink
    Friend WithEvents T7Link As QueryLink
    Friend WithEvents T8Link As QueryLink
    Friend WithEvents T9Link As QueryLink
    Friend WithEvents AnalT0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents TdateLink As CalendarLink
    Friend WithEvents DueDateLink As CalendarLink
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.LinkLabel
End Class
End Namespace
