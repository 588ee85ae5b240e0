Namespace Layout
    Partial Public Class BaseLayoutItem
        ''' <summary>
        ''' The size of the caption: as the layout saved it, else the caption text measured in the
        ''' caption's font.
        ''' </summary>
        Public Function GetTextSize() As Size
            If Not _textSize.IsEmpty Then Return _textSize
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                Return Size.Ceiling(g.MeasureString(Text, AppearanceItemCaption().Font))
            End Using
        End Function
    End Class
End Namespace
