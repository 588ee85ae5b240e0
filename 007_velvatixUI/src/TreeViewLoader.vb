' Fills a TreeView with the fields returned for a root code, nesting them by each field's chain of
' children. doLoad is the only entry point: it builds a private loader, clears and rebuilds the
' nodes, and then stores the root code in tree.Tag.
Imports FlexCel.XlsAdapter
Imports FlexCel.Core
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports System.Data
Imports System.Drawing.Printing
Imports System.Xml.Linq
Imports FlexCel.Render

Public Class TreeViewLoader
    Private WithEvents _tree As TreeView = Nothing
    Dim _rootCode As String = String.Empty

    Private Sub New(ByRef atree As TreeView, ByVal RootCode As String)
        _tree = atree
        _rootCode = RootCode
    End Sub

    ''' <summary>
    ''' Nodes are first built under a temporary ROOT node. Only its children are moved into the
    ''' tree, so ROOT itself is never shown.
    ''' </summary>
    Private Sub loadtreeview()
        Try
            _tree.Nodes.Clear()
        Catch ex As Exception

        End Try

        Dim alist = velvatix.BO.SQLBuilder.QDLocalizer.GetDecorateTableByCode(_rootCode)
        If alist.Count = 0 Then Exit Sub
        Dim treeNode = New TreeNode With {.Text = "ROOT", .Name = "ROOT"}
        For Each f In alist
            Dim aNode = New TreeNode With {.Name = f.MyCode, .Text = f.Description, .Tag = f}
            ' Insertion starts at each entry's MyChild, so the top-level entry gets no node of its
            ' own.
            insert(f.MyChild, treeNode)
        Next
        For Each nod As TreeNode In treeNode.Nodes
            _tree.Nodes.Add(nod)
        Next
    End Sub

    ''' <summary>
    ''' A field that has a child becomes a group node named Root(TreeCode), and the recursion
    ''' continues into it. A field without a child becomes a leaf named by its MyCode.
    ''' </summary>
    Private Sub insert(ByVal _field As velvatix.BO.SQLBuilder.Field, ByVal _treeNode As TreeNode)
        If _field.HasChild Then
            ' If a group node with the same name already exists, it is reused, so fields that
            ' share that name merge into one branch instead of creating a duplicate.
            If _treeNode.Nodes.ContainsKey(velvatix.Helper.Root(_field.TreeCode)) Then
                Dim tmptreeNode As TreeNode = Nothing
                For Each ctNode As TreeNode In _treeNode.Nodes
                    If ctNode.Name = velvatix.Helper.Root(_field.TreeCode) Then
                        tmptreeNode = ctNode
                    End If
                Next

                insert(_field.MyChild, _treeNode.Nodes(tmptreeNode.Index))
            Else
                Dim aNode1 = New TreeNode With {.Name = velvatix.Helper.Root(_field.TreeCode), .Text = _field.Description, .Tag = _field}
                _treeNode.Nodes.Add(aNode1)
                insert(_field.MyChild, aNode1)
            End If
        Else
            Dim aNode1 = New TreeNode With {.Name = _field.MyCode, .Text = _field.Description, .Tag = _field}
            _treeNode.Nodes.Add(aNode1)
        End If
    End Sub

    Public Shared Sub doLoad(ByRef tree As TreeView, ByVal rootCode As String)
        If tree Is Nothing Then Exit Sub
        Dim aload = New TreeViewLoader(tree, rootCode)
        aload.loadtreeview()
        tree.Tag = rootCode
    End Sub
End Class
