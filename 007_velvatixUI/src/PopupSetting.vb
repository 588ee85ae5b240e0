''' <summary>
''' A plain holder for a popup's size and layout, with no checks on the values.
''' </summary>
Public Class PopupSetting
    Public Property Width As Integer
    Public Property Height As Integer
    Public Property Layout As String

End Class
