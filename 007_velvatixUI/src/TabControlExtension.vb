Imports Gizmox.WebGUI.Forms


Public Module TabControlExtension

    Public Sub SelectPreviousPage(ByVal nav As TabControl, ByVal wrap As Boolean)
    End Sub
    Public Sub SelectNextPage(ByVal nav As TabControl, ByVal wrap As Boolean)
    End Sub
    Public Function SelectedPage(ByVal nav As TabControl) As TabPage
        Return nav.SelectedItem
    End Function
    ''' <summary>
    ''' Walks up the parent chain and selects only the nearest enclosing tab page. Outer tab
    ''' controls are left as they are. That page's parent must be a TabControl, or the cast throws.
    ''' </summary>
    Public Sub ShowPageContainsControl(ByVal ctr As Gizmox.WebGUI.Forms.Control)
        If ctr Is Nothing Then Exit Sub
        If TypeOf ctr Is TabPage AndAlso ctr.Parent IsNot Nothing Then
            DirectCast(ctr.Parent, TabControl).SelectedItem = DirectCast(ctr, TabPage)
        Else
            ShowPageContainsControl(ctr.Parent)
        End If
    End Sub
    Public Sub SetNavBehaviours(ByVal ctr As TabControl)
    End Sub
End Module
