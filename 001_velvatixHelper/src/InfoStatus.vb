''' <summary> The status of information  </summary>
''' <remarks></remarks>
Public Enum InfoStatus
    ''' <summary>
    ''' Values are 0, 1 and 2; IInfoStatus.Status carries them as Byte.
    ''' </summary>
    Open
    Close
    Suspense
    ''' <summary>
    ''' Other names of the same three values.
    ''' </summary>
    Active = Open
    Cancel = Close
    Suspend = Suspense
End Enum
