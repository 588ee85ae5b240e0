Namespace Forms
    ''' <summary>
    ''' The kind of edit mask a saved form layout gives a field (Mask_MaskType), in the order the
    ''' layout's numbers take.
    ''' </summary>
    Public Enum MaskType
        None
        DateTime
        DateTimeAdvancingCaret
        Numeric
        RegEx
        Regular
        Simple
        Custom
    End Enum
End Namespace
