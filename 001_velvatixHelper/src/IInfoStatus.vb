''' <summary>
''' Exposes a read-only status held as one Byte, so it can range from 0 to 255.
''' </summary>
Public Interface IInfoStatus
    ReadOnly Property Status() As Byte
End Interface
