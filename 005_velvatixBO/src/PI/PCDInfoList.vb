Namespace PI
''' <summary>
''' The stock take (physical count) lines. Only its type is used yet: UIPartFactory.Info2Cmd maps
''' it to the PCD command.
''' </summary>
Public Class PCDInfoList
End Class
End Namespace
