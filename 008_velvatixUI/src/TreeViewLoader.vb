' Fills a TreeView from the fields that QDLocalizer.GetDecorateTableByCode returns for a root
' code. The hierarchy is built under a temporary ROOT node whose children are then moved into the
' tree. Callers go through the shared doLoad, which creates a loader, builds the nodes and stores
' the root code in the tree's Tag.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Public Class TreeViewLoader

    Private WithEvents _tree As TreeView = Nothing
    Private _rootCode As String = String.Empty
    Private Sub New(ByRef atree As TreeView, RootCode As String)
        _tree = atree
        _rootCode = RootCode
    End Sub

    Private Sub loadtreeview()
        Try
            ' A failure while clearing is ignored, so loading still goes on.
            _tree.Nodes.Clear()
        Catch ex As Exception

        End Try
        Dim flds As List(Of Field) = BO.SQLBuilder.QDLocalizer.GetDecorateTableByCode(_rootCode)
        ' With no fields the tree is left empty.
        If flds.Count = 0 Then Exit Sub
        Dim rootNode As TreeNode = New TreeNode
        rootNode.Text = "ROOT"
        rootNode.Name = "ROOT"
        For Each fld In flds
            Dim tn As TreeNode = New TreeNode
            tn.Name = fld.MyCode
            tn.Text = fld.Description
            tn.Tag = fld
            insert(fld.MyChild, rootNode)
        Next
        For Each itm As TreeNode In rootNode.Nodes
            _tree.Nodes.Add(itm)
        Next

    End Sub

    Private Sub insert(_field As Field, _treeNode As TreeNode)
        ' A field with a child becomes a group node keyed by TreeCode.Root. An existing group with
        ' that key is reused, so siblings sharing a root merge, and recursion continues with the
        ' child. A field without a child becomes a leaf named by MyCode.
        If _field.HasChild Then
            If _treeNode.Nodes.ContainsKey(_field.TreeCode.Root) Then
                Dim node As TreeNode = Nothing
                ' The loop keeps the last node whose name matches the root key, and that node's
                ' index then selects it from the collection.
                For Each tn As TreeNode In _treeNode.Nodes
                    If tn.Name = _field.TreeCode.Root Then
                        node = tn
                    End If
                Next
                insert(_field.MyChild, _treeNode.Nodes(node.Index))
            Else
                Dim tn As TreeNode = New TreeNode
                tn.Name = _field.TreeCode.Root
                tn.Text = _field.Description
                tn.Tag = _field
                _treeNode.Nodes.Add(tn)
                insert(_field.MyChild, tn)
            End If
        Else
            Dim tn As TreeNode = New TreeNode
            tn.Name = _field.MyCode
            tn.Text = _field.Description
            tn.Tag = _field
            _treeNode.Nodes.Add(tn)
        End If
    End Sub


    Public Shared Sub doLoad(ByRef tree As TreeView, rootCode As String)
        ' A Nothing tree is ignored and its Tag is not set.
        If tree Is Nothing Then Exit Sub
        Dim loader As TreeViewLoader = New TreeViewLoader(tree, rootCode)
        loader.loadtreeview()
        tree.Tag = rootCode
    End Sub
End Class
