' Declares the controls of an item screen built on Gizmox Visual WebGUI: a binding source, a
' header panel with text boxes and labels, and a tab control with general, value, analysis and
' account pages. Every field is Friend WithEvents, so any code in the assembly can reach a
' control, and methods can attach to its events with a Handles clause. Nothing here creates or
' places the controls, so each field stays Nothing until it is assigned, and any handler tied to
' it only runs once that happens.
Imports Gizmox.WebGUI.Forms

Namespace PB
Partial Public Class IRTUI
  Inherits UIGenPart

#Region "Designer"
  ''' <summary>
  ''' WithEvents means that if a new object is assigned to this field, handlers bound through
  ''' Handles move to the new object and leave the old one.
  ''' </summary>
  Friend WithEvents IRTBindingSource As Gizmox.WebGUI.Forms.BindingSource
  Friend WithEvents KPanel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
  Friend WithEvents AltItemCodeTextBox As Gizmox.WebGUI.Forms.TextBox
  ''' <summary>
  ''' The name is lowercase and differs only in case from the LOOKUP-style labels. Visual Basic
  ''' identifiers ignore case, so a new member spelled Key would clash with this field.
  ''' </summary>
  Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ItemTemplateTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
  ''' <summary>
  ''' Several labels share the stem of their text box (COMMCODE and CommCodeTextBox, LOOKUP and
  ''' LookupTextBox). When adding a field, keep the label name bare and add the TextBox suffix so
  ''' the two names stay distinct.
  ''' </summary>
  Friend WithEvents COMMENTS As Gizmox.WebGUI.Forms.Label
  Friend WithEvents CommCodeTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents COMMCODE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents CommentsTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ALTITEMCODE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents LOOKUP As Gizmox.WebGUI.Forms.Label
  Friend WithEvents ItemTemplateLabel As Gizmox.WebGUI.Forms.Label
  ''' <summary>
  ''' The tab control holds four pages declared below: navGENERAL, navVALUE, navAnalysis and
  ''' navGLIACCOUNTS.
  ''' </summary>
  Friend WithEvents IRTNavigator As Gizmox.WebGUI.Forms.TabControl
  Friend WithEvents navGENERAL As Gizmox.WebGUI.Forms.TabPage
  Friend WithEvents lbGeneral As Gizmox.WebGUI.Forms.Label
  Friend WithEvents lbControl As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UnitSaleTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents lbAssemblyLevel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UnitStockTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents lbAllocation As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UnitWghtTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents StFreqTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents ProcessCompTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents SuppCntrlTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents CustCntrlTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents UNITSALE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents StFreq As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UNITSTOCK As Gizmox.WebGUI.Forms.Label
  Friend WithEvents AssemblyLevelTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents SuppCntrl As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UNITWGHT As Gizmox.WebGUI.Forms.Label
  Friend WithEvents AllocMethTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents AllocMeth As Gizmox.WebGUI.Forms.Label
  Friend WithEvents CustCntrl As Gizmox.WebGUI.Forms.Label
  Friend WithEvents ProcessComp As Gizmox.WebGUI.Forms.Label
  Friend WithEvents AssemblyLevel As Gizmox.WebGUI.Forms.Label
  ''' <summary>
  ''' The value page pairs each cost and price text box with a label of matching stem. The four base
  ''' prices follow the same pattern with numbered fields, BasePrice1TextBox to BasePrice4TextBox
  ''' with labels BASEPRICE1 to BASEPRICE4.
  ''' </summary>
  Friend WithEvents navVALUE As Gizmox.WebGUI.Forms.TabPage
  Friend WithEvents COSTINGVALUE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents LatCostTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents AveCostTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents StdCostTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents DefPurchPriceTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents UpdPurchPriceTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents BASEPRICE4 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents BasePrice1TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents BasePrice2TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents BASEPRICE3 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents BasePrice3TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents BasePrice4TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents BASEPRICE2 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents BASEPRICE1 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents UPDPURCHPRICE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents AVECOST As Gizmox.WebGUI.Forms.Label
  Friend WithEvents PRICEUPDATEPLANNING As Gizmox.WebGUI.Forms.Label
  Friend WithEvents DEFPURCHPRICE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents PURCHASEPRICE As Gizmox.WebGUI.Forms.Label
  Friend WithEvents LATCOST As Gizmox.WebGUI.Forms.Label
  Friend WithEvents STDCOST As Gizmox.WebGUI.Forms.Label
  ''' <summary>
  ''' The analysis page has ten slots, numbered 0 to 9. Each slot has a LinkLabel lbAnalIn, a
  ''' TextBox AnalInTextBox and a QueryLink QueryLinkIn. The slots are declared out of numeric
  ''' order, so look a slot up by its digit.
  ''' </summary>
  Friend WithEvents navAnalysis As Gizmox.WebGUI.Forms.TabPage
  Friend WithEvents lbAnalI0 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents QueryLinkI9 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI9 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI9TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents AnalI0TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI4 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI4 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI4TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents AnalI1TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI8 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI8 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI8TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents AnalI2TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI3 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI3 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI3TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI7 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI7 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI7TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI2 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI2 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI5TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI6 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI6 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents AnalI6TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents QueryLinkI1 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI1 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents QueryLinkI5 As velvatix.UI.QueryLink
  Friend WithEvents lbAnalI5 As Gizmox.WebGUI.Forms.LinkLabel
  Friend WithEvents QueryLinkI0 As velvatix.UI.QueryLink
  ''' <summary>
  ''' Only one control is declared for the account page, the SalesAcc link label.
  ''' </summary>
  Friend WithEvents navGLIACCOUNTS As Gizmox.WebGUI.Forms.TabPage
  Friend WithEvents SalesAcc As Gizmox.WebGUI.Forms.LinkLabel
#End Region

End Class
End Namespace
