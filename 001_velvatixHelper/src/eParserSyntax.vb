''' <summary>
''' Format Text type 
''' </summary>
''' <remarks></remarks>
Public Enum eParserSyntax
    ''' <summary>
    ''' cSharp is fixed at 0, so Vb takes 1 by implicit numbering.
    ''' </summary>
    cSharp = 0
    Vb
End Enum
