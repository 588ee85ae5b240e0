''' <summary>
''' Command names of the project-control screens beyond the standard ones of
''' velvatix.Helper.Action. The string value, not the constant name, is the command.
''' </summary>
Public Class PCMAction
    Public Const _Finish As String = "Finish"
    Public Const _Milestones As String = "Milestones"
End Class
