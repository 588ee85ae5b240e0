Namespace HR
''' <summary>
''' How a screen that another opens is shown: the value its arguments carry as their window
''' (velvatixCmdArgs._window; 2 opens it as a dialog, see velvatixCmdArgs.ShowInSeperateWindow).
''' </summary>
Public Enum Dialogwins
    ''' <summary>The detail of a line, as a dialog over the list.</summary>
    DetailForm = 2
End Enum
End Namespace
