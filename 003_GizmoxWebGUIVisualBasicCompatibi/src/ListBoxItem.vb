''' <summary>
''' Represents an item in a ListBox
''' </summary>
Public Class ListBoxItem
    Public ItemData As Integer
    Public ItemString As String

    ' For some strange reason, item data is most frequently an ID into a database table
    ' So I have to overcome a default param value
    Public Sub New(ByVal ItemString As String)
        ' ItemData is 0 when no value is given.
        Me.New(ItemString, 0)
    End Sub

    Public Sub New(ByVal ItemString As String, ByVal ItemData As Integer)
        Me.ItemData = ItemData
        Me.ItemString = ItemString
    End Sub

    ''' <summary>
    ''' List controls show this text instead of the class name; an item built with Nothing text
    ''' returns Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return ItemString
    End Function

End Class
