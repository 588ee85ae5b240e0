' Helpers for TabControl pages: reading the selected page and selecting the page that holds a
' given control.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common


Public Module TabControlExtension

    Public Sub SelectPreviousPage(ByVal nav As TabControl, ByVal wrap As Boolean)

    End Sub

    Public Sub SelectNextPage(ByVal nav As TabControl, ByVal wrap As Boolean)

    End Sub

    Public Function SelectedPage(ByVal nav As TabControl) As TabPage
        Return(nav.SelectedItem)
    End Function

    ''' <summary>
    ''' Walks up the Parent chain to the first TabPage that has a parent and selects it, stopping at
    ''' a null parent. That parent must be a TabControl, or the cast throws.
    ''' </summary>
    Public Sub ShowPageContainsControl(ByVal ctr As Control)
        If(ctr Is Nothing) Then Return
        If(TypeOf ctr Is TabPage AndAlso ctr.Parent IsNot Nothing)
            CType(ctr.Parent, TabControl).SelectedItem = CType(ctr, TabPage)
        Else
            Call ShowPageContainsControl(ctr.Parent)
        End If
    End Sub

    Public Sub SetNavBehaviours(ByVal ctr As TabControl)

    End Sub

End Module
