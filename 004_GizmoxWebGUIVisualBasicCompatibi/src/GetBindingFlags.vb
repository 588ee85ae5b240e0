''' <summary>
''' GetBinding option flag
''' </summary>
Friend Enum GetBindingFlags
    ''' <summary>
    ''' FGETDATA is zero, so test for FSETDATA with And; its absence means get.
    ''' </summary>
    DATAFORMAT_FGETDATA = &H0
    DATAFORMAT_FSETDATA = &H1
End Enum
