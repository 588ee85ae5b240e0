' Renders a tree of layout items as Gizmox WebGUI controls placed inside a container. Visit hands
' each item back through item.Accept. The public Render methods then size a prepared or newly
' created control from the item's layout bounds and add it to _container. Callers must set
' _container before any Render method runs, because every one of them reads its padding or adds
' controls to it. Nested content can only land inside groups, tab controls or tab pages if
' _container is set to them in turn. The dictionary passed to the constructor is only stored and
' exposed by GetBaseLayoutItemDic.
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.Forms

Namespace Layout
Public Class DefaultRenderVisitor
    Inherits BaseVisitor

    ''' <summary>
    ''' This is the control that receives the current rendered children. Its padding shifts every
    ''' child position. It is public so the caller can point it at a nested group or tab control
    ''' between renders.
    ''' </summary>
    Public _container As Gizmox.WebGUI.Forms.Control
    ''' <summary>
    ''' This lookup of layout items is supplied by the caller and is not read by the rendering code
    ''' here.
    ''' </summary>
    Private _baseLayoutItemDic As Dictionary(Of String, BaseLayoutItem)

    Public Function GetBaseLayoutItemDic() As Dictionary(Of String, BaseLayoutItem)
        Return _baseLayoutItemDic
    End Function

    Public Sub New(pDic As Dictionary(Of String, BaseLayoutItem))
        _baseLayoutItemDic = pDic
    End Sub

    ''' <summary>
    ''' No cleanup happens after an item, and StartVisit always allows the visit to go ahead.
    ''' </summary>
    Public Overrides Sub EndVisit(ByVal item As BaseLayoutItem)

    End Sub

    Public Overrides Function StartVisit(ByVal item As BaseLayoutItem) As Boolean
        Return True
    End Function

    Public Overrides Sub Visit(ByVal item As BaseLayoutItem)
        item.Accept(Me)
    End Sub

    ''' <summary>
    ''' Fits the UserForm that contains _container to the root group's size, minus 8 pixels of width
    ''' and 4 of height. A 400x300 group gives a 392x296 form. Its minimum and maximum sizes are
    ''' copied from the group unchanged.
    ''' </summary>
    Private Sub ResizeUserForm(ByVal itm As GroupLayoutItem)
        If _container IsNot Nothing Then
            Dim oFrm As Forms.UserForm = _container.GetParent(Of Forms.UserForm)()
            If oFrm IsNot Nothing Then
                oFrm.Size = New Drawing.Size(itm.Size.Width - 8, itm.Size.Height - 4)
                oFrm.MinimumSize = itm.MinSize
                oFrm.MaximumSize = itm.MaxSize
            End If
        End If

    End Sub

    ''' <summary>
    ''' A group is rendered one of two ways. It becomes a captioned GroupBox, or a plain container
    ''' panel that gets a header strip when borders are on. In both cases the item's prebuilt
    ''' MyGroupPanel is docked to the top inside the new control.
    ''' </summary>
    Public Sub RenderGroupLayoutItem(ByVal itm As GroupLayoutItem)
        If itm.RenderAsGroupBox Then
            Dim oGroupBox As GroupBox = BuildGroupBox(itm)
            Me._container.Controls.Add(oGroupBox)
            itm.MyGroupPanel.BringToFront()
            itm.MyGroupPanel.Dock = DockStyle.Top
            oGroupBox.Controls.Add(itm.MyGroupPanel)
        Else
            ' Only a root group drawn as a panel resizes the host form. A root group rendered as a
            ' GroupBox leaves the form size alone.
            If itm.IsRoot Then ResizeUserForm(itm)

            Dim oGroupPanel As Panel = BuildContainerPanel(itm)
            ' The header panel, if there is one, was already added by BuildContainerPanel.
            ' BringToFront then moves the group panel ahead of it in the child order before
            ' docking.
            oGroupPanel.Controls.Add(itm.MyGroupPanel)
            itm.MyGroupPanel.BringToFront()
            itm.MyGroupPanel.Dock = DockStyle.Top
            Me._container.Controls.Add(oGroupPanel)

            If itm.GroupBordersVisible Then
                oGroupPanel.BorderStyle = BorderStyle.FixedSingle
                oGroupPanel.BorderColor = New BorderColor(Drawing.Color.LightGray)
            Else
                oGroupPanel.BorderStyle = BorderStyle.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each Render method computes the same padding offset. A side value of 0 falls back to
    ''' Padding.All. With Padding.Left 8 and an item at X 10, the panel lands at X 18.
    ''' </summary>
    Private Function BuildContainerPanel(itm As GroupLayoutItem) As Panel
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If

        Dim pn As Panel = New Panel()
        pn.Name = "containerPanel__" & itm.Name
        Dim r = itm.GetLayoutBounds(LayoutType.Horizontal)
        pn.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        pn.Padding = New Padding(0)

        BuildContainerHeaderPanel(itm, pn)

        Return pn
    End Function

    ''' <summary>
    ''' No header is built when group borders are hidden, and then the container panel also gets no
    ''' border.
    ''' </summary>
    Private Sub BuildContainerHeaderPanel(itm As GroupLayoutItem, containerPanel As Panel)
        If Not itm.GroupBordersVisible Then Return

        Dim pnHeader As Panel = New Panel()
        pnHeader.Name = "header__" & itm.Name
        containerPanel.Controls.Add(pnHeader)
        pnHeader.BorderColor = New BorderColor(Drawing.Color.Transparent, Drawing.Color.Transparent, Drawing.Color.Transparent, Drawing.Color.LightGray)
        pnHeader.BorderStyle = BorderStyle.FixedSingle
        pnHeader.Dock = DockStyle.Bottom
        ' The header is 6 pixels taller than the caption text, so a 14-pixel caption gives a
        ' 20-pixel header. The header has one light gray side and three transparent sides.
        pnHeader.Height = itm.GetTextSize.Height + 6
        pnHeader.Padding = New Padding(1)

        BuildContainerHeaderIcon(itm, pnHeader)
        BuildContainerHeaderText(itm, pnHeader)
    End Sub

    ''' <summary>
    ''' The caption image fills the header panel. BuildContainerHeaderText adds the caption label
    ''' afterwards and brings it to the front.
    ''' </summary>
    Private Sub BuildContainerHeaderIcon(itm As GroupLayoutItem, headerPanel As Panel)
        Dim imgHeader As New PictureBox
        imgHeader.Name = "headerIcon__" & itm.Name
        imgHeader.Image = itm.CaptionImage
        imgHeader.Dock = DockStyle.Fill
        headerPanel.Controls.Add(imgHeader)

    End Sub

    Private Sub BuildContainerHeaderText(itm As GroupLayoutItem, headerPanel As Panel)

        Dim lblHeader As New Label
        lblHeader.Name = "headerCaption__" & itm.Name
        headerPanel.Controls.Add(lblHeader)

        lblHeader.Text = itm.CustomizationFormText
        lblHeader.Font = itm.AppearanceGroup.Font
        lblHeader.ForeColor = itm.AppearanceGroup.ForeColor
        lblHeader.BackColor = itm.AppearanceGroup.BackColor
        lblHeader.Dock = DockStyle.Top
        lblHeader.BringToFront()
        ' Maps the DevExpress text alignment to a ContentAlignment. A horizontal Center maps to
        ' Center and Far maps to Right, and any other horizontal value maps to Left. A vertical
        ' Default is treated as Center, giving Middle.
        Select Case itm.AppearanceGroup.TextOptions.HAlignment
            Case DevExpress.Utils.HorzAlignment.Center
                Select Case itm.AppearanceGroup.TextOptions.VAlignment
                    Case DevExpress.Utils.VertAlignment.Bottom : lblHeader.TextAlign = Drawing.ContentAlignment.BottomCenter
                    Case DevExpress.Utils.VertAlignment.Default, DevExpress.Utils.VertAlignment.Center : lblHeader.TextAlign = Drawing.ContentAlignment.MiddleCenter
                    Case DevExpress.Utils.VertAlignment.Top : lblHeader.TextAlign = Drawing.ContentAlignment.TopCenter

                End Select
            Case DevExpress.Utils.HorzAlignment.Far
                Select Case itm.AppearanceGroup.TextOptions.VAlignment
                    Case DevExpress.Utils.VertAlignment.Bottom : lblHeader.TextAlign = Drawing.ContentAlignment.BottomRight
                    Case DevExpress.Utils.VertAlignment.Default, DevExpress.Utils.VertAlignment.Center : lblHeader.TextAlign = Drawing.ContentAlignment.MiddleRight
                    Case DevExpress.Utils.VertAlignment.Top : lblHeader.TextAlign = Drawing.ContentAlignment.TopRight

                End Select
            Case Else
                Select Case itm.AppearanceGroup.TextOptions.VAlignment
                    Case DevExpress.Utils.VertAlignment.Bottom : lblHeader.TextAlign = Drawing.ContentAlignment.BottomLeft
                    Case DevExpress.Utils.VertAlignment.Default, DevExpress.Utils.VertAlignment.Center : lblHeader.TextAlign = Drawing.ContentAlignment.MiddleLeft
                    Case DevExpress.Utils.VertAlignment.Top : lblHeader.TextAlign = Drawing.ContentAlignment.TopLeft

                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Unlike the panel path, the GroupBox always gets a light gray border and shows the caption as
    ''' its own text, with no separate header.
    ''' </summary>
    Private Function BuildGroupBox(itm As GroupLayoutItem) As GroupBox
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If

        Dim gb = New GroupBox()
        gb.Name = "groupbox__" & itm.Name
        Dim r = itm.GetLayoutBounds(LayoutType.Horizontal)
        gb.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        gb.Padding = New Padding(0)
        gb.BorderColor = New BorderColor(Drawing.Color.LightGray)
        gb.Text = itm.CustomizationFormText
        gb.Font = itm.AppearanceGroup.Font
        gb.ForeColor = itm.AppearanceGroup.ForeColor
        gb.BackColor = itm.AppearanceGroup.BackColor

        Return gb
    End Function

    ''' <summary>
    ''' Positions the item's existing tab control and sets where its tabs sit. Any text location
    ''' other than Bottom, Left or Right puts the tabs on top.
    ''' </summary>
    Public Sub RenderTabbedGroupLayoutItem(ByVal itm As TabbedGroupLayoutItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        Dim tb As TabControl = itm.MyTabControl
        If itm.TextLocation = LocationReferer.Locations.Bottom Then
            tb.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
        ElseIf itm.TextLocation = LocationReferer.Locations.Left Then
            tb.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Left
        ElseIf itm.TextLocation = LocationReferer.Locations.Right Then
            tb.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Right
        Else
            tb.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        End If



        Dim r = itm.GetLayoutBounds(LayoutType.Horizontal)
        tb.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(tb)
    End Sub

    ''' <summary>
    ''' The page is added only when _container is a TabControl. If _container is anything else, the
    ''' page text and padding are set but the page is not attached anywhere.
    ''' </summary>
    Public Sub RenderTabPageLayoutItem(ByVal itm As TabPageLayoutItem)
        Dim pg As TabPage = itm.MyTabPage
        ' The item's padding is copied side by side into a WebGUI Padding, because the item's
        ' padding is a different type.
        pg.Padding = New Gizmox.WebGUI.Forms.Padding(itm.Padding.Left, itm.Padding.Top, itm.Padding.Right, itm.Padding.Bottom)
        pg.Text = itm.CustomizationFormText
        Dim tbc = TryCast(Me._container, TabControl)
        If tbc IsNot Nothing Then
            tbc.TabPages.Add(pg)
        End If
    End Sub

    ''' <summary>
    ''' The caption label is added before the editor and only when the item shows text. It uses the
    ''' text area, while the editor uses the client area.
    ''' </summary>
    Public Sub RenderLayoutControlItem(ByVal itm As LayoutControlItem)
        If itm.IsTextVisible Then RenderLabel(itm)
        RenderControl(itm)
    End Sub

    Private Sub RenderLabel(ByVal itm As LayoutControlItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If

        ' The caption is a new Label each time, styled from the item caption appearance and placed
        ' in the text area.
        Dim r = itm.ViewInfo.TextAreaRelativeToParent
        Dim lbl As Label = New Label With {.Text = itm.Text}
        lbl.Font = itm.AppearanceItemCaption.Font
        lbl.ForeColor = itm.AppearanceItemCaption.ForeColor
        lbl.BackColor = itm.AppearanceItemCaption.BackColor

        lbl.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(lbl)
    End Sub

    Private Sub RenderControl(ByVal itm As LayoutControlItem)
        Dim r = itm.ViewInfo.ClientAreaRelativeToParent
        Dim top, left, w, h As Integer
        Dim ctrl = itm.Control
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        ' The editor is inset 2 pixels on each side. A client area at (10,20) sized 100x24, with
        ' no padding, gives the control (12,22) at 96x20.
        h = r.Height - 4
        w = r.Width - 4
        ctrl.SetBounds(r.X + 2 + left, r.Y + 2 + top, w, h)
        Me._container.Controls.Add(ctrl)
    End Sub

    Public Sub RenderEmptySpaceLayoutItem(ByVal itm As EmptySpaceLayoutItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        ' DirectCast needs the item's control to already be a Panel, otherwise it throws
        ' InvalidCastException. The panel fills the item's full bounds with no inset.
        Dim ctrl = DirectCast(itm.Control, Panel)
        Dim r = itm.ViewInfo.BoundsRelativeToParent
        ctrl.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(ctrl)
    End Sub

    Public Sub RenderSimpleLabelLayoutItem(ByVal itm As SimpleLabelLayoutItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        ' The item's prebuilt Label gets the item text and caption appearance, then fills the full
        ' bounds.
        Dim ctrl = DirectCast(itm.Control, Label)
        ctrl.Text = itm.Text
        ctrl.Font = itm.AppearanceItemCaption.Font
        ctrl.ForeColor = itm.AppearanceItemCaption.ForeColor
        ctrl.BackColor = itm.AppearanceItemCaption.BackColor
        Dim r = itm.ViewInfo.BoundsRelativeToParent
        ctrl.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(ctrl)
    End Sub

    Public Sub RenderSeperatorLayoutItem(ByVal itm As SeperatorLayoutItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        ' A separator is drawn as a borderless light gray panel across its bounds.
        Dim ctrl = DirectCast(itm.Control, Panel)
        ctrl.BackColor = Drawing.Color.LightGray
        ctrl.BorderStyle = BorderStyle.None
        Dim r = itm.ViewInfo.BoundsRelativeToParent
        ctrl.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(ctrl)
    End Sub

    Public Sub RenderSplitterLayoutItem(ByVal itm As SplitterLayoutItem)
        Dim left As Integer = 0
        Dim top As Integer = 0
        If Me._container.Padding.Left = 0 Then
            left = Me._container.Padding.All
        Else
            left = Me._container.Padding.Left
        End If

        If Me._container.Padding.Top = 0 Then
            top = Me._container.Padding.All
        Else
            top = Me._container.Padding.Top
        End If
        ' A splitter gets exactly the same light gray, borderless panel treatment as a separator.
        Dim ctrl = DirectCast(itm.Control, Panel)
        ctrl.BackColor = Drawing.Color.LightGray
        ctrl.BorderStyle = BorderStyle.None
        Dim r = itm.ViewInfo.BoundsRelativeToParent
        ctrl.SetBounds(r.X + left, r.Y + top, r.Width, r.Height)
        Me._container.Controls.Add(ctrl)
    End Sub

End Class
End Namespace
