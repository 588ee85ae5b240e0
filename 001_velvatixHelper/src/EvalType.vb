''' <summary>
''' Classifies an evaluated value as a number, boolean, string, date or object, or as Unknown.
''' </summary>
Public Enum EvalType
    Unknown
    Number
    [Boolean]
    [String]
    [Date]
    [Object]
End Enum
