''' <summary>
''' A single data binding between a data field and a property of a bound object.
''' </summary>
Public Interface DBinding
    Property DataChanged() As Boolean

    ReadOnly Property DataField() As String

    Property DataFormat() As IDataFormatDisp

    ReadOnly Property Key() As String

    ''' <summary>
    ''' Brackets let the keyword Object name this member.
    ''' </summary>
    ReadOnly Property [Object]() As Object

    ReadOnly Property PropertyName() As String
End Interface
