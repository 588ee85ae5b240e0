''' <summary>
''' Names three hash algorithms, MD5, SHA1 and SHA384; being Friend, it is visible only within this
''' assembly.
''' </summary>
Friend Enum HashMethod
    MD5
    SHA1
    SHA384

End Enum
