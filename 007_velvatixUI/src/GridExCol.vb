' Value type holding one grid column's saved settings: name, combo code, display format,
' aggregate, editability, caption, colour, visibility, sort, width, display position and cell and
' header appearances. The constructors set only the identifying and formatting fields, and the
' rest keep their defaults (False, 0, Nothing). RestoreLayoutFromString reads these fields to
' place and style the matching grid columns.
Imports DevExpress.Utils

Public Structure GridExCol
    Public _Name As String
    Public _ComboCode As String
    Public _FormatString As String
    Public _agregate As AggregateFunction
    Public _editable As Boolean
    Public _CaptionKey As String

    Public _ColorBG As System.Drawing.Color
    Public _Caption As String
    Public _hide As Boolean
    Public _Far As Boolean
    Public _sort As String
    Public _width As Integer
    Public _visibleIndex As Integer
    Public _AppearanceCell As AppearanceObject
    Public _AppearanceHeader As AppearanceObject

    Public Sub New(name As String, comboCode As String, FormatStr As String, agregate As AggregateFunction, Optional ByVal Editable As Boolean = False)
        _Name = name
        _ComboCode = comboCode
        _FormatString = FormatStr
        _agregate = agregate
        _editable = Editable
        _sort = String.Empty
        ' Appearances start as Nothing, which ApplyAppearance treats as leaving the style
        ' unchanged.
        _AppearanceCell = Nothing
        _AppearanceHeader = Nothing
    End Sub

    ''' <summary>
    ''' Constructors without an aggregate parameter use AggregateFunction.None. Each constructor
    ''' sets _sort to String.Empty, whereas New GridExCol() leaves it Nothing.
    ''' </summary>
    Public Sub New(name As String, comboCode As String, FormatStr As String, Optional ByVal Editable As Boolean = False)
        _Name = name
        _ComboCode = comboCode
        _FormatString = FormatStr
        _agregate = AggregateFunction.None
        _editable = Editable
        _sort = String.Empty
    End Sub

    Public Sub New(name As String, comboCode As String, Optional ByVal Editable As Boolean = False)
        _Name = name
        _ComboCode = comboCode
        _FormatString = String.Empty
        _agregate = AggregateFunction.None
        _editable = Editable
        _sort = String.Empty
    End Sub

    Public Sub New(name As String, Optional ByVal Editable As Boolean = False)
        _Name = name
        _ComboCode = String.Empty
        _FormatString = String.Empty
        _agregate = AggregateFunction.None
        _editable = Editable
        _sort = String.Empty
    End Sub
End Structure
