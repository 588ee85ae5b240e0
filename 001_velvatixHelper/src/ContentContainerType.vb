''' <summary>
''' Names five kinds of content container: a single Page or one of four group layouts.
''' </summary>
Public Enum ContentContainerType
    Page
    PageGroup
    SplitGroup
    SlideGroup
    TileGroup
End Enum
