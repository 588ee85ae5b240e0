' Builds editors and their layout items from cell descriptions for the layout renderer.
' BuildLayoutControlItem calls GetEditor, wraps the result in a layout item, and sets the item's
' name, caption and text visibility. GetEditor chooses the editor from the cell's control type, or
' from the forced type when one is given. Label-like cells and locked cells become velvatixLabel.
' An unlocked, unwrapped cell becomes velvatixButtonEdit. The other control types, and the two
' table-range builders, go to Helper.ExceptionThower.BusinessRuleStop.
Imports Gizmox.WebGUI.Forms

Namespace Forms
Public Class velvatixEditorFactory

    ''' <summary>
    ''' Wraps the editor from GetEditor in a layout item. A label editor gets a
    ''' velvatixLabelLayoutItem, and every other editor gets a plain LayoutControlItem.
    ''' </summary>
    Public Shared Function BuildLayoutControlItem(ByVal info As BO.Forms.CellInfo, Optional ByVal forceType As BO.Forms.CtrlType = Nothing) As UI.Layout.LayoutControlItem
        Dim editor As IpbsEditor = GetEditor(info, forceType)
        Dim oItm As Layout.LayoutControlItem
        If editor IsNot Nothing AndAlso TypeOf editor Is velvatixButtonEdit Then
            oItm = New Layout.LayoutControlItem
        ElseIf TypeOf editor Is velvatixLabel Then
            oItm = New velvatixLabelLayoutItem
        Else
            oItm = New Layout.LayoutControlItem
        End If
        ' A forced checkbox item gets a different name from the item built for the same cell
        ' without forcing. For a cell named "Qty", the names are "lcichkQty" and "lciQty".
        If forceType = BO.Forms.CtrlType.CHKB Then
            oItm.Name = String.Format("lcichk{0}", info.Name)
        Else
            oItm.Name = String.Format("lci{0}", info.Name)
        End If
        ' The caption is a resource string. Its key comes from Nz, which chooses between
        ' MappedToField and Name, so a field mapping and the cell name can both supply the key.
        oItm.Text = Helper.SatResourceProxy.ResStr(velvatix.Helper.StrUtilities.Nz(info.MappedToField, info.Name))
        oItm.Control = editor
        ' The editor decides whether the item shows its caption.
        ' DefaultRenderVisitor.RenderLayoutControlItem reads this flag before it draws a caption
        ' label.
        oItm.IsTextVisible = editor.TextVisible
        oItm.ImageToTextDistance = BO.Forms.FormGlobalParameters.ImageToTextDistance

        Return oItm
    End Function

    ''' <summary>
    ''' Returns Nothing for a null cell. Otherwise it works through the effective control type in
    ''' order, from the specific types down to the format-driven fallback.
    ''' </summary>
    Public Shared Function GetEditor(ByVal info As BO.Forms.CellInfo, Optional ByVal forceType As BO.Forms.CtrlType = Nothing) As IpbsEditor
        If info Is Nothing Then Return Nothing

        Dim editor As IpbsEditor

        Dim ctrlType As BO.Forms.CtrlType = info.ControlType
        ' A forced type other than Undefined replaces the control type stored on the cell, so one
        ' cell can be rendered as a different kind of editor.
        If forceType <> BO.Forms.CtrlType.Undefined Then ctrlType = forceType

        If ctrlType = BO.Forms.CtrlType.CHKB Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.CMB Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.LSTB Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.TaskList Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.RADIO_BTNS Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.NumUpDwn Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.IMG Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.IMGBTN Then
            Helper.ExceptionThower.BusinessRuleStop("Not implemented")
        ElseIf ctrlType = BO.Forms.CtrlType.LBL_LINK OrElse ctrlType = BO.Forms.CtrlType.LBL Then
            editor = velvatixLabel.CreateLable(info)
        Else
            If info.Format.WrapText Then
                If info.Format.Locked Then
                    editor = velvatixLabel.CreateLable(info)
                Else
                    Helper.ExceptionThower.BusinessRuleStop("Not implemented")
                End If
            Else
                If info.Format.Locked Then
                    editor = velvatixLabel.CreateLable(info)
                Else
                    ' The lookup code is compared case-insensitively, so "month" and "MONTH" take
                    ' the same branch as "Month".
                    If info.LookupCode.Equals("Month", StringComparison.OrdinalIgnoreCase) Then
                        Helper.ExceptionThower.BusinessRuleStop("Not implemented")
                    Else
                        ' An unlocked, non-wrapping cell with any other lookup code gets a button
                        ' edit.
                        editor = velvatixButtonEdit.CreateButtonEdit(info)
                    End If
                End If

            End If
        End If


        Return editor
    End Function

    Public Shared Function BuildGridLayoutcontrolItem(ByVal info As BO.Forms.TableRangeInfo) As Layout.LayoutControlItem
        Helper.ExceptionThower.BusinessRuleStop("Not implemented")
    End Function

    Public Shared Function BuildTreeLayoutControlItem(ByVal info As BO.Forms.TableRangeInfo) As Layout.LayoutControlItem
        Helper.ExceptionThower.BusinessRuleStop("Not implemented")

    End Function
End Class
End Namespace
