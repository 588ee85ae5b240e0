Namespace Forms

    ''' <summary>
    ''' A control whose own settings are kept in the form's layout XML.
    ''' </summary>
    Public Interface SettingsLayerForControl
        Function SaveSettings() As XElement
        Sub RestoreSettings(settingXML As XElement)
    End Interface

    ''' <summary>
    ''' A control that shows its text itself (the layout item then hides its caption text).
    ''' </summary>
    Public Interface IAmNotAContainer
        Function TextVisible() As Boolean
    End Interface

    ''' <summary>
    ''' A control whose rows can be read as field name/value dictionaries.
    ''' </summary>
    Public Interface ISupportsDictionaryRows
        Function GetRowDictionaryAtIndex(pRowHandle As Integer) As Dictionary(Of String, String)
    End Interface

    ''' <summary>
    ''' An editor of a user form, bound to one cell (or range) of the form's workbook.
    ''' </summary>
    Public Interface IpbsEditor
        Inherits SettingsLayerForControl, IAmNotAContainer
        Property MyCellinfo As BO.Forms.CellInfo
        Property Value As String
        Property Editable As Boolean
        Function GetValueID() As String
        Sub UpdateControlValue()
        Sub SettingsAfterRestoring()
    End Interface

    ''' <summary>
    ''' An editor of a table range of the form's workbook: its rows are the range's rows.
    ''' </summary>
    Public Interface ITabularControl
        Inherits ISupportsDictionaryRows
        Property DeleteCommand As BO.Forms.URLCommand
        ReadOnly Property IsValid As Boolean
        Function RowCount() As Integer
        Function GetSelectedIndices() As List(Of Integer)
        Sub DeleteRow(pRowHandle As Integer)
        Sub ReloadRowFromXls(_Xls As FlexCel.XlsAdapter.XlsFile, RowId As Integer)
    End Interface

End Namespace
