''' <summary>
''' Numbers operator levels from none at zero, through question_mark at one, up to unaryminus at
''' ten.
''' </summary>
Friend Enum ePriority
    none = 0
    question_mark
    [or]
    [and]
    [not]
    equality
    concat
    plusminus
    muldiv
    percent
    unaryminus
End Enum
