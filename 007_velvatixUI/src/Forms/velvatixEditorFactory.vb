' Builds layout items that host cell editors on a form. GetEditor chooses the editor from the
' cell's control type, or from a forced type when one is given, and falls back to the cell format.
' BuildLayoutControlItem then wraps that editor in the layout item subclass matching its class and
' fills in name, caption and binding. Table ranges instead get a grid hosted in a grid layout
' item.
Imports velvatix.BO.Forms
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UI.Layout
Namespace Forms
Public Class velvatixEditorFactory
    ''' <summary>
    ''' A forced CheckBox gets the "lcichk" prefix. For a cell named Total the item is lcichkTotal
    ''' rather than lciTotal, so it can sit beside the default item for that cell.
    ''' </summary>
    Public Shared Function BuildLayoutControlItem(ByVal info As CellInfo, Optional ByVal forceType As CtrlType = CtrlType.None) As LayoutControlItem

        Dim editor As IpbsEditor = GetEditor(info, forceType)
        Dim aCtrlitem As LayoutControlItem
        ' Button edits get the base item, the same as the final fallback branch.
        If TypeOf editor Is velvatixButtonEdit Then
            aCtrlitem = New LayoutControlItem
        ElseIf TypeOf editor Is velvatixCombo Then
            aCtrlitem = New velvatixComboLayoutItem
        ElseIf TypeOf editor Is velvatixCheckBox Then
            aCtrlitem = New velvatixCheckBoxLayoutItem
        ElseIf TypeOf editor Is velvatixRadio Then
            aCtrlitem = New velvatixRadioLayoutItem
        ElseIf TypeOf editor Is velvatixLabel Then
            aCtrlitem = New velvatixLabelLayoutItem
        Else
            aCtrlitem = New LayoutControlItem
        End If

        If forceType = CtrlType.CheckBox Then
            aCtrlitem.Name = String.Format("lcichk{0}", info.Name)
        Else
            aCtrlitem.Name = String.Format("lci{0}", info.Name)
        End If

        aCtrlitem.CustomizationFormText = Nz(info.MappedToField, info.Name)
        ' The caption key is the same one used for CustomizationFormText; only the displayed Text
        ' goes through the resource lookup.
        aCtrlitem.Text = SatResourceProxy.ResStr(Nz(info.MappedToField, info.Name))
        ' The editors defined in this document all derive from Control, as this cast requires.
        aCtrlitem.Control = CType(editor, Control)
        ' Labels and links report False here and memo boxes report True, so the item shows its
        ' caption only for editors that ask for it.
        aCtrlitem.IsTextVisible = editor.TextVisible()
        aCtrlitem.ImageToTextDistance = FormGlobalParameters.ImageToTextDistance
        ' Binding by info.Name matches GetValueID on the editors, which returns the same name
        ' whenever cell info is set.
        aCtrlitem.BindingName = info.Name
        Return aCtrlitem
    End Function

    ''' <summary>
    ''' Explicit control types are tested first, and the format decides only after they all fail.
    ''' Wrapped text gives a label when locked and a memo box otherwise. Locked unwrapped text gives
    ''' a label, and everything else gets a button edit. For example, WrapText False with Locked
    ''' False ends in CreateButtonEdit.
    ''' </summary>
    Private Shared Function GetEditor(ByVal info As CellInfo, Optional ByVal forceType As CtrlType = CtrlType.None) As IpbsEditor
        If info Is Nothing Then Return Nothing
        Dim ctrlType As CtrlType = info.ControlType
        ' A forced type replaces the cell's own type for the whole selection below.
        If forceType <> CtrlType.None Then ctrlType = forceType
        Dim editor As IpbsEditor
        editor = Nothing
        If ctrlType = CtrlType.CheckBox Then
            editor = velvatixCheckBox.CreateCheckBox(info)
        ElseIf ctrlType = CtrlType.Radio Then
            editor = velvatixRadio.CreateRadio(info)
        ElseIf ctrlType = CtrlType.[ProgressBar] Then
            editor = velvatixProgress.CreateBar(info)
        ElseIf ctrlType = CtrlType.ImageBox Then
            ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = CtrlType.LinkLabel Then
            editor = velvatixLink.CreateLinkEdit(info)
        ElseIf ctrlType = CtrlType.Button Then
            editor = velvatixButton.CreateButton(info)
        ElseIf ctrlType = CtrlType.ComboBox Then
            editor = velvatixCombo.CreateCombo(info)
        ElseIf ctrlType = CtrlType.GridColTextBox Then
            ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = CtrlType.Labellable OrElse ctrlType = CtrlType.Text Then
            editor = velvatixLabel.CreateLable(info)
        ElseIf info.Format.WrapText Then
            If info.Format.Locked Then
                editor = velvatixLabel.CreateLable(info)
            Else
                editor = velvatixMemoBox.CreateMemoBox(info)
            End If

        ElseIf info.Format.Locked Then
            editor = velvatixLabel.CreateLable(info)
        ElseIf info.LookupCode.Equals("Month", StringComparison.OrdinalIgnoreCase) Then
            editor = velvatixButtonEdit.CreateButtonEdit(info)
        Else
            editor = velvatixButtonEdit.CreateButtonEdit(info)
        End If

        Return editor
    End Function

    Public Shared Function BuildGridLayoutcontrolItem(ByVal info As TableRangeInfo) As LayoutControlItem
        Dim aCtrlitem As New velvatixGridLayoutItem
        ' The name and caption key come from the range itself, and the displayed Text is resolved
        ' from the same key as the customization text.
        aCtrlitem.Name = String.Format("lcig{0}", info.ToString)
        aCtrlitem.CustomizationFormText = Nz(info._nameRange, info.Name)
        aCtrlitem.Text = SatResourceProxy.ResStr(aCtrlitem.CustomizationFormText)
        Dim grdSetting As velvatixGrid = velvatixGrid.CreateGrid(info)
        aCtrlitem.Control = grdSetting
        Return aCtrlitem
    End Function

    Public Shared Function BuildTreeLayoutControlItem(ByVal info As TableRangeInfo) As LayoutControlItem
        ExceptionThower.BusinessRuleStop("Not implemented")
        Return Nothing
    End Function
End Class
End Namespace
