' Splits an owning layout item's area into a caption rectangle and a client rectangle for its
' control. CalcIndentionsRect shrinks the owner's size by Padding and caps the height at MaxSize.
' CalculateRegions then cuts the caption strip off the side named by Owner.TextLocation and stores
' both results in TextArea and ClientArea. The RelativeToParent properties only shift those stored
' values by Offset, so they are current only after CalculateRegions has run.
Imports System.Drawing
Imports DevExpress.Utils

Namespace Layout
Public Class BaseLayoutItemViewInfo
    Inherits BaseViewInfo

    ''' This additional value is added to the width of the text area
    Private Const TextAreaAdjWidth As Integer = 5

#Region "Members"

    Private _controlsArea As Rectangle

    ''' <summary>
    ''' the TextArea rectangle
    ''' </summary>
    Private _textArea As Rectangle

    ''' <summary>
    ''' Stays all zero until a derived class sets Padding, so the regions then start at the owner's
    ''' top-left corner.
    ''' </summary>
    Private paddings As Padding

#End Region

    Public Overridable Property ClientArea As Rectangle
        Get
            Return _controlsArea
        End Get
        Set(value As Rectangle)
            _controlsArea = value
        End Set
    End Property

#Region "public testproperties for testing the size"

    ''' <summary>
    ''' The text area of the control
    ''' </summary>
    Public Overridable Property TextArea As Rectangle
        Get
            Return _textArea
        End Get
        Set(value As Rectangle)
            _textArea = value
        End Set
    End Property

    Public Overridable Property Padding As Padding
        Get
            Return paddings
        End Get
        Protected Set(value As Padding)
            paddings = value
        End Set
    End Property

    ''' <summary>
    ''' Example for Left with zero Padding, owner 200x30, text 50x15 and TextToControlDistance 4:
    ''' the label is (0,0,55,30) and the client area is (59,0,141,30), losing 50+4+5 in width. Right
    ''' puts the label at X 145 instead. A TextLocation not listed leaves the client area equal to
    ''' the indent rectangle.
    ''' </summary>
    Protected Overridable Sub CalculateRegions()
        Dim labelIndentRect = CalcIndentionsRect()
        Dim controlIndentRect = labelIndentRect
        Dim labelRect = labelIndentRect

        ' The label starts at least as tall as the indent rectangle, so side captions span the
        ' full client height; Top and Bottom then reset it to the text height.
        labelRect.Height = Math.Max(Owner.GetTextSize().Height, labelIndentRect.Height)
        ' Default size for label - along the top side of the control for the OX component
        Select Case Owner.TextLocation
            Case Locations.Bottom
                controlIndentRect.Height -= OwnerTextSize.Height
                labelRect.Y = controlIndentRect.Bottom + Owner.TextToControlDistance
                labelRect.Height = Owner.GetTextSize().Height
            ' For a 60 high indent, 15 high text and distance 4, Top gives a label from 0 to 15
            ' and a client area from 19 to 60; Bottom gives a client area from 0 to 41 and a label
            ' from 45 to 60.
            Case Locations.Top
                controlIndentRect.Height -= OwnerTextSize.Height
                labelRect.Height = Owner.GetTextSize().Height
                controlIndentRect.Y = labelRect.Bottom + Owner.TextToControlDistance
            Case Locations.Default, Locations.Left
                labelRect.Width = Owner.GetTextSize().Width + TextAreaAdjWidth
                controlIndentRect.Width -= (OwnerTextSize.Width + TextAreaAdjWidth)
                controlIndentRect.X = labelRect.Right + Owner.TextToControlDistance
            Case Locations.Right
                labelRect.Width = Owner.GetTextSize().Width + TextAreaAdjWidth
                controlIndentRect.Width -= (OwnerTextSize.Width + TextAreaAdjWidth)
                labelRect.X = controlIndentRect.Right + Owner.TextToControlDistance
        End Select

        ClientArea = controlIndentRect
        TextArea = labelRect
    End Sub

#End Region

#Region "ViewInfoProperties"

    ''' <summary>
    ''' the text area translated by the Offset
    ''' </summary>
    Public Overridable ReadOnly Property TextAreaRelativeToParent As Rectangle
        Get
            ' Offset starts as the owner's Location, so an Offset of (10,20) moves a TextArea of
            ' (0,0,55,30) to (10,20,55,30).
            Return TranslateCoordinates(TextArea)
        End Get
    End Property

    ''' <summary>
    ''' the client area translated by the Offset
    ''' </summary>
    Public Overridable ReadOnly Property ClientAreaRelativeToParent As Rectangle
        Get
            Return TranslateCoordinates(ClientArea)
        End Get
    End Property

    ''' <summary>
    ''' Gets the text size of the owner including the distance between text and control
    ''' </summary>
    Private ReadOnly Property OwnerTextSize As Size
        Get
            ' The distance is added only along the axis the caption occupies, so one subtraction
            ' from the client rectangle reserves both the text and the gap.
            Dim result = Owner.GetTextSize()
            ' Addition of TextToControlDistance is necessary here for correct measurement
            If Owner.TextLocation = Locations.Top OrElse Owner.TextLocation = Locations.Bottom Then
                result.Height += Owner.TextToControlDistance
            End If
            If Owner.TextLocation = Locations.Left OrElse Owner.TextLocation = Locations.Right OrElse Owner.TextLocation = Locations.Default Then
                result.Width += Owner.TextToControlDistance
            End If
            Return result
        End Get
    End Property

    ''' <summary>
    ''' A MaxSize.Height of 0 means no cap; otherwise a taller owner is cut to it. For example,
    ''' MaxSize height 40, owner height 60 and Padding height 10 give 30. Negative heights clamp to
    ''' 0.
    ''' </summary>
    Private Function CalcIndentionsRect() As Rectangle
        Dim indentationHeight As Integer = 0

        Dim cSize As Size = Owner.MaxSize
        If cSize.Height <> 0 Then
            Dim cValue As Size = Owner.Size
            If cValue.Height > cSize.Height Then
                indentationHeight = Math.Max(0, cSize.Height - Me.Padding.Height)
            Else
                indentationHeight = Math.Max(0, Owner.Height - Me.Padding.Height)
            End If
        Else
            indentationHeight = Math.Max(0, Owner.Height - Me.Padding.Height)
        End If

        Return New Rectangle(New Point(Padding.Left, Padding.Top), New Size(Owner.Width - Me.Padding.Width, indentationHeight))
    End Function

    Private Function AddLabelIndentions(size As Size) As Size
        Return New Size(size.Width + Padding.Width, size.Height + Padding.Height)
    End Function

    Private Function AddLabel(size As Size) As Size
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

    ''' <summary>
    ''' The owner must not be Nothing, because the base constructor reads its Location for the
    ''' starting Offset.
    ''' </summary>
    Protected Sub New(owner As BaseLayoutItem)
        MyBase.New(owner)
    End Sub

End Class
End Namespace
