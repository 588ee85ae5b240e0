Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace Forms
    Partial Class UIRender

        ''' <summary>
        ''' A panel of the form: its own container, as large as its cells reach, holding their
        ''' controls and pictures placed from its top left cell; docked under the panels before it.
        ''' </summary>
        Friend Shared Function AddPanel(ByVal pPanelInfo As BO.Forms.PanelInfo, ByVal pRoot As Control, _
                                        Optional ByVal ValidatedHandler As EventHandler = Nothing, _
                                        Optional ByVal KeyPressHandler As KeyPressEventHandler = Nothing, _
                                        Optional ByVal KeyDownHandler As KeyEventHandler = Nothing, _
                                        Optional ByVal ClickEventHandler As LinkLabelLinkClickedEventHandler = Nothing) As Panel
            Dim lPanel As New Panel With {.Name = pPanelInfo.PanelName, .BackColor = Color.Transparent}
            pRoot.Controls.Add(lPanel)
            For Each info As BO.Forms.CellInfo In pPanelInfo.CellInfos
                AddControls(lPanel, info, ValidatedHandler, KeyPressHandler, KeyDownHandler, ClickEventHandler)
            Next
            Dim cells = pPanelInfo.CellInfos
            lPanel.Height = If(cells.Count = 0, 0, cells.Max(Function(c) c.Y1 + c.Height)) + 2
            lPanel.Width = If(cells.Count = 0, 0, cells.Max(Function(c) c.X1 + c.Width)) + 2
            lPanel.Dock = DockStyle.Top
            lPanel.BringToFront()
            Return lPanel
        End Function

        ''' <summary>
        ''' An editable cell: a text box showing the cell's text (a wrapped cell several lines), its
        ''' changes reported through the handlers; read-only where the form or the cell is.
        ''' </summary>
        Private Shared Function AddTextBox(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Control, _
                                           Optional ByVal ValidatedHandler As EventHandler = Nothing, _
                                           Optional ByVal KeyPressHandler As KeyPressEventHandler = Nothing, _
                                           Optional ByVal KeyDownHandler As KeyEventHandler = Nothing) As TextBox
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            Dim lBox As New TextBox
            pPanel.Controls.Add(lBox)
            lBox.BorderStyle = BorderStyle.None
            lBox.Multiline = pCellInfo.Format.WrapText
            DecorateControl(lBox, pCellInfo)
            lBox.Text = pCellInfo.Text
            RenderBorder(pPanel, pCellInfo)
            If pCellInfo.IsReadonly OrElse pCellInfo.Locked Then
                lBox.SetToReadOnly()
            Else
                If ValidatedHandler IsNot Nothing Then AddHandler lBox.Validated, ValidatedHandler
                If KeyPressHandler IsNot Nothing Then AddHandler lBox.KeyPress, KeyPressHandler
                If KeyDownHandler IsNot Nothing Then AddHandler lBox.KeyDown, KeyDownHandler
            End If
            Return lBox
        End Function

        ''' <summary>A cell shown in a box that can be selected and copied but not changed.</summary>
        Private Shared Function AddReadOnlyTextBox(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Control) As TextBox
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            Dim lBox As New TextBox
            pPanel.Controls.Add(lBox)
            lBox.BorderStyle = BorderStyle.None
            DecorateControl(lBox, pCellInfo)
            lBox.Text = pCellInfo.Text
            lBox.SetToReadOnly()
            lBox.TabStop = False
            RenderBorder(pPanel, pCellInfo)
            Return lBox
        End Function
    End Class
End Namespace
