''' <summary>
''' Holds a single member, normal, whose value is zero and so is the enum's default.
''' </summary>
Public Enum VariableComplexity
    normal
End Enum
