' Opens a dialog whose property grid shows the given object, all items collapsed; the one-argument
' overload titles it "Properties", and Nothing opens nothing.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Public Class PropertiesDialog

    Public Shared Sub ShowPropertiesOf(ByRef _object As Object)
        ShowPropertiesOf(_object, "Properties")
    End Sub

    Public Shared Sub ShowPropertiesOf(ByRef _object As Object, ByVal Header As String)
        If _object Is Nothing Then Exit Sub
        Dim dlg As New PropertiesDialog
            dlg.Text = Header
            dlg.PropertyGrid1.SelectedObject = _object
            ' Runs after SelectedObject is set, so the items for this object exist to collapse.
            dlg.PropertyGrid1.CollapseAllGridItems()
            dlg.Show()
    End Sub

End Class
