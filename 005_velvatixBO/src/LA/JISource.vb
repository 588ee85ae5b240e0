Namespace LA
''' <summary>
''' Where the journal lines of a journal import (JI) come from, which decides what the import screen
''' may do with them: lines from a data file or dashboard (External_Data, INFILE) may be imported,
''' held and posted; depreciation and disposal of assets make lines to be held or posted; previews
''' are only looked at.
''' </summary>
Public Enum JISource
    External_Data
    INFILE
    PreviewOnly
    Preview_Allocation_Run
    Calculate_Depreciation
    Dispose_Assets
End Enum
End Namespace
