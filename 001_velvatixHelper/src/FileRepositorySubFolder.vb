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

End Enum
