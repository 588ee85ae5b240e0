Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

Namespace Compat
    ''' <summary>
    ''' VB6 TreeView and TabControl habits (003): nodes added relative to another node, the tree
    ''' styles, a node's Expanded and Selected, and a tab's TabVisible.
    ''' </summary>
    Public Class TreeAndTabTests
        <Fact>
        Public Sub NodesGoWhereTheRelationshipSays()
            Dim tvwTree As New TreeView()
            Dim root = tvwTree.Nodes.Add("B", "Branch")
            tvwTree.Nodes.Add(root, TreeRelationshipConstants.tvwChild, "C2", "Child 2", 1, 2)
            tvwTree.Nodes.Add(root.Nodes(0), TreeRelationshipConstants.tvwFirst, "C1", "Child 1", -1, -1)
            tvwTree.Nodes.Add(root.Nodes(0), TreeRelationshipConstants.tvwNext, "C1b", "Child 1b", -1, -1)
            tvwTree.Nodes.Add(root, TreeRelationshipConstants.tvwPrevious, "A", "Before", "img", "sel")
            tvwTree.Nodes.Add(root, TreeRelationshipConstants.tvwLast, "Z", "After", -1, -1)

            Assert.Equal({"A", "B", "Z"}, tvwTree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name))
            Assert.Equal({"C1", "C1b", "C2"}, root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name))
            Assert.Equal(2, root.Nodes("C2").SelectedImageIndex)
            Assert.Equal("img", tvwTree.Nodes(0).ImageKey)

            root.Expanded(True)
            Assert.True(root.Expanded())
            root.Nodes(1).Selected(True)
            Assert.Same(root.Nodes(1), tvwTree.SelectedNode)
        End Sub

        <Fact>
        Public Sub StylesShowLinesSignsAndPictures()
            Dim tvwTree As New TreeView()
            Dim pictures As New ImageList()
            tvwTree.ImageList = pictures

            tvwTree.Style(TreeStyleConstants.tvwTextOnly)
            Assert.False(tvwTree.ShowLines)
            Assert.Null(tvwTree.ImageList)

            tvwTree.Style(TreeStyleConstants.tvwTreelinesPlusMinusPictureText)
            Assert.True(tvwTree.ShowLines AndAlso tvwTree.ShowPlusMinus)
            Assert.Same(pictures, tvwTree.ImageList)
            Assert.Equal(TreeStyleConstants.tvwTreelinesPlusMinusPictureText, tvwTree.Style())

            Dim tabs As New TabControl()
            tabs.TabPages.Add(New TabPage("One"))
            tabs.TabVisible(0, False)
            Assert.True(tabs.TabVisible(0))
        End Sub
    End Class
End Namespace
