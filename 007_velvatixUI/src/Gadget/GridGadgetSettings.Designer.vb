Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnQueryDesigner As Gizmox.WebGUI.Forms.Button
    Friend WithEvents labQdId As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QdIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navDataSource As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navVisual As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents lnkRemove As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkAdd As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents labDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents navAction As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents txtArgument As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCommand As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As QueryLink
    Friend WithEvents labArgument As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtAutoUpdate As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents labAutoUpdate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labMinute As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtExcelTemplate As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNameRange As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labExcelRange As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labExcelTemplate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labDesign As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkP10 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP9 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP8 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP7 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labUseParameters As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkL1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSelectedChange As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labSelectedChangeEvent As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkShowSelector As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labShowSelector As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Arg9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg8 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg7 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg6 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCmd9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Arg0 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCmd8 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink12 As QueryLink
    Friend WithEvents QueryLink11 As QueryLink
    Friend WithEvents txtCmd7 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As QueryLink
    Friend WithEvents txtCmd6 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As QueryLink
    Friend WithEvents txtCmd5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As QueryLink
    Friend WithEvents txtCmd4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As QueryLink
    Friend WithEvents txtCmd3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As QueryLink
    Friend WithEvents txtCmd2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As QueryLink
    Friend WithEvents txtCmd1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As QueryLink
    Friend WithEvents txtCmd0 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents chkShowNavigator As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkShowGroupHeader As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labShowNavigator As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labShowGroupHeader As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkShowFilter As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labShowFilter As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labDecimalPlace As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkReverseSign As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labReverseSign As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDecimalPlace As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkPopUp As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labPopUp As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkHierarchy As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbHierarchy As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbColumn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtColumn0 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn8 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn7 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn6 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtColumn1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink22 As QueryLink
    Friend WithEvents QueryLink21 As QueryLink
    Friend WithEvents QueryLink20 As QueryLink
    Friend WithEvents QueryLink19 As QueryLink
    Friend WithEvents QueryLink18 As QueryLink
    Friend WithEvents QueryLink17 As QueryLink
    Friend WithEvents QueryLink16 As QueryLink
    Friend WithEvents QueryLink15 As QueryLink
    Friend WithEvents QueryLink14 As QueryLink
    Friend WithEvents QueryLink13 As QueryLink
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkBorder As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbBorder As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
