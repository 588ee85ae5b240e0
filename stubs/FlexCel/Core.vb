' Stand-in for TMS FlexCel's FlexCel.Core types (not a public package): the enums, ranges,
' formulas and cell formats that the project uses, written from its callers. XlsFile fills
' them from the workbook that NPOI reads.

Namespace FlexCel.Core

    Public Enum TFileFormats
        Automatic
        Xls
        Xlsx
        Text
    End Enum

    Public Enum TXlsSheetVisible
        Visible
        Hidden
        VeryHidden
    End Enum

    Public Enum TFlxInsertMode
        ShiftRangeDown
        ShiftRowDown
    End Enum

    Public Enum TRangeCopyMode
        All
        OnlyFormulas
    End Enum

    ''' <summary>Excel's horizontal alignments, in the order of the file formats.</summary>
    Public Enum THFlxAlignment
        general
        left
        center
        right
        fill
        justify
        center_across_selection
        distributed
    End Enum

    ''' <summary>Excel's fill patterns, numbered as in the file formats (0 no fill, 1 solid, ...).</summary>
    Public Enum TFlxPatternStyle
        None
        Solid
    End Enum

    ''' <summary>Excel's border line styles, numbered as in the file formats (0 none, 1 thin, ...).</summary>
    Public Enum TFlxBorderStyle
        None
        Thin
        Medium
    End Enum

    <Flags()>
    Public Enum TFlxFontStyles
        None = 0
        Bold = 1
        Italic = 2
        StrikeOut = 4
        Underline = 8
    End Enum

    ''' <summary>A block of cells, 1-based, as Top, Left, Bottom, Right.</summary>
    ''' <summary>Where a picture is anchored: the cells of its top left and bottom right corners.</summary>
    Public Class TClientAnchor
        Public Property Row1 As Integer
        Public Property Col1 As Integer
        Public Property Row2 As Integer
        Public Property Col2 As Integer

        Public Sub New(ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.Row1 = row1
            Me.Col1 = col1
            Me.Row2 = row2
            Me.Col2 = col2
        End Sub
    End Class

    Public Class TImageProperties
        Public Property Anchor As TClientAnchor
    End Class

    Public Class TXlsCellRange
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Bottom As Integer
        Public Property Right As Integer

        Public Sub New(ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer)
            Me.Top = top
            Me.Left = left
            Me.Bottom = bottom
            Me.Right = right
        End Sub
    End Class

    ''' <summary>A defined name and the block it refers to (SheetIndex 1-based; 0 bounds when it is no plain block).</summary>
    Public Class TXlsNamedRange
        Inherits TXlsCellRange

        Public Property Name As String
        Public Property SheetIndex As Integer
        Public Property RangeFormula As String

        Public Sub New(ByVal name As String, ByVal sheetIndex As Integer, ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer, ByVal rangeFormula As String)
            MyBase.New(top, left, bottom, right)
            Me.Name = name
            Me.SheetIndex = sheetIndex
            Me.RangeFormula = rangeFormula
        End Sub

        Public ReadOnly Property IsOneCell As Boolean
            Get
                Return Top > 0 AndAlso Top = Bottom AndAlso Left = Right
            End Get
        End Property
    End Class

    ''' <summary>A formula written to a cell ("=A1*2"), or read from one with its last result.</summary>
    Public Class TFormula
        Public Property Text As String
        Public Property Result As Object

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Sub New(ByVal text As String, ByVal result As Object)
            Me.Text = text
            Me.Result = result
        End Sub

        ''' <summary>The result when there is one, so a formula cell reads as its value.</summary>
        Public Overrides Function ToString() As String
            If Result IsNot Nothing Then Return Result.ToString()
            Return Text
        End Function
    End Class

    ''' <summary>A cell's link: the address it opens (Text) and the tip shown for it.</summary>
    Public Class THyperLink
        Public Property Text As String = String.Empty
        Public Property Description As String = String.Empty

        Public Sub New(ByVal text As String, ByVal description As String)
            Me.Text = text
            Me.Description = description
        End Sub
    End Class

    Public Class TFlxFont
        Public Property Name As String = "Arial"
        ''' <summary>Size in twentieths of a point.</summary>
        Public Property Size20 As Integer = 200
        Public Property Style As TFlxFontStyles
        Public Property Color As Color = Color.Black
    End Class

    Public Class TFlxFillPattern
        Public Property Pattern As TFlxPatternStyle
        Public Property FgColor As Color = Color.White
    End Class

    Public Class TFlxOneBorder
        Public Property Style As TFlxBorderStyle
    End Class

    Public Class TFlxBorders
        Public Property Top As New TFlxOneBorder
        Public Property Bottom As New TFlxOneBorder
        Public Property Left As New TFlxOneBorder
        Public Property Right As New TFlxOneBorder
    End Class

    ''' <summary>The format of a cell: font, fill, borders, alignment, wrapping, protection and number format.</summary>
    Public Class TFlxFormat
        Public Property Font As New TFlxFont
        Public Property FillPattern As New TFlxFillPattern
        Public Property Borders As New TFlxBorders
        Public Property HAlignment As THFlxAlignment
        Public Property WrapText As Boolean
        Public Property Locked As Boolean = True
        Public Property Format As String = String.Empty
    End Class

    Public NotInheritable Class ExcelFont
        Private Sub New()
        End Sub

        Public Shared Function ConvertFontStyle(ByVal font As TFlxFont) As FontStyle
            Dim result As FontStyle = FontStyle.Regular
            If (font.Style And TFlxFontStyles.Bold) <> 0 Then result = result Or FontStyle.Bold
            If (font.Style And TFlxFontStyles.Italic) <> 0 Then result = result Or FontStyle.Italic
            If (font.Style And TFlxFontStyles.StrikeOut) <> 0 Then result = result Or FontStyle.Strikeout
            If (font.Style And TFlxFontStyles.Underline) <> 0 Then result = result Or FontStyle.Underline
            Return result
        End Function
    End Class

End Namespace
