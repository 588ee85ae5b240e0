Imports Gizmox.WebGUI.Forms


Public Module TabControlExtension

    ''' <summary>
    ''' Selects the page before the current one; from the first page, the last one where wrap is
    ''' set, else the first stays.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub SelectPreviousPage(ByVal nav As TabControl, ByVal wrap As Boolean)
        If nav.TabPages.Count = 0 Then Exit Sub
        If nav.SelectedIndex > 0 Then
            nav.SelectedIndex -= 1
        ElseIf wrap Then
            nav.SelectedIndex = nav.TabPages.Count - 1
        End If
    End Sub
    ''' <summary>
    ''' Selects the page after the current one; from the last page, the first one where wrap is
    ''' set, else the last stays.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub SelectNextPage(ByVal nav As TabControl, ByVal wrap As Boolean)
        If nav.TabPages.Count = 0 Then Exit Sub
        If nav.SelectedIndex < nav.TabPages.Count - 1 Then
            nav.SelectedIndex += 1
        ElseIf wrap Then
            nav.SelectedIndex = 0
        End If
    End Sub
    <System.Runtime.CompilerServices.Extension()>
    Public Function SelectedPage(ByVal nav As TabControl) As TabPage
        Return nav.SelectedItem
    End Function
    ''' <summary>
    ''' Walks up the parent chain and selects only the nearest enclosing tab page. Outer tab
    ''' controls are left as they are. That page's parent must be a TabControl, or the cast throws.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub ShowPageContainsControl(ByVal ctr As Gizmox.WebGUI.Forms.Control)
        If ctr Is Nothing Then Exit Sub
        If TypeOf ctr Is TabPage AndAlso ctr.Parent IsNot Nothing Then
            DirectCast(ctr.Parent, TabControl).SelectedItem = DirectCast(ctr, TabPage)
        Else
            ShowPageContainsControl(ctr.Parent)
        End If
    End Sub
    ''' <summary>Every page scrolls its fields, as the screens' own versions of this set it.</summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub SetNavBehaviours(ByVal ctr As TabControl)
        For Each pg As TabPage In ctr.TabPages
            pg.AutoScroll = True
        Next
    End Sub
End Module
