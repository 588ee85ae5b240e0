' Stand-in for DevExpress.Utils (not a public package): the appearance, alignment, format and
' tooltip types that the project reads saved layouts into, with only the members it uses.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum Trimming
        [Default]
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
        EllipsisPath
    End Enum

    ''' <summary>Where a caption or text stands beside its item.</summary>
    Public Enum Locations
        [Default]
        Top
        Bottom
        Left
        Right
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
        Public Property Trimming As Trimming
    End Class

    ''' <summary>The look of a caption or text: font, colours (Empty where not set), image and text options.</summary>
    Public Class AppearanceObject
        Implements IDisposable

        Public Shared ReadOnly EmptyAppearance As New AppearanceObject()

        Public Property Font As Font = SystemFonts.DefaultFont
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property Image As Image
        Public ReadOnly Property TextOptions As New TextOptions()

        Public Function GetImage() As Image
            Return Image
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Image IsNot Nothing Then Image.Dispose()
            Image = Nothing
        End Sub
    End Class

    ''' <summary>The display format of a grid column.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = String.Empty
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
    End Class

    Public Class BaseToolTipItem
        Public Property Text As String = String.Empty
        Public Property Image As Image
        Public Property Font As Font
        Public Property ImageToTextDistance As Integer = 10
        Public Property AllowHtmlText As DefaultBoolean
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

End Namespace
