Namespace PI
''' <summary>Where the lines of an imported movement (MI) came from.</summary>
Public Enum MISource
    ''' <summary>A file run through an import template.</summary>
    INFILE
End Enum
End Namespace
