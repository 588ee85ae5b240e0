Namespace Forms
''' <summary>
''' The control a cell of a form workbook is shown as; the ...Column kinds are the columns of a
''' table's grid.
''' </summary>
Public Enum CtrlType
    None = 0
    TextBox
    ComboBox
    CheckBox
    RadioButton
    Radio
    Button
    Label
    Labellable
    Text
    LinkLabel
    ReadonlyBox
    LookupLink
    QueryLink
    DateTime
    Memo
    ProgressBar
    ImageBox
    Line
    GridColTextBox
    ButtonColumn
    CheckBoxColumn
    ImageColumn
    LinkColumn
    ComboboxColumn
    ButtonEditColumn
    TextBoxcolumn
End Enum

''' <summary>What a cell's value is, as its value and number format tell.</summary>
Public Enum CellDataType
    CELL_TYPE_STRING = 0
    CELL_TYPE_NUMBER
    CELL_TYPE_CURRENCY
    CELL_TYPE_DATE
    CELL_TYPE_BOOLEAN
End Enum

''' <summary>The layout a business form's workbook is made for.</summary>
Public Enum FormVersion
    Classic = 0
    V45 = 45
End Enum

''' <summary>The spacing, in pixels, of the items of a form's layout.</summary>
Public Module FormGlobalParameters
    Public Const ImageToTextDistance As Integer = 5
    Public Const TextToControlDistance As Integer = 5
End Module
End Namespace
