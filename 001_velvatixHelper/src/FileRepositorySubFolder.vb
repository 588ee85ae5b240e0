Public Enum FileRepositorySubFolder
    ''' <summary>
    ''' NA is 0, the default when no subfolder is chosen.
    ''' </summary>
    NA
    Layouts
    ReportTemplate
    Report
    Log
    Variables
    Mail
    Backup
    Help
    LocalDatabase
    Images
    Tile
    ''' <summary>
    ''' Other names of Tile, as FileRepository and the tile repository call it.
    ''' </summary>
    Tiles = Tile
    TileFiles = Tile

End Enum
