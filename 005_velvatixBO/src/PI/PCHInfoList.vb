Namespace PI
''' <summary>
''' The stock take (physical count) headers. Only its type is used yet: UIPartFactory.Info2Cmd
''' maps it to the PCH command.
''' </summary>
Public Class PCHInfoList
End Class
End Namespace
