' Works out, inside a layout item's own bounds, the rectangle for its caption text and the
' rectangle for its control. CalculateRegions starts from the item's size less padding, via
' CalcIndentionsRect. When the caption is visible, it cuts a strip from the side named by
' TextLocation and moves the control area past it by TextToControlDistance. The results go into
' TextArea and ClientArea in item-local coordinates. The RelativeToParent properties pass them
' through the base class's TranslateCoordinates.
Imports DevExpress.Utils
Namespace Layout
    Partial Public Class BaseLayoutItemViewInfo
        Inherits BaseViewInfo

        Public Sub New(owner As BaseLayoutItem)
            MyBase.New(owner)
        End Sub

#Region "Constants"
        ''' <summary>
        ''' Extra width in pixels added to the caption strip when the caption sits left or right.
        ''' </summary>
        Const TextAreaAdjWidth As Integer = 5
#End Region

#Region "Layout's item regions"
        Private _controlsArea As Rectangle

        Public Overridable Property ClientArea() As Rectangle
            Get
                Return _controlsArea
            End Get
            Set(ByVal value As Rectangle)
                _controlsArea = value
            End Set
        End Property

        Private _textArea As Rectangle

        Public Overridable Property TextArea() As Rectangle
            Get
                Return _textArea
            End Get
            Set(ByVal value As Rectangle)
                _textArea = value
            End Set
        End Property
#End Region

#Region "Layout's item properties"

        Private paddings As Padding

        Public Overridable Property Padding() As Padding
            Get
                Return paddings
            End Get
            Protected Set(ByVal value As Padding)
                paddings = value
            End Set
        End Property
#End Region

#Region "Layout's item regions calculation"

        ''' <summary>
        ''' For a Left caption with zero padding, a 200x30 item, text size 40x14 and a distance of
        ''' 4, the text area is 45x30 at x 0. The control area is 151 wide and starts at x 49, so it
        ''' ends exactly at 200.
        ''' </summary>
        Protected Overridable Sub CalculateRegions()
            Dim bounds As Rectangle = CalcIndentionsRect()
            Dim controlsArea = bounds
            Dim TextArea As Rectangle = bounds

            ' The text height starts at least as tall as the bounds. Top and Bottom then shrink it
            ' to the text height, while Left, Right and Default keep it so the caption spans the
            ' whole row.
            TextArea.Height = Math.Max(Owner.GetTextSize.Height, bounds.Height)

            'resize
            If Owner.IsTextVisible = True Then
                ' This is reached only for a visible caption. Otherwise both areas equal the
                ' padded bounds. Default is handled like Left, and any other location leaves both
                ' areas unchanged.
                Select Case Owner.TextLocation
                    Case Locations.Bottom
                        controlsArea.Height = controlsArea.Height - OwnerTextSize.Height
                        TextArea.Y = controlsArea.Bottom + Owner.TextToControlDistance
                        TextArea.Height = Owner.GetTextSize.Height
                        Exit Select
                    Case Locations.Top
                        controlsArea.Height = controlsArea.Height - OwnerTextSize.Height
                        TextArea.Height = Owner.GetTextSize.Height
                        controlsArea.Y = TextArea.Bottom + Owner.TextToControlDistance
                        Exit Select
                    Case Locations.Left, Locations.Default
                        TextArea.Width = Owner.GetTextSize.Width + TextAreaAdjWidth
                        controlsArea.Width -= OwnerTextSize.Width + TextAreaAdjWidth
                        controlsArea.X = TextArea.Right + Owner.TextToControlDistance
                        Exit Select
                    Case Locations.Right
                        TextArea.Width = Owner.GetTextSize.Width + TextAreaAdjWidth
                        controlsArea.Width -= OwnerTextSize.Width + TextAreaAdjWidth
                        TextArea.X = controlsArea.Right + Owner.TextToControlDistance
                        Exit Select
                End Select
            End If

            ClientArea = controlsArea
            Me.TextArea = TextArea
        End Sub

        Public Overridable ReadOnly Property TextAreaRelativeToParent() As Rectangle
            Get
                'get translated text area (with dx and dy, so screen caption)
                Return Me.TranslateCoordinates(TextArea)
            End Get
        End Property

        Public Overridable ReadOnly Property ClientAreaRelativeToParent() As Rectangle
            Get
                'get translated client area (with dx and dy, so screen controls)
                Return Me.TranslateCoordinates(ClientArea)
            End Get
        End Property

        ''' <summary>
        ''' This is the caption size plus the text-to-control gap along the caption's axis. For text
        ''' of 40x14 and a distance of 4, Left gives 44x14 and Top gives 40x18.
        ''' </summary>
        Private ReadOnly Property OwnerTextSize() As Size
            Get
                Dim size As Size = Owner.GetTextSize
                If Owner.TextLocation = Locations.Top OrElse Owner.TextLocation = Locations.Bottom Then size.Height += Owner.TextToControlDistance
                If Owner.TextLocation = Locations.Left OrElse Owner.TextLocation = Locations.Right OrElse Owner.TextLocation = Locations.Default Then size.Width += Owner.TextToControlDistance

                Return size
            End Get
        End Property

        ''' <summary>
        ''' The height is capped by MaxSize.Height only when that is non-zero and smaller than the
        ''' item. A zero maximum means no cap. For example, height 50, maximum 40 and padding height
        ''' 10 give 30. Negative heights are clamped to 0, but width is not clamped.
        ''' </summary>
        Private Function CalcIndentionsRect() As Rectangle
            Dim controlHeight As Integer = 0
            Dim MaxSize = Owner.MaxSize
            If MaxSize.Height = 0 Then
                controlHeight = Math.Max(0, (Owner.Size.Height - (Padding.Height)))
            ElseIf Owner.Size.Height > MaxSize.Height Then
                controlHeight = Math.Max(0, MaxSize.Height - (Padding.Height))
            Else
                controlHeight = Math.Max(0, Owner.Height - (Padding.Height))
            End If
            Return New Rectangle(New Point(Padding.Left, Padding.Top), New Size(Owner.Width - Padding.Width, controlHeight))
        End Function

        Private Function AddLabelIndentions(ByVal size As Size) As Size
            Return New Size(size.Width + Padding.Width, size.Height + Padding.Height)
        End Function

        ''' <summary>
        ''' Grows a control size by the caption, including the gap. For 100x20 with a Top caption of
        ''' 40x14 and a distance of 4, the result is 100x38.
        ''' </summary>
        Private Function AddLabel(ByVal size As Size) As Size
            Select Case Owner.TextLocation
                Case Locations.Top, Locations.Bottom
                    Return New Size(size.Width, size.Height + OwnerTextSize.Height)
                Case Locations.Default, Locations.Left, Locations.Right
                    Return New Size(size.Width + OwnerTextSize.Width, size.Height)
                Case Else
                    Return size
            End Select
        End Function


#End Region

    End Class

    ''' <summary>
    ''' A view info for separators that adds nothing to the base calculations.
    ''' </summary>
    Public Class SeperatorLayoutItemViewInfo
        Inherits BaseLayoutItemViewInfo

        Public Sub New(owner As BaseLayoutItem)
            MyBase.New(owner)
        End Sub
    End Class
End Namespace
