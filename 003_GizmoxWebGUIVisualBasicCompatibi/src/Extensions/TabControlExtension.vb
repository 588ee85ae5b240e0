Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Defines TabControl extension methods.
''' </summary>
Public Module TabControlExtension
    ''' <summary>
    ''' in wingui controls can not be displayed invisible.
    ''' So just dummy.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub TabVisible(ByVal objTabControl As TabControl, ByVal intIndex As Integer, ByVal boolState As Boolean)
    End Sub

    ''' <summary>
    ''' in wingui controls can not be displayed invisible.
    ''' So return always true.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function TabVisible(ByVal objTabControl As TabControl, ByVal intIndex As Integer) As Boolean
        ' Always True whatever the index. The setter above stores nothing, so hiding a tab never
        ' changes this result.
        Return True
    End Function
End Module

End Namespace
