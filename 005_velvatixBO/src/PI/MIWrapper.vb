Namespace PI
''' <summary>
''' An imported movement handed to the movement import screen (MIUI), with where it came from.
''' </summary>
Public Class MIWrapper
    Public _MI As MI
    Public _Source As MISource
End Class
End Namespace
