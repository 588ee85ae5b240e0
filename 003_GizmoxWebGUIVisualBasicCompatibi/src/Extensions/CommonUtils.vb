Namespace Extensions

''' <summary>The kind of figure the VB6 Line method draws: a line, a box, or a filled box (B, BF).</summary>
Public Enum LineBoxStyle
    [Line] = 0
    Box = 1
    BoxFilled = 2
End Enum

''' <summary>Where a node is put relative to another (VB6 TreeView Nodes.Add).</summary>
Public Enum TreeRelationshipConstants
    tvwFirst = 0
    tvwLast = 1
    tvwNext = 2
    tvwPrevious = 3
    tvwChild = 4
End Enum

''' <summary>Which parts of a tree a VB6 TreeView shows: lines, plus/minus signs, pictures.</summary>
Public Enum TreeStyleConstants
    tvwTextOnly = 0
    tvwPictureText = 1
    tvwPlusMinusText = 2
    tvwPlusPictureText = 3
    tvwTreelinesText = 4
    tvwTreelinesPictureText = 5
    tvwTreelinesPlusMinusText = 6
    tvwTreelinesPlusMinusPictureText = 7
End Enum

Public Module CommonUtils

    ''' <summary>The size a text takes in a font, as the VB6 TextWidth and TextHeight measure it.</summary>
    Public Function GetStringMeasurements(ByVal strText As String, ByVal objFont As Font) As SizeF
        Using objBitmap As New Bitmap(1, 1), objGraphics As Graphics = Graphics.FromImage(objBitmap)
            Return objGraphics.MeasureString(strText, objFont)
        End Using
    End Function

End Module

End Namespace
