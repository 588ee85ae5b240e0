' Builds Gizmox WebGUI controls from spreadsheet cell descriptions, places them on a panel at each
' cell's pixel rectangle, and later refreshes them when cell values or conditional formats change.
' AddControls picks a builder by the cell's control type. Most builders add the control to the
' panel, style and size it through DecorateControl and SetControlSizeAndPosition, then draw the
' cell's borders as thin panels through RenderBorder and DrawBorder. The CellInfo is left in the
' new control's Tag, and UpdateControlValue later reads it to decide whether a combo box must
' reload its list. A lookup link attaches to the text box added just before it, so a lookup cell
' has to be rendered right after its text box cell.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper

Namespace Forms
    Partial Class UIRender

        ''' <summary>
        ''' Returns the created control, or Nothing in these cases: either argument is Nothing, the
        ''' cell has zero width or height, a lookup link finds no text box to attach to, or a
        ''' builder throws (the exception is logged, not rethrown). Cell types with no matching
        ''' branch fall through to a plain label. Only text boxes get the key handlers and only link
        ''' labels get the click handler; check boxes, combo boxes, radio buttons, buttons and
        ''' lookup description labels get ValidatedHandler on their change or click event instead.
        ''' </summary>
        Friend Shared Function AddControls(ByVal pPanel As Control, ByVal info As BO.Forms.CellInfo, _
                                              Optional ByVal ValidatedHandler As EventHandler = Nothing, _
                                              Optional ByVal KeyPressHandler As KeyPressEventHandler = Nothing, _
                                              Optional ByVal KeyDownHandler As KeyEventHandler = Nothing, _
                                              Optional ByVal ClickEventHandler As LinkLabelLinkClickedEventHandler = Nothing _
                                                  ) As Control
            If pPanel Is Nothing OrElse info Is Nothing Then Return Nothing
            Try
                If info.ControlType = BO.Forms.CtrlType.ComboBox Then Return AddComboBox(info, pPanel, ValidatedHandler)
                If info.ControlType = BO.Forms.CtrlType.RadioButton Then Return AddRadioButton(info, pPanel, ValidatedHandler)
                If info.ControlType = BO.Forms.CtrlType.CheckBox Then Return AddCheckBox(info, pPanel, ValidatedHandler)
                If info.ControlType = BO.Forms.CtrlType.Button Then Return AddButton(info, pPanel, ValidatedHandler)
                If info.ControlType = BO.Forms.CtrlType.Label Then Return AddLabel(info, pPanel)
                If info.ControlType = BO.Forms.CtrlType.LinkLabel Then Return AddLinkLabel(info, pPanel, ClickEventHandler)
                If info.ControlType = BO.Forms.CtrlType.ReadonlyBox Then Return AddReadOnlyTextBox(info, pPanel)
                If info.ControlType = BO.Forms.CtrlType.TextBox Then Return AddTextBox(info, pPanel, ValidatedHandler, KeyPressHandler, KeyDownHandler)
                If info.ControlType = BO.Forms.CtrlType.LookupLink Then Return AddLookupLink(info, pPanel, ValidatedHandler)
                Return AddLabel(info, pPanel)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Draws a sheet picture or drawn line at its pixel rectangle. Errors are logged with the
        ''' image description and the panel name, and nothing is rethrown.
        ''' </summary>
        Friend Shared Sub AddImage(ByVal pImageInfo As BO.Forms.ExcelUIInfo, ByVal pPanel As Control)
            Try
                ' A line becomes a 1-pixel panel along its longer side: a 200 by 3 rectangle gives
                ' a 200 by 1 horizontal line, while a square falls into the vertical branch. The
                ' line is sent to the back so cell controls stay above it.
                If pImageInfo.ControlType = BO.Forms.CtrlType.Line Then
                    Dim lPanel As New Panel
                    lPanel.Left = pImageInfo.X1
                    lPanel.Top = pImageInfo.Y1
                    If pImageInfo.Width > pImageInfo.Height Then
                        lPanel.Width = pImageInfo.Width
                        lPanel.Height = 1
                    Else
                        lPanel.Width = 1
                        lPanel.Height = pImageInfo.Height
                    End If
                    pPanel.Controls.Add(lPanel)
                    lPanel.SendToBack()
                    Exit Sub
                End If
                ' Zero-sized entries and entries without image data are skipped silently.
                If pImageInfo.Height = 0 OrElse pImageInfo.Width = 0 Then Exit Sub
                If pImageInfo.Image Is Nothing = True Then Exit Sub

                Dim lImg As New PictureBox
                ' The picture box is added before it is sized. The image is stretched to fill the
                ' rectangle, and the box is brought to the front of the panel.
                pPanel.Controls.Add(lImg)
                lImg.BackColor = Color.Transparent
                lImg.Image = velvatixRes.ReportImg(pImageInfo.GetImageId(), pImageInfo.Image, pImageInfo.LatestImage)
                lImg.Height = pImageInfo.Height
                lImg.Left = pImageInfo.X1
                lImg.Top = pImageInfo.Y1
                lImg.Width = pImageInfo.Width
                lImg.SizeMode = PictureBoxSizeMode.StretchImage
                lImg.BringToFront()
            Catch ex As Exception
                TextLogger.Log("Error adding {0} to {1}", pImageInfo.ToString(), pPanel.Name)
            End Try
        End Sub

        ''' <summary>
        ''' Pushes a changed cell value into a control that was built earlier and, when
        ''' HavingNewConditionalFormat is set, also its conditional colours and font. The branch is
        ''' chosen by the control's runtime type, so a radio group is matched through its
        ''' FlowLayoutPanel container, not through a single RadioButton. eProvider is used only for
        ''' text and combo boxes, and for those it must not be Nothing because SetError is called on
        ''' it.
        ''' </summary>
        Friend Shared Sub UpdateControlValue(ByVal ctr As Control, ByVal pCellinfo As BO.Forms.CellInfo, _
                                    ByVal eProvider As ErrorProvider)

            ' When a conditional format makes the background equal to the foreground, the text
            ' would be invisible, so the control is hidden and made read-only; any other colour
            ' pair shows the control and makes it editable again. Cells marked read-only are
            ' skipped here.
            If pCellinfo.HavingNewConditionalFormat AndAlso Not pCellinfo.IsReadonly Then
                If pCellinfo.BackColor = pCellinfo.ForeColor Then
                    ctr.SetToReadOnly
                    ctr.Visible = False
                Else
                    If pCellinfo.IsReadonly Then
                    Else
                        ctr.Visible = True
                        ctr.SetToEditable
                    End If
                End If
            End If
            If TypeOf ctr Is TextBox Then
                ctr.Tag = pCellinfo
                ctr.Text = pCellinfo.Text
                Dim lBox As TextBox = CType(ctr, TextBox)
                If pCellinfo.HavingNewConditionalFormat Then
                    lBox.BackColor = pCellinfo.BackColor
                    lBox.ForeColor = pCellinfo.ForeColor
                    ' Size20 holds the font size in twentieths of a point, so a value of 220 gives
                    ' an 11-point font.
                    Dim lfont = New Font(pCellinfo.Format.Font.Name, pCellinfo.Format.Font.Size20 / 20, FlexCel.Core.ExcelFont.ConvertFontStyle(pCellinfo.Format.Font), GraphicsUnit.Point)
                    lBox.Font = lfont
                End If

                ' The old error is cleared first so a cell that has become valid loses its icon;
                ' an invalid cell then gets the icon with the cell's own error message.
                ClearErrorIcon(eProvider, ctr)
                If pCellinfo.IsValid = False Then
                    SetErrorIcon(eProvider, ctr, pCellinfo.GetCellErrorMessage)
                End If

            ElseIf TypeOf ctr Is ComboBox Then
                Dim lCombo As ComboBox = CType(ctr, ComboBox)

                ' Tag still holds the previous CellInfo at this point, so comparing the two lookup
                ' tags detects a changed lookup and triggers a reload. Assigning the new CellInfo
                ' to Tag before this check would make both tags always equal. Tag is read
                ' late-bound, so it must be a CellInfo, which SetControlSizeAndPosition
                ' guarantees.
                If pCellinfo.CurrentLookupTag <> lCombo.Tag.CurrentLookupTag Then
                    Dim infolist = ReadInfoListFrom_XLB_EB_Tag(pCellinfo.CurrentLookupTag)
                    lCombo.Items.Clear()
                    lCombo.Items.AddRange(infolist.ToArray)
                End If

                ctr.Tag = pCellinfo
                Dim lText As String = String.Empty
                ' The display text is set only when no item is selected and the cell has items.
                ' The cell value is looked up as a key in ItemDic, and that entry's Description is
                ' the text shown.
                If lCombo.SelectedIndex = -1 AndAlso pCellinfo.Items IsNot Nothing Then
                    Dim key As String = Nz(pCellinfo.Value, String.Empty)
                    If pCellinfo.ItemDic IsNot Nothing _
                        AndAlso pCellinfo.ItemDic().ContainsKey(key) Then
                        lText = pCellinfo.ItemDic()(key).Description
                    End If
                    lCombo.Text = Nz(lText, pCellinfo.Text)
                End If
                If pCellinfo.HavingNewConditionalFormat Then
                    lCombo.BackColor = pCellinfo.BackColor
                    lCombo.ForeColor = pCellinfo.ForeColor
                    Dim lfont = New Font(pCellinfo.Format.Font.Name, pCellinfo.Format.Font.Size20 / 20, FlexCel.Core.ExcelFont.ConvertFontStyle(pCellinfo.Format.Font), GraphicsUnit.Point)
                    lCombo.Font = lfont
                End If

                ClearErrorIcon(eProvider, ctr)
                If pCellinfo.IsValid = False Then
                    SetErrorIcon(eProvider, ctr, pCellinfo.GetCellErrorMessage)
                End If

            ElseIf TypeOf ctr Is CheckBox Then
                Dim lBox As CheckBox = CType(ctr, CheckBox)
                ' The pattern matches values that start with True, 1 or Y, so "Yes" or "10" check
                ' the box and other values clear it.
                lBox.Checked = pCellinfo.Value.MatchesRegExp("^True|^1|^Y", True)

            ElseIf TypeOf ctr Is Button Then
                ctr.Text = pCellinfo.Text

            ElseIf TypeOf ctr Is Label Then
                ctr.Text = pCellinfo.Text
                Dim lBox As Label = CType(ctr, Label)
                If pCellinfo.HavingNewConditionalFormat Then
                    lBox.ForeColor = pCellinfo.ForeColor
                    Dim lfont = New Font(pCellinfo.Format.Font.Name, pCellinfo.Format.Font.Size20 / 20, FlexCel.Core.ExcelFont.ConvertFontStyle(pCellinfo.Format.Font), GraphicsUnit.Point)
                    lBox.Font = lfont
                End If

            ElseIf TypeOf ctr Is FlowLayoutPanel Then
                ' Each child radio button carries its item code in Tag. The first button whose
                ' code equals the cell text is checked and the scan stops. When no code matches,
                ' the checked state is left unchanged.
                Dim lValue = pCellinfo.Text

                For Each ch In ctr.Controls
                    If TypeOf ch Is RadioButton Then
                        Dim rd As RadioButton = CType(ch, RadioButton)

                        If lValue = DNz(rd.Tag, String.Empty) Then
                            rd.Checked = True
                            Exit For
                        End If
                    End If
                Next

            Else
                ' Any other control type gets the text and, under a conditional format, both
                ' colours and the font.
                ctr.Text = pCellinfo.Text

                If pCellinfo.HavingNewConditionalFormat Then
                    ctr.BackColor = pCellinfo.BackColor
                    ctr.ForeColor = pCellinfo.ForeColor
                    Dim lfont = New Font(pCellinfo.Format.Font.Name, pCellinfo.Format.Font.Size20 / 20, FlexCel.Core.ExcelFont.ConvertFontStyle(pCellinfo.Format.Font), GraphicsUnit.Point)
                    ctr.Font = lfont
                End If
            End If
        End Sub

        ''' <summary>
        ''' Applies a cell's position, size, font, colours and alignment to a new control, choosing
        ''' the styling by control type. It starts with SetControlSizeAndPosition, so the control
        ''' also receives the cell address as Name and the CellInfo as Tag. When UseSystemTheme is
        ''' set, text boxes, buttons and radio buttons keep their default colours and fonts.
        ''' </summary>
        Private Shared Sub DecorateControl(ctr As Control, pCellInfo As BO.Forms.CellInfo)
            SetControlSizeAndPosition(ctr, pCellInfo)
            Dim lfont = New Font(pCellInfo.Format.Font.Name, pCellInfo.Format.Font.Size20 / 20, FlexCel.Core.ExcelFont.ConvertFontStyle(pCellInfo.Format.Font), GraphicsUnit.Point)

            If TypeOf ctr Is TextBox Then
                If pCellInfo.UseSystemTheme = False Then
                    Dim lBox As TextBox = CType(ctr, TextBox)
                    ' A text box gets the cell fill and font only when the cell has a fill
                    ' pattern. Without one it is drawn on white with the default font. In both
                    ' cases the foreground follows the cell.
                    If pCellInfo.Format.FillPattern.Pattern <> FlexCel.Core.TFlxPatternStyle.None Then
                        lBox.BackColor = pCellInfo.BackColor
                        lBox.Font = lfont
                    Else
                        lBox.BackColor = Color.White
                    End If

                    lBox.ForeColor = pCellInfo.ForeColor
                End If

            ElseIf TypeOf ctr Is ComboBox Then
                Dim lCombo As ComboBox = CType(ctr, ComboBox)
                ' Without a fill the combo is transparent with black text. With a fill only the
                ' font is applied here. AddComboBox sets both colours again after this call.
                If pCellInfo.Format.FillPattern.Pattern = FlexCel.Core.TFlxPatternStyle.None Then
                    lCombo.BackColor = Color.Transparent
                    lCombo.ForeColor = Color.Black
                Else
                    lCombo.Font = lfont
                End If

            ElseIf TypeOf ctr Is Button Then
                ctr.Text = pCellInfo.Text
                If pCellInfo.UseSystemTheme = False Then
                    Dim lBtn As Button = CType(ctr, Button)
                    lBtn.Font = lfont
                    lBtn.ForeColor = pCellInfo.ForeColor

                    lBtn.TextAlign = pCellInfo.ContentAlignment()
                    ' Right-aligned text is placed before the image, so the icon sits on the far
                    ' side. Every other alignment puts the icon first.
                    If lBtn.TextAlign = ContentAlignment.BottomRight OrElse _
                        lBtn.TextAlign = ContentAlignment.TopRight OrElse
                        lBtn.TextAlign = ContentAlignment.MiddleRight Then
                        lBtn.TextImageRelation = TextImageRelation.TextBeforeImage
                    Else
                        lBtn.TextImageRelation = TextImageRelation.ImageBeforeText
                    End If
                End If
                ' Buttons are at least 30 pixels tall, replacing the inset height. A 20-pixel cell
                ' gives a 30-pixel button, and a 40-pixel cell gives a 40-pixel one.
                ctr.Height = Math.Max(pCellInfo.Height, 30)

            ElseIf TypeOf ctr Is LinkLabel Then
                ctr.Text = pCellInfo.Text
                Dim llink As LinkLabel = CType(ctr, LinkLabel)
                llink.ImageAlign = ContentAlignment.MiddleLeft
                llink.TextAlign = pCellInfo.ContentAlignment()
                ctr.TabStop = False

            ElseIf TypeOf ctr Is FlowLayoutPanel Then
                Dim fl As FlowLayoutPanel = CType(ctr, FlowLayoutPanel)
                fl.BorderStyle = BorderStyle.None

                ' The radio group panel takes the cell background whatever the theme setting.
                fl.BackColor = pCellInfo.BackColor

                Dim lValue = pCellInfo.Text
                ' Buttons are compared in order. The first whose Tag equals the cell text is
                ' checked and the scan stops. Each earlier non-matching button takes the cell's
                ' alignment, colour and font unless the system theme is used. When called from
                ' AddRadioButton, the panel has no buttons yet, so this loop does nothing there.
                For Each ch In ctr.Controls
                    If TypeOf ch Is RadioButton Then
                        Dim rd As RadioButton = CType(ch, RadioButton)

                        If lValue = DNz(rd.Tag, String.Empty) Then
                            rd.Checked = True
                            Exit For
                        ElseIf Not pCellInfo.UseSystemTheme Then
                            rd.TextAlign = pCellInfo.HAligment()
                            rd.ForeColor = pCellInfo.ForeColor
                            rd.Font = lfont
                        End If
                    End If
                Next

            ElseIf TypeOf ctr Is Label Then
                Dim llabel As Label = CType(ctr, Label)
                llabel.Text = pCellInfo.Text
                ' Labels without a fill are transparent so whatever lies behind them shows
                ' through. With a fill they take the cell background. Both get the cell foreground
                ' and font.
                If pCellInfo.Format.FillPattern.Pattern = FlexCel.Core.TFlxPatternStyle.None Then
                    llabel.BackColor = Color.Transparent
                    llabel.ForeColor = pCellInfo.ForeColor
                    llabel.Font = lfont
                Else
                    llabel.BackColor = pCellInfo.BackColor
                    llabel.ForeColor = pCellInfo.ForeColor
                    llabel.Font = lfont
                End If
                llabel.ImageAlign = ContentAlignment.MiddleLeft
                llabel.TextAlign = pCellInfo.ContentAlignment()
                ctr.TabStop = False
            Else
                ctr.Text = pCellInfo.Text
                ' Other controls take the cell background only when the cell has a fill pattern,
                ' but they always take its foreground and font.
                If pCellInfo.Format.FillPattern.Pattern <> FlexCel.Core.TFlxPatternStyle.None Then
                    ctr.BackColor = pCellInfo.BackColor
                End If
                ctr.ForeColor = pCellInfo.ForeColor
                ctr.Font = lfont
            End If
        End Sub

        ''' <summary>
        ''' Places the control 1 pixel inside the cell on every side. A cell at (100, 50) of 80 by
        ''' 20 gives a control at (101, 51) of 78 by 18. AutoSize is turned off so the explicit size
        ''' applies. Name becomes the cell address and Tag the CellInfo, which UpdateControlValue
        ''' relies on for combo boxes.
        ''' </summary>
        Private Shared Sub SetControlSizeAndPosition(ctr As Control, pCellInfo As BO.Forms.CellInfo)
            ctr.AutoSize = False
            ctr.Name = pCellInfo.CellAddress
            ctr.Height = pCellInfo.Height - 2
            ctr.Left = pCellInfo.X1 + 1
            ctr.Top = pCellInfo.Y1 + 1
            ctr.Width = pCellInfo.Width - 2
            ctr.Tag = pCellInfo
        End Sub


        ''' <summary>
        ''' Turns a lookup tag into items in three steps: FlexelReporter.Tag2QD reads the tag,
        ''' QD2Datatable turns the result into a DataTable, and SimpleInfoLists builds the items
        ''' from its rows.
        ''' </summary>
        Private Shared Function ReadInfoListFrom_XLB_EB_Tag(XLB_Comment As String) As List(Of BO.SimpleInfo)
            Dim qd = FlexelReporter.Tag2QD(XLB_Comment)
            Dim dt = FlexelReporter.QD2Datatable(qd)
            Return SimpleInfoLists.ReadInfoListFromDataTable(dt)
        End Function


        ''' <summary>
        ''' The icon is aligned to the left of the control; a non-empty message makes the provider
        ''' show it.
        ''' </summary>
        Private Shared Sub SetErrorIcon(eProvider As ErrorProvider, ctr As Control, message As String)
            eProvider.SetIconAlignment(ctr, ErrorIconAlignment.MiddleLeft)
            eProvider.SetError(ctr, message)
        End Sub

        ''' <summary>
        ''' An empty message makes the provider remove the icon.
        ''' </summary>
        Private Shared Sub ClearErrorIcon(eProvider As ErrorProvider, ctr As Control)
            eProvider.SetError(ctr, String.Empty)
        End Sub


        ''' <summary>
        ''' Attaches a lookup link to the text box added to pPanel just before. That is why this
        ''' cell must be rendered directly after its text box cell; if the last control is not a
        ''' text box, nothing is added. The box is narrowed by 1 + 18 = 19 pixels to make room for
        ''' the link, so 78 becomes 59, and the width is restored when AddQueryLink returns Nothing.
        ''' </summary>
        Private Shared Function AddLookupLink(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Control, ByVal TextChangedHandler As EventHandler) As QueryLink
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            If pPanel.Controls.Count > 0 AndAlso TypeOf pPanel.Controls(pPanel.Controls.Count - 1) Is TextBox Then
                Dim lbox As TextBox = pPanel.Controls(pPanel.Controls.Count - 1)
                If TypeOf lbox Is TextBox Then
                    lbox.Width = lbox.Width - 1 - 18

                    Dim lnk As QueryLink = AddQueryLink(lbox, pCellInfo)
                    If lnk Is Nothing Then
                        lbox.Width = lbox.Width + 1 + 18
                        Return Nothing
                    End If
                    ' Single-value lookups get a label built from the same cell info as their
                    ' description label, and ValidatedHandler is wired to that label's TextChanged
                    ' event. Multi-value lookups get no label.
                    lnk._isMultiValue = pCellInfo.IsMultiValues
                    If lnk._isMultiValue = False Then
                        Dim lblDf = AddLabel(pCellInfo, pPanel)
                        lnk.DescriptionLabel = lblDf
                        If TextChangedHandler IsNot Nothing Then
                            AddHandler lblDf.TextChanged, TextChangedHandler
                        End If
                    End If

                    lnk.LoadAutoComplete()
                    Return lnk
                End If
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Builds the QueryLink beside a text box. It returns Nothing when the cell has no lookup
        ''' code or the box has no parent, since the link is added to the box's parent rather than
        ''' to the cell panel.
        ''' </summary>
        Private Shared Function AddQueryLink(ByVal box As TextBox, ByVal pcellInfo As BO.Forms.CellInfo) As QueryLink
            Dim sCode As String = pcellInfo.LookupCode
            Dim ParentControl As Control = box.Parent
            If String.IsNullOrEmpty(sCode) OrElse ParentControl Is Nothing Then Return Nothing

            Dim lPanel As New QueryLink
            ParentControl.Controls.Add(lPanel)
            lPanel.AutoSize = True
            lPanel.SendToBack()
            lPanel.AutoValidate = AutoValidate.EnablePreventFocusChange
            lPanel.BackColor = box.BackColor

            lPanel.LinkSourceCode = sCode
            lPanel.LinkTextBox = box
            lPanel.Filters = pcellInfo.GetFilterDictionary()
            lPanel._shortCommandForNew = pcellInfo.GetShortCommandForNew()

            ' Codes that match exactly Period, Calendar, Month or Date get the calendar icon;
            ' every other code gets the lookup icon.
            If sCode.MatchesRegExp("^Period$|^Calendar$|^Month$|^Date$", True) Then
                lPanel.Link.Image = velvatixRes.ResImg("miniCalendar")
            Else
                lPanel.Link.Image = velvatixRes.ResImg("miniLookup")
            End If
            lPanel.Link.Text = String.Empty
            ' The link sits 1 pixel right of the already narrowed box, 20 pixels wide and as tall
            ' as the box. A box at X 101 with width 59 puts the link at X 161.
            lPanel.Location = New System.Drawing.Point(box.Location.X + box.Width + 1, box.Location.Y)
            lPanel.Name = "lnk_" & box.Name
            ' The prompt is a localized format string filled with the localized lookup code and
            ' the box name, which is the cell address.
            lPanel.Prompt = String.Format(SatResourceProxy.ResStr("Select {0}({1})"), SatResourceProxy.ResStr(sCode), box.Name)
            lPanel.Size = New System.Drawing.Size(20, box.Height)
            lPanel.TabStop = False
            lPanel.Link.TabStop = False

            ' A hidden text box also hides its link.
            If Not box.Visible Then
                lPanel.Visible = False
            End If

            Return lPanel
        End Function

        ''' <summary>
        ''' Creates a link label for a cell, or returns Nothing for a zero-sized cell. The icon is
        ''' set before the label is added and decorated. Borders are drawn afterwards and brought to
        ''' the front. The click handler is attached only when one is given.
        ''' </summary>
        Private Shared Function AddLinkLabel(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Panel, Optional ByVal LinkClickHandler As LinkLabelLinkClickedEventHandler = Nothing) As LinkLabel
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing

            Dim llabel As New LinkLabel

            If String.IsNullOrEmpty(pCellInfo.IconName) = False Then
                llabel.Image = velvatixRes.ResImg(pCellInfo.IconName)
            End If

            pPanel.Controls.Add(llabel)
            DecorateControl(llabel, pCellInfo)
            RenderBorder(pPanel, pCellInfo)
            If LinkClickHandler IsNot Nothing Then
                AddHandler llabel.LinkClicked, LinkClickHandler
            End If
            Return llabel
        End Function
        ''' <summary>
        ''' Creates a plain label with an optional icon, or returns Nothing for a zero-sized cell.
        ''' It also serves as the fallback for unknown control types and as the description label of
        ''' a lookup link.
        ''' </summary>
        Private Shared Function AddLabel(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Control) As Label
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing

            Dim llabel As New Label
            pPanel.Controls.Add(llabel)
            If String.IsNullOrEmpty(pCellInfo.IconName) = False Then
                llabel.Image = velvatixRes.ResImg(pCellInfo.IconName)
            End If

            DecorateControl(llabel, pCellInfo)
            RenderBorder(pPanel, pCellInfo)
            Return llabel
        End Function
        ''' <summary>
        ''' Fills a combo box from the cell's own Items. When there are none, it loads them from the
        ''' lookup tag and stores them back in the cell's _items. Items are shown by their
        ''' Description. The initial text is the Description found in ItemDic under the cell value;
        ''' when the key is absent the text stays empty.
        ''' </summary>
        Private Shared Function AddComboBox(ByVal pCellInfo As BO.Forms.CellInfo, ByVal pPanel As Control, Optional ByVal ValidatedHandler As EventHandler = Nothing) As ComboBox
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing

            Dim lCombo As New ComboBox
            pPanel.Controls.Add(lCombo)
            lCombo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            lCombo.AutoCompleteSource = AutoCompleteSource.ListItems
            If pCellInfo.Items IsNot Nothing Then
                lCombo.Items.AddRange(pCellInfo.Items)
            ElseIf String.IsNullOrEmpty(pCellInfo.CurrentLookupTag) = False Then
                Dim items() As BO.SimpleInfo = ReadInfoListFrom_XLB_EB_Tag(pCellInfo.CurrentLookupTag).ToArray
                lCombo.Items.AddRange(items)
                pCellInfo._items = items
            End If

            lCombo.DisplayMember = "Description"
            Dim sInitialValue As String = Nz(pCellInfo.Value, String.Empty)
            Dim lInitText As String = String.Empty
            If pCellInfo.ItemDic IsNot Nothing _
                AndAlso pCellInfo.ItemDic().ContainsKey(sInitialValue) Then
                lInitText = pCellInfo.ItemDic()(sInitialValue).Description
                lCombo.Text = lInitText
            End If


            ' Colours are set after DecorateControl so they replace the transparent and black
            ' defaults it gives unfilled cells.
            DecorateControl(lCombo, pCellInfo)
            lCombo.BackColor = pCellInfo.BackColor
            lCombo.ForeColor = pCellInfo.ForeColor
            lCombo.BorderStyle = BorderStyle.None
            lCombo.BorderWidth = 0

            RenderBorder(pPanel, pCellInfo)
            ' Read-only or locked cells disable the combo and attach no handler; otherwise
            ' ValidatedHandler runs on SelectedValueChanged.
            If pCellInfo.IsReadonly OrElse pCellInfo.Locked Then
                lCombo.Enabled = False
            ElseIf ValidatedHandler IsNot Nothing Then
                AddHandler lCombo.SelectedValueChanged, ValidatedHandler
            End If

            Return lCombo
        End Function
        ''' <summary>
        ''' Builds a check box without DecorateControl. It applies the same 1-pixel inset by hand
        ''' and stores the cell address in Name and the CellInfo in Tag. Read-only or locked cells
        ''' switch it to ReadOnlyMode and attach no handler.
        ''' </summary>
        Private Shared Function AddCheckBox(pCellInfo As BO.Forms.CellInfo, pPanel As Control, Optional ValidatedHandler As EventHandler = Nothing) As CheckBox
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            Dim ckb As New CheckBox
            ckb.Tag = pCellInfo
            ckb.AutoSize = True
            ckb.Location = New Point(pCellInfo.X1 + 1, pCellInfo.Y1 + 1)
            ckb.Size = New System.Drawing.Size(pCellInfo.Width - 2, pCellInfo.Height - 2)
            ckb.Name = pCellInfo.CellAddress
            ckb.Text = "_"

            pPanel.Controls.Add(ckb)
            RenderBorder(pPanel, pCellInfo)

            If pCellInfo.IsReadonly OrElse pCellInfo.Locked Then
                ckb.ReadOnlyMode()
            ElseIf ValidatedHandler IsNot Nothing Then
                AddHandler ckb.CheckedChanged, ValidatedHandler
            End If

            Return ckb

        End Function
        ''' <summary>
        ''' Builds a FlowLayoutPanel sized to the cell, holding one radio button per item with the
        ''' item description as text and its code in Tag. The button whose code equals the cell text
        ''' starts checked. The function returns the last button created, or Nothing when there are
        ''' no items. The group container is that button's Parent, and UpdateControlValue handles
        ''' the container, not the button.
        ''' </summary>
        Private Shared Function AddRadioButton(pCellInfo As BO.Forms.CellInfo, pPanel As Control, Optional ValidatedHandler As EventHandler = Nothing) As RadioButton
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            Dim rd As RadioButton = Nothing

            Dim flLayout As New FlowLayoutPanel
            pPanel.Controls.Add(flLayout)

            DecorateControl(flLayout, pCellInfo)
            RenderBorder(pPanel, pCellInfo)

            If pCellInfo.Items IsNot Nothing Then
                For Each itm In pCellInfo.Items
                    rd = New RadioButton
                    rd.Text = itm.Description
                    rd.Tag = itm.Code
                    flLayout.Controls.Add(rd)

                    If ValidatedHandler IsNot Nothing Then
                        AddHandler rd.CheckedChanged, ValidatedHandler
                    End If
                    If itm.Code = pCellInfo.Text Then rd.Checked = True
                Next
            End If

            ' Read-only or locked state is applied to the whole group panel, not to each button.
            If pCellInfo.IsReadonly OrElse pCellInfo.Locked Then
                flLayout.ReadOnlyMode()
            End If
            Return rd
        End Function
        ''' <summary>
        ''' The button is decorated before it is added to the panel, and ValidatedHandler runs on
        ''' Click. Only IsReadonly disables it; Locked is not checked here.
        ''' </summary>
        Private Shared Function AddButton(pCellInfo As BO.Forms.CellInfo, pPanel As Control, Optional ValidatedHandler As EventHandler = Nothing) As Button
            If pCellInfo.Height = 0 OrElse pCellInfo.Width = 0 Then Return Nothing
            Dim btn As New Button

            DecorateControl(btn, pCellInfo)
            If String.IsNullOrEmpty(pCellInfo.IconName) = False Then
                btn.Image = velvatixRes.ResImg(pCellInfo.IconName)
            End If

            If ValidatedHandler IsNot Nothing Then
                AddHandler btn.Click, ValidatedHandler
            End If

            pPanel.Controls.Add(btn)
            btn.Enabled = Not pCellInfo.IsReadonly
            Return btn
        End Function

        ''' <summary>
        ''' Draws each cell side whose border style is not None as its own panel, in the order
        ''' bottom, top, left, right. The cell's single BorderColor is used for all four sides.
        ''' </summary>
        Private Shared Sub RenderBorder(ByVal pPanel As Control, ByVal pCellInfo As BO.Forms.CellInfo)
            If pCellInfo.Format.Borders.Bottom.Style <> FlexCel.Core.TFlxBorderStyle.None Then
                DrawBottomBorder(pPanel, pCellInfo)
            End If
            If pCellInfo.Format.Borders.Top.Style <> FlexCel.Core.TFlxBorderStyle.None Then
                DrawTopBorder(pPanel, pCellInfo)
            End If
            If pCellInfo.Format.Borders.Left.Style <> FlexCel.Core.TFlxBorderStyle.None Then
                DrawLeftBorder(pPanel, pCellInfo)
            End If
            If pCellInfo.Format.Borders.Right.Style <> FlexCel.Core.TFlxBorderStyle.None Then
                DrawRightBorder(pPanel, pCellInfo)
            End If
        End Sub

        ''' <summary>
        ''' The top line starts at the inset corner. A cell at (100, 50) 80 pixels wide gives a line
        ''' from (101, 51) that is 78 pixels long. The panel is named after the cell info with
        ''' "_top" appended.
        ''' </summary>
        Private Shared Sub DrawTopBorder(ByVal pPanel As Control, ByVal pCellInfo As BO.Forms.CellInfo)
            Dim lColor = pCellInfo.BorderColor
            Dim pMark = (pCellInfo).Format.Borders.Top.Style
            Dim X1 As Integer = pCellInfo.X1 + 1
            Dim Y1 As Integer = pCellInfo.Y1 + 1
            Dim Orient As Orientation = Orientation.Horizontal
            Dim lWidth As Integer = pCellInfo.Width - 2

            Dim lPanel As Panel = DrawBorder(pPanel, X1, Y1, lWidth, lColor, pMark, Orient)
            lPanel.Name = pCellInfo.ToString() & "_top"
        End Sub
        ''' <summary>
        ''' The bottom line lies at Y1 + Height - 2. A cell at Y 50 and 20 tall gives Y 68, the last
        ''' row of the inset control, which spans 51 to 68.
        ''' </summary>
        Private Shared Sub DrawBottomBorder(ByVal pPanel As Control, ByVal pCellInfo As BO.Forms.CellInfo)
            Dim lColor = pCellInfo.BorderColor
            Dim pMark = (pCellInfo).Format.Borders.Bottom.Style
            Dim X1 As Integer = pCellInfo.X1 + 1
            Dim Y1 As Integer = pCellInfo.Y1 + pCellInfo.Height - 2
            Dim Orient As Orientation = Orientation.Horizontal
            Dim lWidth As Integer = pCellInfo.Width - 2
            Dim lPanel As Panel = DrawBorder(pPanel, X1, Y1, lWidth, lColor, pMark, Orient)
            lPanel.Name = pCellInfo.ToString() & "_bottom"
        End Sub

        ''' <summary>
        ''' The left line runs down from the inset corner for Height - 2 pixels.
        ''' </summary>
        Private Shared Sub DrawLeftBorder(ByVal pPanel As Control, ByVal pCellInfo As BO.Forms.CellInfo)
            Dim lColor = pCellInfo.BorderColor
            Dim pMark = (pCellInfo).Format.Borders.Left.Style
            Dim X1 As Integer = pCellInfo.X1 + 1
            Dim Y1 As Integer = pCellInfo.Y1 + 1
            Dim Orient As Orientation = Orientation.Vertical
            Dim lHeight As Integer = pCellInfo.Height - 2
            Dim lPanel As Panel = DrawBorder(pPanel, X1, Y1, lHeight, lColor, pMark, Orient)
            lPanel.Name = pCellInfo.ToString() & "_left"
        End Sub
        ''' <summary>
        ''' The right line lies at X1 + Width - 2. A cell at X 100 and 80 wide gives X 178, the last
        ''' column of the inset control, which spans 101 to 178.
        ''' </summary>
        Private Shared Sub DrawRightBorder(ByVal pPanel As Control, ByVal pCellInfo As BO.Forms.CellInfo)
            Dim lColor As System.Drawing.Color = pCellInfo.BorderColor
            Dim pMark = (pCellInfo).Format.Borders.Right.Style
            Dim X1 As Integer = pCellInfo.X1 + pCellInfo.Width - 2
            Dim Y1 As Integer = pCellInfo.Y1 + 1
            Dim Orient As Orientation = Orientation.Vertical
            Dim lHeight As Integer = pCellInfo.Height - 2

            Dim lPanel As Panel = DrawBorder(pPanel, X1, Y1, lHeight, lColor, pMark, Orient)
            lPanel.Name = pCellInfo.ToString() & "_right"
        End Sub
        ''' <summary>
        ''' Adds a border panel pSize pixels long along Orientation, 1 pixel thick by default. The
        ''' border style value passed as thickness widens it: 5 gives 3 pixels, 2 gives 2, 6 gives
        ''' 4, and other values keep 1. The colour is applied to both foreground and background, and
        ''' the panel is brought to the front so it stays above the cell control added before it.
        ''' </summary>
        Private Shared Function DrawBorder(ByVal pPanel As Control, ByVal X1 As Integer, ByVal Y1 As Integer,
                ByVal pSize As Integer, ByVal pColor As System.Drawing.Color,
                thickness As Integer, ByVal Orientation As Orientation) As Panel

            Dim lPanel As New Panel
            lPanel.Left = X1
            lPanel.Top = Y1

            If Orientation = Orientation.Horizontal Then
                lPanel.Size = New System.Drawing.Size(pSize, 1)
            Else
                lPanel.Size = New System.Drawing.Size(1, pSize)
            End If

            If Orientation = Orientation.Horizontal Then

                If thickness = 5 Then
                    lPanel.Height = 3
                ElseIf thickness = 2 Then
                    lPanel.Height = 2
                ElseIf thickness = 6 Then
                    lPanel.Height = 4
                    lPanel.BackColor = Color.Transparent
                End If

            Else
                If thickness = 5 Then
                    lPanel.Width = 3
                ElseIf thickness = 2 Then
                    lPanel.Width = 2
                ElseIf thickness = 6 Then
                    lPanel.Width = 4
                    lPanel.BackColor = Color.Transparent
                End If
            End If
            lPanel.ForeColor = pColor
            lPanel.BackColor = pColor

            pPanel.Controls.Add(lPanel)
            lPanel.BringToFront()
            Return lPanel
        End Function

    End Class
End Namespace
