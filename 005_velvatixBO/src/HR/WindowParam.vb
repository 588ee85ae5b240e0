Namespace HR
''' <summary>
''' Where a command opens its screen: the value of the "window" parameter of its arguments (see
''' velvatixCmdArgs.ShowInSeperateWindow: 1 and 2 open a separate window, 2 as a dialog).
''' </summary>
Public Enum WindowParam
    Current = 0
    Popup = 1
    Dialog = 2
End Enum
End Namespace
