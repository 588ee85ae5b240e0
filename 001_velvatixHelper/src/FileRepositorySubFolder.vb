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
    ''' Other names of Layouts and Tile, as the user form, FileRepository and the tile repository
    ''' call them.
    ''' </summary>
    Layout = Layouts
    Tiles = Tile
    TileFiles = Tile

End Enum
