Namespace Forms
Public Class velvatixCheckBoxLayoutItem
    Inherits UI.Layout.LayoutControlItem
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns Nothing when the hosted control is not a velvatixCheckBox.
    ''' </summary>
    Public Function GetEditor() As velvatixCheckBox
        Return TryCast(Me.Control, velvatixCheckBox)

    End Function

End Class
End Namespace
