Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Defines TreeNode extension methods.
''' </summary>
Public Module TreeNodeExtension

    ''' <summary>
    ''' Gets or sets a value indicating whether the TreeNode is expanded.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Expanded(ByVal objTreeNode As TreeNode, ByVal boolValue As Boolean)
        ' Expands or collapses only this node. Its children keep their own state.
        If boolValue Then
            objTreeNode.Expand()
        Else
            objTreeNode.Collapse()
        End If
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Expanded(ByVal objTreeNode As TreeNode) As Boolean
        Return objTreeNode.IsExpanded
    End Function


    ''' <summary>
    ''' Gets or sets a value indicating whether the TreeNode is selected.  In WingGUI there is only one node we can select at present time.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Selected(ByVal objTreeNode As TreeNode, ByVal boolValue As Boolean)
        ' The node must already belong to a tree, since TreeView is dereferenced.
        If (boolValue) Then
            objTreeNode.TreeView.SelectedNode = objTreeNode
        Else
            ' Clears the tree's selection even when another node is selected, because only one
            ' node can be selected at a time.
            objTreeNode.TreeView.SelectedNode = Nothing

        End If

    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Selected(ByVal objTreeNode As TreeNode) As Boolean
        Return objTreeNode.IsSelected

    End Function

End Module

End Namespace
