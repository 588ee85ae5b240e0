' Renders a tree of layout items as Gizmox WebGUI controls. Each Visit overload handles one kind
' of layout item: it positions that item's control or a newly built one inside _container, and
' adds it there. Positions come from each item's computed bounds, shifted by the container's left
' and top padding; when a side is zero, Padding.All is used instead. Group items become either a
' group box or a bordered panel with a caption header, and the item's own group panel is docked to
' fill it. Control items take their control from the name-keyed dictionary given to the
' constructor, and are placed with an optional caption label and icon.
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.Forms

Namespace Layout
    Partial Public Class DefaultRenderVisitor
        Inherits BaseVisitor

        ''' <summary>
        ''' Name-keyed items whose controls are reused. RenderLayoutControlItem renders only items
        ''' whose name is a key here, and takes the control from the stored entry.
        ''' </summary>
        Private _baseLayoutItemDic As Dictionary(Of String, BaseLayoutItem)

        ''' <summary>
        ''' Single border color for every bordered panel, group box, control and grid this class
        ''' builds, so changing it here restyles all of them.
        ''' </summary>
        Public Function GetBorderColor() As Color
            Return Color.Silver
        End Function
        ''' <summary>
        ''' Returns the same dictionary instance passed to the constructor, not a copy.
        ''' </summary>
        Public Function GetBaseLayoutItemDic() As Dictionary(Of String, BaseLayoutItem)
            Return _baseLayoutItemDic
        End Function

        ''' <summary>
        ''' Stores the item dictionary and sets _container to the layout control, which is the
        ''' parent the render methods add their controls to.
        ''' </summary>
        Public Sub New(pDic As Dictionary(Of String, BaseLayoutItem), pLayoutControl As LayoutControl)
            _baseLayoutItemDic = pDic
            _container = pLayoutControl
        End Sub


        ''' <summary>
        ''' No clean-up is needed once an item is done; all rendering happens in the Visit
        ''' overloads.
        ''' </summary>
        Public Overrides Sub EndVisit(item As BaseLayoutItem)
        End Sub

        Public Overrides Function StartVisit(item As BaseLayoutItem) As Boolean
            'Don't process No Layout inserted in xml
            Return item IsNot Nothing
        End Function

        ''' <summary>
        ''' The base-type overload adds nothing, so only the item kinds with their own overload
        ''' below produce controls.
        ''' </summary>
        Public Overrides Sub Visit(item As BaseLayoutItem)
        End Sub

        Public Overrides Sub Visit(item As EmptySpaceLayoutItem)
            RenderEmptySpaceLayoutItem(item)
        End Sub

        ''' <summary>
        ''' Copies each side of the item's padding onto its own group panel, then wraps that panel
        ''' in a group box or a container panel.
        ''' </summary>
        Public Overrides Sub Visit(item As GroupLayoutItem)

            'Adjust Panel padding with item padding
            item.MyGroupPanel.Padding = New Gizmox.WebGUI.Forms.Padding(item.Padding.Left,
                                                    item.Padding.Top,
                                                    item.Padding.Right,
                                                    item.Padding.Bottom)

            RenderGroupLayoutItem(item)
        End Sub

        Public Overrides Sub Visit(item As LayoutControlItem)
            RenderLayoutControlItem(item)
        End Sub

        ''' <summary>
        ''' Shows the lookup item as a placeholder label reading an ellipsis. The label is styled
        ''' from the item's caption appearance and placed at its bounds, offset by the container
        ''' padding. The item's control must be a Label, or DirectCast throws.
        ''' </summary>
        Public Overrides Sub Visit(itm As SLookupLayoutItem)
            ' Left offset is the container's Left padding, or Padding.All when Left is zero: with
            ' Left = 8 the label moves 8 px right, and with Left = 0 the All value is used. The
            ' top offset follows the same rule, and every render method below repeats it.
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim label = DirectCast(itm.Control, Label)
            label.Text = "..."
            label.Font = itm.AppearanceItemCaption.Font
            label.ForeColor = itm.AppearanceItemCaption.ForeColor
            label.BackColor = itm.AppearanceItemCaption.BackColor
            label.TextAlign = itm.AppearanceItemCaption.TextOptions.To_TextAligmnent
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            label.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(label)
        End Sub

        Public Overrides Sub Visit(item As SeperatorLayoutItem)
            RenderSeperatorLayoutItem(item)
        End Sub

        Public Overrides Sub Visit(item As SimpleLabelLayoutItem)
            RenderSimpleLabelLayoutItem(item)
        End Sub

        Public Overrides Sub Visit(item As SplitterLayoutItem)
            RenderSplitterLayoutItem(item)
        End Sub

        Public Overrides Sub Visit(item As TabbedGroupLayoutItem)
            RenderTabbedGroupLayoutItem(item)
        End Sub

        Public Overrides Sub Visit(item As TabPageLayoutItem)
            RenderTabPageLayoutItem(item)
        End Sub

        ''' <summary>
        ''' Sizes the enclosing UserForm from the root group: a 400 x 300 group yields a 390 x 294
        ''' form, and the group's min and max sizes become the form's limits. Does nothing when
        ''' there is no container or no UserForm above it.
        ''' </summary>
        Private Sub ResizeUserForm(ByVal itm As GroupLayoutItem)
            If Not _container Is Nothing Then
                Dim usrF As velvatix.UI.Forms.UserForm = _container.GetParent(Of velvatix.UI.Forms.UserForm)()
                If Not usrF Is Nothing Then
                    usrF.Size = New Drawing.Size(itm.Size.Width - 10, itm.Size.Height - 6)
                    usrF.MinimumSize = itm.MinSize
                    usrF.MaximumSize = itm.MaxSize
                End If
            End If
        End Sub


        ''' <summary>
        ''' Chooses between two presentations. As a group box, the caption is the box text and the
        ''' group panel fills the box. Otherwise a container panel is built, with a header strip
        ''' when borders are visible. The group panel is brought to front and docked to fill, so it
        ''' takes the space under that header. The panel gets a single border in the shared color
        ''' only when GroupBordersVisible is set.
        ''' </summary>
        Private Sub RenderGroupLayoutItem(ByVal itm As GroupLayoutItem)
            If itm.RenderAsGroupBox() Then
                Dim grpBox = BuildGroupBox(itm)
                _container.Controls.Add(grpBox)
                itm.MyGroupPanel.BringToFront()
                itm.MyGroupPanel.Dock = DockStyle.Fill
                grpBox.Controls.Add(itm.MyGroupPanel)
            Else
                'special case - user form
                If itm.IsRoot() Then
                    ResizeUserForm(itm)
                End If
                Dim pnl = BuildContainerPanel(itm)
                pnl.Controls.Add(itm.MyGroupPanel)
                itm.MyGroupPanel.BringToFront()
                itm.MyGroupPanel.Dock = DockStyle.Fill
                _container.Controls.Add(pnl)
                If itm.GroupBordersVisible Then
                    pnl.BorderStyle = BorderStyle.FixedSingle
                    pnl.BorderColor = New BorderColor(GetBorderColor())
                Else
                    pnl.BorderStyle = BorderStyle.None
                End If
            End If
        End Sub

        ''' <summary>
        ''' Places a zero-padding panel at the group's horizontal layout bounds, shifted by the
        ''' container padding. For example, bounds (10, 20, 300, 150) with left and top padding 4
        ''' give (14, 24, 300, 150). The header strip is added here, before the caller inserts the
        ''' group panel.
        ''' </summary>
        Private Function BuildContainerPanel(ByVal itm As GroupLayoutItem) As Panel
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If

            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If

            Dim pnlContainer = New Panel
            pnlContainer.Name = "containerPanel__" & itm.Name
            Dim bounds = itm.GetLayoutBounds(LayoutType.Horizontal)
            pnlContainer.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)

            pnlContainer.Padding = New Gizmox.WebGUI.Forms.Padding(0)

            BuildContainerHeaderPanel(itm, pnlContainer)
            Return pnlContainer
        End Function

        ''' <summary>
        ''' Builds the caption strip docked to the top of the container panel, only when group
        ''' borders are visible. Three of its four border colors are transparent and the remaining
        ''' one uses the shared border color, so a single line is drawn.
        ''' </summary>
        Private Sub BuildContainerHeaderPanel(ByVal itm As GroupLayoutItem, containerPanel As Panel)
            If Not itm.GroupBordersVisible Then Exit Sub

            Dim pnlHeader = New Panel
            pnlHeader.Name = "header__" & itm.Name
            containerPanel.Controls.Add(pnlHeader)
            pnlHeader.BorderColor = New BorderColor(Color.Transparent, Color.Transparent, Color.Transparent, GetBorderColor)
            pnlHeader.BorderStyle = BorderStyle.FixedSingle
            pnlHeader.Dock = DockStyle.Top
            ' Header height is the caption text height plus 6, so 14 px text gives a 20 px strip.
            pnlHeader.Height = itm.GetTextSize.Height + 6
            pnlHeader.Padding = New Gizmox.WebGUI.Forms.Padding(1)

            ' The icon goes in first, so the caption, brought to front and docked to fill, takes
            ' the width left after the left-docked icon.
            BuildContainerHeaderIcon(itm, pnlHeader)
            BuildContainerHeaderText(itm, pnlHeader)
        End Sub

        ''' <summary>
        ''' Adds a left-docked square icon only when the group has a caption image. The header is
        ''' capped at 34 px before the icon width is set to the header height. So a 46 px header is
        ''' cut to 34 with a 34 px wide icon, while a 20 px header keeps its height and gets a 20 px
        ''' icon.
        ''' </summary>
        Private Sub BuildContainerHeaderIcon(ByVal itm As GroupLayoutItem, headerPanel As Panel)
            If itm.CaptionImage Is Nothing Then Exit Sub
            Dim pbx = New PictureBox
            pbx.Name = "headerIcon__" & itm.Name
            pbx.Image = itm.CaptionImage
            pbx.Update()
            pbx.Dock = DockStyle.Left
            headerPanel.Height = Math.Min(headerPanel.Height, 34)
            pbx.Width = headerPanel.Height
            pbx.SizeMode = PictureBoxSizeMode.Zoom
            headerPanel.Controls.Add(pbx)
        End Sub

        ''' <summary>
        ''' Caption label shows CustomizationFormText in the group appearance's font and colors,
        ''' fills the header, and takes its alignment from the appearance text options.
        ''' </summary>
        Private Sub BuildContainerHeaderText(ByVal itm As GroupLayoutItem, headerPanel As Panel)
            Dim lbl = New Label
            lbl.Name = "headerCaption__" & itm.Name
            headerPanel.Controls.Add(lbl)
            lbl.Text = itm.CustomizationFormText
            lbl.Font = itm.AppearanceGroup.Font
            lbl.ForeColor = itm.AppearanceGroup.ForeColor
            lbl.BackColor = itm.AppearanceGroup.BackColor
            lbl.Dock = DockStyle.Fill
            lbl.BringToFront()
            lbl.TextAlign = itm.AppearanceGroup.TextOptions.To_TextAligmnent
        End Sub

        ''' <summary>
        ''' Builds the group box at the same padded horizontal layout bounds as the container panel.
        ''' It has zero padding, a 2 px border in the shared color, and the group's caption and
        ''' appearance. The caller adds it to the container and docks the group panel inside.
        ''' </summary>
        Private Function BuildGroupBox(ByVal itm As GroupLayoutItem) As GroupBox
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim grpBox As New GroupBox
            grpBox.Name = "groupbox__" & itm.Name
            Dim bounds = itm.GetLayoutBounds(LayoutType.Horizontal)
            grpBox.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            grpBox.Padding = New Gizmox.WebGUI.Forms.Padding(0)
            grpBox.BorderColor = New BorderColor(GetBorderColor)
            grpBox.BorderWidth = New BorderWidth(2)
            grpBox.Text = itm.CustomizationFormText
            grpBox.Font = itm.AppearanceGroup.Font
            grpBox.ForeColor = itm.AppearanceGroup.ForeColor
            grpBox.BackColor = itm.AppearanceGroup.BackColor
            Return grpBox
        End Function

        ''' <summary>
        ''' Places the item's own tab control at its padded horizontal layout bounds. Only a Bottom
        ''' text location puts tabs at the bottom; Left, Right and every other value give top tabs.
        ''' </summary>
        Private Sub RenderTabbedGroupLayoutItem(itm As TabbedGroupLayoutItem)
            Dim paddingLeft As Integer = 0
            Dim paddingTop As Integer = 0
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim tabctrl = itm.MyTabControl

            If itm.TextLocation = Locations.Bottom Then
                tabctrl.Alignment = TabAlignment.Bottom
            ElseIf itm.TextLocation = Locations.Left Then
                tabctrl.Alignment = TabAlignment.Top
            ElseIf itm.TextLocation = Locations.Right Then
                tabctrl.Alignment = TabAlignment.Top
            Else
                tabctrl.Alignment = TabAlignment.Top
            End If
            Dim bounds = itm.GetLayoutBounds(LayoutType.Horizontal)
            tabctrl.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(tabctrl)
            Return
        End Sub

        ''' <summary>
        ''' Sets the page padding and caption. The page and its caption image are attached only when
        ''' _container is a TabControl at this point; otherwise the page is configured but not added
        ''' here.
        ''' </summary>
        Private Sub RenderTabPageLayoutItem(itm As TabPageLayoutItem)
            Dim tabPage = itm.MyTabPage
            tabPage.Padding = New Gizmox.WebGUI.Forms.Padding(itm.Padding.Left, itm.Padding.Top, itm.Padding.Right, itm.Padding.Bottom)
            tabPage.Text = itm.CustomizationFormText
            Dim tabParent = TryCast(_container, TabControl)
            If tabParent IsNot Nothing Then
                tabParent.TabPages.Add(tabPage)
                tabPage.Image = itm.CaptionImage
            End If
        End Sub


        ''' <summary>
        ''' Renders a control item only if its name is a key in the dictionary; items with no entry
        ''' produce nothing. When the stored entry is a LayoutControlItem, its control replaces the
        ''' visited item's control before anything is placed. A caption label is drawn first when
        ''' the item's text is visible.
        ''' </summary>
        Private Sub RenderLayoutControlItem(ByVal itm As LayoutControlItem)
            If GetBaseLayoutItemDic.ContainsKey(itm.Name) Then

                Dim tmp = TryCast(GetBaseLayoutItemDic(itm.Name), LayoutControlItem)
                If Not tmp Is Nothing Then
                    itm.Control = tmp.Control
                End If

                If itm.IsTextVisible Then
                    RenderLabel(itm)
                End If
                RenderControl(itm)
            End If
        End Sub


        ''' <summary>
        ''' Draws the caption into the item's text area. The left position always adds
        ''' GetCaptionImageWithOffset, the width given to the icon label, whether or not an icon is
        ''' drawn. With padding 5, area X 0 and an offset of 20, the icon sits at 5 and the text at
        ''' 25.
        ''' </summary>
        Private Sub RenderLabel(ByVal itm As LayoutControlItem)
            Dim offSet = itm.GetCaptionImageWithOffset()
            If itm.CaptionImage IsNot Nothing Then
                RenderLabelIcon(itm)
            End If
            Dim paddingLeft As Integer = If(_container.Padding.Left = 0, _container.Padding.All, _container.Padding.Left) + offSet
            Dim paddingTop As Integer = If(_container.Padding.Top = 0, _container.Padding.All, _container.Padding.Top)
            Dim controlArea As Rectangle = itm.ViewInfo.TextAreaRelativeToParent
            Dim labelText = New Label(itm.Text)
            labelText.Name = [String].Format("label__{0}", itm.Name)
            labelText.Font = itm.AppearanceItemCaption.Font
            labelText.ForeColor = itm.AppearanceItemCaption.ForeColor
            labelText.BackColor = itm.AppearanceItemCaption.BackColor
            labelText.TextAlign = itm.AppearanceItemCaption.TextOptions.To_TextAligmnent
            labelText.SetBounds(controlArea.X + paddingLeft, controlArea.Y + paddingTop, controlArea.Width, controlArea.Height)
            _container.Controls.Add(labelText)
        End Sub

        ''' <summary>
        ''' Draws the caption image as a label at the start of the text area. It is as wide as
        ''' GetCaptionImageWithOffset and as tall as the area, with the image aligned from the
        ''' caption's vertical alignment.
        ''' </summary>
        Private Sub RenderLabelIcon(ByVal itm As LayoutControlItem)
            Dim paddingLeft As Integer = If(_container.Padding.Left = 0, _container.Padding.All, _container.Padding.Left)
            Dim paddingTop As Integer = If(_container.Padding.Top = 0, _container.Padding.All, _container.Padding.Top)

            Dim controlArea As Rectangle = itm.ViewInfo.TextAreaRelativeToParent
            Dim labelImage = New Label
            labelImage.Name = [String].Format("labelImage__{0}", itm.Name)
            labelImage.Image = itm.CaptionImage
            labelImage.ImageAlign = itm.AppearanceItemCaption.TextOptions.VAlignment.To_TextAlignment(DevExpress.Utils.HorzAlignment.Default)
            labelImage.Width = itm.GetCaptionImageWithOffset
            labelImage.SetBounds(controlArea.X + paddingLeft, controlArea.Y + paddingTop, labelImage.Width, controlArea.Height)
            _container.Controls.Add(labelImage)
        End Sub

        ''' <summary>
        ''' Grids keep their full client area. Every other control is inset by 2 px left and top,
        ''' and shrunk by 4 in width and 2 in height, then gets the shared border color. For
        ''' example, area (10, 30, 200, 24) with padding 4 gives (16, 36, 196, 22).
        ''' </summary>
        Private Sub RenderControl(ByVal itm As LayoutControlItem)
            Dim controlArea As Rectangle = itm.ViewInfo.ClientAreaRelativeToParent
            Dim cnt = itm.Control

            If TypeOf (cnt) Is velvatixGrid Then
                'render grid
                RenderGrid(cnt, controlArea)
            Else

                Dim paddingLeft As Integer = If(_container.Padding.Left = 0, _container.Padding.All, _container.Padding.Left)
                Dim paddingTop As Integer = If(_container.Padding.Top = 0, _container.Padding.All, _container.Padding.Top)
                Dim newWidth = controlArea.Width - 4
                Dim newHeight = controlArea.Height - 2
                If Not itm.Control Is Nothing Then
                    ' Button edits and combos keep their own height minus 2 rather than the area
                    ' height, so a tall row does not stretch them.
                    If TypeOf (itm.Control) Is velvatixButtonEdit Then
                        newHeight = itm.Control.Height - 2
                    ElseIf TypeOf (itm.Control) Is velvatixCombo Then
                        newHeight = itm.Control.Height - 2
                    End If
                Else
                    newHeight = controlArea.Height - 2
                End If

                cnt.SetBounds(controlArea.X + 2 + paddingLeft, controlArea.Y + 2 + paddingTop, newWidth, newHeight)

                cnt.BorderColor = New BorderColor(GetBorderColor)
                _container.Controls.Add(cnt)
            End If
        End Sub

        ''' <summary>
        ''' Places the grid at its full client-area width and height, shifted by the container
        ''' padding plus 2 px down but not right, with a 1 px border in the shared color. For
        ''' example, area (0, 40, 500, 200) with padding 4 gives (4, 46, 500, 200).
        ''' </summary>
        Private Sub RenderGrid(grid As velvatixGrid, ctrArea As Rectangle)
            Dim height As Integer
            Dim paddingLeft As Integer = If(_container.Padding.Left = 0, _container.Padding.All, _container.Padding.Left)
            Dim paddingTop As Integer = If(_container.Padding.Top = 0, _container.Padding.All, _container.Padding.Top)
            Dim width As Integer = ctrArea.Width
            height = ctrArea.Height
            grid.SetBounds(ctrArea.X + paddingLeft, ctrArea.Y + 2 + paddingTop, width, height)
            grid.BorderColor = New BorderColor(GetBorderColor)
            grid.BorderWidth = New BorderWidth(1)
            _container.Controls.Add(grid)
        End Sub


        ''' <summary>
        ''' Positions the item's own panel at its parent-relative bounds plus the container padding;
        ''' the control must be a Panel, or DirectCast throws.
        ''' </summary>
        Private Sub RenderEmptySpaceLayoutItem(itm As EmptySpaceLayoutItem)
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim pnlEmpty = DirectCast(itm.Control, Panel)
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            pnlEmpty.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(pnlEmpty)
        End Sub

        ''' <summary>
        ''' Works like RenderLabel but reuses the item's own control, which must be a Label, and
        ''' uses the whole item bounds rather than the text area. An icon, when present, is drawn in
        ''' the text area and the text is shifted right by the image offset.
        ''' </summary>
        Private Sub RenderSimpleLabelLayoutItem(itm As SimpleLabelLayoutItem)
            Dim offSet = itm.GetCaptionImageWithOffset()
            If itm.CaptionImage IsNot Nothing Then
                RenderLabelIcon(itm)
            End If
            Dim paddingLeft As Integer = If(_container.Padding.Left = 0, _container.Padding.All, _container.Padding.Left) + offSet
            Dim paddingTop As Integer = If(_container.Padding.Top = 0, _container.Padding.All, _container.Padding.Top)
            Dim label = DirectCast(itm.Control, Label)
            label.Text = itm.Text
            label.Font = itm.AppearanceItemCaption.Font
            label.ForeColor = itm.AppearanceItemCaption.ForeColor
            label.BackColor = itm.AppearanceItemCaption.BackColor
            label.TextAlign = itm.AppearanceItemCaption.TextOptions.To_TextAligmnent
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            label.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(label)
        End Sub

        Private Sub RenderSLookupLabelLayoutItem(itm As SLookupLayoutItem)
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim label = DirectCast(itm.Control, Label)
            label.Text = itm.CustomizationFormText
            label.Font = itm.AppearanceItemCaption.Font
            label.ForeColor = itm.AppearanceItemCaption.ForeColor
            label.BackColor = itm.AppearanceItemCaption.BackColor
            label.TextAlign = itm.AppearanceItemCaption.TextOptions.To_TextAligmnent
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            label.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(label)
        End Sub

        ''' <summary>
        ''' Turns the item's own panel into a borderless light gray strip across its padded bounds.
        ''' </summary>
        Private Sub RenderSeperatorLayoutItem(itm As SeperatorLayoutItem)
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim pnlSeperator = DirectCast(itm.Control, Panel)
            pnlSeperator.BackColor = Color.LightGray
            pnlSeperator.BorderStyle = BorderStyle.None
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            pnlSeperator.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(pnlSeperator)
        End Sub

        ''' <summary>
        ''' Drawn the same way as a separator: a borderless light gray panel at the item's padded
        ''' bounds, where the item's control must be a Panel.
        ''' </summary>
        Private Sub RenderSplitterLayoutItem(itm As SplitterLayoutItem)
            Dim paddingLeft As Integer
            If _container.Padding.Left = 0 Then
                paddingLeft = _container.Padding.All
            Else
                paddingLeft = _container.Padding.Left
            End If
            Dim paddingTop As Integer
            If _container.Padding.Top = 0 Then
                paddingTop = _container.Padding.All
            Else
                paddingTop = _container.Padding.Top
            End If
            Dim pnlSeperator = DirectCast(itm.Control, Panel)
            pnlSeperator.BackColor = Color.LightGray
            pnlSeperator.BorderStyle = BorderStyle.None
            Dim bounds = itm.ViewInfo.BoundsRelativeToParent
            pnlSeperator.SetBounds(bounds.X + paddingLeft, bounds.Y + paddingTop, bounds.Width, bounds.Height)
            _container.Controls.Add(pnlSeperator)
        End Sub


    End Class

End Namespace
