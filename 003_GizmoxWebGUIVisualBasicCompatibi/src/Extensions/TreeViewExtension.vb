Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Provides definitions for the TreeView extended properties.
''' </summary>
Public Class TreeViewDefinitions : Inherits ControlDefinitions

#Region " ImageList Property "
    ''' <summary>
    ''' Gets or sets the ImageList of the TreeView.
    ''' </summary>
    Public Property ImageList() As ImageList
        Get
            ' Holds the last image list saved by Style, so a picture style can restore it after a
            ' text-only style cleared the TreeView's list.
            Return mobjImageList
        End Get

        Set(ByVal objValue As ImageList)

            ' Nothing is ignored. Style copies the TreeView's current list on every call, and that
            ' list is Nothing after a text-only style, so this keeps the saved list from being
            ' lost.
            If Not (objValue Is Nothing) Then
                mobjImageList = objValue
            End If

        End Set
    End Property : Private mobjImageList As ImageList
#End Region

#Region " Style Property "
    ''' <summary>
    ''' Gets or sets the TreeView style.
    ''' </summary>
    Public Property Style() As TreeStyleConstants
        Get
            ' Reported until Style is first set: lines, plus/minus and pictures all shown.
            Return mobjStyle
        End Get
        Set(ByVal value As TreeStyleConstants)
            mobjStyle = value
        End Set
    End Property : Private mobjStyle As TreeStyleConstants = TreeStyleConstants.tvwTreelinesPlusMinusPictureText
#End Region

    ''' <summary>
    ''' Gets a TreeViewDefinitions instance from the SystemTag property of the TreeView instance.
    ''' </summary>
    ''' <param name="objTreeView">A TreeView instance.</param>
    ''' <returns>A TreeViewDefinitions instance.</returns>
    Public Shared Function GetTreeViewDefinitions(ByVal objTreeView As TreeView) As TreeViewDefinitions
        Dim objDefinitions As TreeViewDefinitions

        ' Created on first use and kept in SystemTag, so the saved image list and style survive
        ' between calls. If SystemTag holds another type, the CType fails.
        If (objTreeView.SystemTag Is Nothing) Then
            objDefinitions = New TreeViewDefinitions
            objTreeView.SystemTag = objDefinitions
        Else
            objDefinitions = CType(objTreeView.SystemTag, TreeViewDefinitions)
        End If

        Return objDefinitions

    End Function

End Class

''' <summary>
''' Defines TreeView extension methods.
''' </summary>
Public Module TreeViewExtension

    ''' <summary>
    ''' Adds a new TreeNode object positioned according to the given relationship to the relative node.
    ''' </summary>
    ''' <param name="objTreeNode">The TreeNodeCollection the TreeNode will be added.</param>
    ''' <param name="objRelative">The relative TreeNode(referenced an object).</param>
    ''' <param name="strKey">A unique key for the added node.</param>
    ''' <param name="strText">Expiries for the new node.</param>
    ''' <param name="intImageIndex">
    ''' Expiries the index of the image in the ImageList control to associate with this node for display when the 
    ''' node's Selected property is False.
    ''' </param>
    ''' <param name="intSelectedImageIndex">
    ''' Expiries the index of the image in the ImageList Control to associate with this node for display when the node's
    ''' Selected property is True.
    ''' </param>
    ''' <returns>new TreeNode.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Add(objTreeNode As Gizmox.WebGUI.Forms.TreeNodeCollection, ByVal objRelative As TreeNode, _
                        ByVal enumRelationship As TreeRelationshipConstants, ByVal strKey As String, _
                        ByVal strText As String, ByVal intImageIndex As Integer, ByVal intSelectedImageIndex As Integer) _
                        As TreeNode

        ' An index of -1 leaves the image setting at the node's default.
        Dim objResult As TreeNode = Nothing

        ' Fails if the relationship matches no case below, because the result is then Nothing.
        objResult = objTreeNode.Add(objRelative, enumRelationship, strKey, strText)

        If (intImageIndex <> -1) Then
            objResult.ImageIndex = intImageIndex
        End If

        If (intSelectedImageIndex <> -1) Then
            objResult.SelectedImageIndex = intSelectedImageIndex
        End If

        Return objResult

    End Function

    ''' <summary>
    ''' Adds a new TreeNode object positioned according to the given relationship to the relative node.
    ''' </summary>
    ''' <param name="objTreeNode">The TreeNodeCollection the TreeNode will be added.</param>
    ''' <param name="objRelative">The relative TreeNode(referenced an object).</param>
    ''' <param name="strKey">A unique key for the added node.</param>
    ''' <param name="strText">Expiries for the new node.</param>
    ''' <param name="strImageKey">
    ''' An Object specifying the index or the key of the image in the ImageList control to associate 
    ''' with this node for display when the node's Selected property is False.
    ''' </param>
    ''' <param name="intSelectedImageIndex">
    ''' An Object specifying the index or the key of the image in the ImageList Control to associate 
    ''' with this node for display when the node's Selected property is True.
    ''' </param>
    ''' <returns>new TreeNode.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Add(objTreeNode As Gizmox.WebGUI.Forms.TreeNodeCollection, ByVal objRelative As TreeNode, _
                        ByVal enumRelationship As TreeRelationshipConstants, ByVal strKey As String, _
                        ByVal strText As String, ByVal strImageKey As String, ByVal intSelectedImageIndex As Integer) _
                        As TreeNode

        Dim objResult As TreeNode = Nothing

        objResult = objTreeNode.Add(objRelative, enumRelationship, strKey, strText)

        ' Only Nothing skips the assignment. An empty string is still assigned as the key.
        If (strImageKey IsNot Nothing) Then
            objResult.ImageKey = strImageKey
        End If

        If (intSelectedImageIndex <> -1) Then
            objResult.SelectedImageIndex = intSelectedImageIndex
        End If

        Return objResult

    End Function

    ''' <summary>
    ''' Adds a new TreeNode object positioned according to the given relationship to the relative node.
    ''' </summary>
    ''' <param name="objTreeNode">The TreeNodeCollection the TreeNode will be added.</param>
    ''' <param name="objRelative">The relative TreeNode(referenced an object).</param>
    ''' <param name="strKey">A unique key for the added node.</param>
    ''' <param name="strText">Expiries for the new node.</param>
    ''' <param name="intImageIndex">
    ''' Expiries the index of the image in the ImageList control to associate with this node for display when the 
    ''' node's Selected property is False.
    ''' </param>
    ''' <param name="strSelectedImageKey">
    ''' An Object specifying the index or the key of the image in the ImageList Control to associate 
    ''' with this node for display when the node's Selected property is True.
    ''' </param>
    ''' <returns>new TreeNode.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Add(objTreeNode As Gizmox.WebGUI.Forms.TreeNodeCollection, ByVal objRelative As TreeNode, _
                        ByVal enumRelationship As TreeRelationshipConstants, ByVal strKey As String, _
                        ByVal strText As String, ByVal intImageIndex As Integer, ByVal strSelectedImageKey As String) _
                        As TreeNode

        Dim objResult As TreeNode = Nothing

        objResult = objTreeNode.Add(objRelative, enumRelationship, strKey, strText)

        ' The index and the key overloads can be mixed. Each image setting is applied
        ' independently.
        If (intImageIndex <> -1) Then
            objResult.ImageIndex = intImageIndex
        End If

        If (strSelectedImageKey IsNot Nothing) Then
            objResult.SelectedImageKey = strSelectedImageKey
        End If

        Return objResult

    End Function

    ''' <summary>
    ''' Adds a new TreeNode object positioned according to the given relationship to the relative node.
    ''' </summary>
    ''' <param name="objTreeNode">The TreeNodeCollection the TreeNode will be added.</param>
    ''' <param name="objRelative">The relative TreeNode(referenced an object).</param>
    ''' <param name="strKey">A unique key for the added node.</param>
    ''' <param name="strText">Expiries for the new node.</param>
    ''' <param name="strImageKey">
    ''' An Object specifying the index or the key of the image in the ImageList control to associate 
    ''' with this node for display when the node's Selected property is False.
    ''' </param>
    ''' <param name="strSelectedImageKey">
    ''' An Object specifying the index or the key of the image in the ImageList Control to associate 
    ''' with this node for display when the node's Selected property is True.
    ''' </param>
    ''' <returns>new TreeNode.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Add(objTreeNode As Gizmox.WebGUI.Forms.TreeNodeCollection, ByVal objRelative As TreeNode, _
                        ByVal enumRelationship As TreeRelationshipConstants, ByVal strKey As String, _
                        ByVal strText As String, ByVal strImageKey As String, ByVal strSelectedImageKey As String) _
                        As TreeNode

        Dim objResult As TreeNode = Nothing

        objResult = objTreeNode.Add(objRelative, enumRelationship, strKey, strText)

        ' Both keys are optional. Nothing leaves the node's image key unset.
        If (strImageKey IsNot Nothing) Then
            objResult.ImageKey = strImageKey
        End If

        If (strSelectedImageKey IsNot Nothing) Then
            objResult.SelectedImageKey = strSelectedImageKey
        End If

        Return objResult

    End Function

    ''' <summary>
    ''' Adds a new TreeNode object positioned according to the given relationship to the relative node.
    ''' </summary>
    ''' <param name="objTreeNode">The TreeNodeCollection the TreeNode will be added.</param>
    ''' <param name="objRelative">The relative TreeNode(referenced an object).</param>
    ''' <param name="strKey">A unique key for the added node.</param>
    ''' <param name="strText">Expiries for the new node.</param>
    ''' <returns>new TreeNode.</returns>
    <System.Runtime.CompilerServices.Extension()> _
    Private Function Add(ByVal objTreeNode As Gizmox.WebGUI.Forms.TreeNodeCollection, _
                         ByVal objRelative As TreeNode, ByVal enumRelationship As TreeRelationshipConstants, _
                         ByVal strKey As String, ByVal strText As String) As TreeNode
        Dim objReturn As TreeNode = Nothing

        ' With no relative node, the new node is appended to the given collection and the
        ' relationship is ignored.
        If (objRelative Is Nothing) Then
            objReturn = objTreeNode.Add(strKey, strText)
        Else
            Select Case enumRelationship
                Case TreeRelationshipConstants.tvwChild
                    ' Appends as the relative's last child, whichever collection was passed in.
                    objReturn = objRelative.Nodes.Add(strKey, strText)

                Case TreeRelationshipConstants.tvwFirst
                    ' A relative without a parent is treated as a root node, so the passed
                    ' collection is assumed to be the one that holds it.
                    If (objRelative.Parent Is Nothing) Then
                        ' Insert takes a node built from text alone, so the key is set through
                        ' Name after the node is read back by position.
                        objTreeNode.Insert(0, New TreeNode(strText))
                        objReturn = objTreeNode(0)
                    Else
                        objRelative.Parent.Nodes.Insert(0, New TreeNode(strText))
                        objReturn = objRelative.Parent.Nodes(0)
                    End If
                    objReturn.Name = strKey

                Case TreeRelationshipConstants.tvwLast
                    If (objRelative.Parent Is Nothing) Then
                        objReturn = objTreeNode.Add(strKey, strText)
                    Else
                        objReturn = objRelative.Parent.Nodes.Add(strKey, strText)
                    End If

                Case TreeRelationshipConstants.tvwNext
                    If (objRelative.Parent Is Nothing) Then

                        ' Example: a relative at index 2 of 3 siblings gives 2 + 1 = 3 = Count, so
                        ' the node is appended. A relative at index 0 gives an insert at index 1,
                        ' and the later siblings move down one place.
                        If objRelative.Index + 1 = objTreeNode.Count Then
                            objReturn = objTreeNode.Add(strKey, strText)
                        Else
                            objTreeNode.Insert(objRelative.Index + 1, New TreeNode(strText))
                            ' The relative sits before the insert point, so its Index is unchanged
                            ' and still locates the new node.
                            objReturn = objTreeNode(objRelative.Index + 1)
                            objReturn.Name = strKey
                        End If

                    Else
                        If objRelative.Index + 1 = objRelative.Parent.Nodes.Count Then
                            objReturn = objRelative.Parent.Nodes.Add(strKey, strText)
                        Else
                            objRelative.Parent.Nodes.Insert(objRelative.Index + 1, New TreeNode(strText))
                            objReturn = objRelative.Parent.Nodes(objRelative.Index + 1)
                            objReturn.Name = strKey
                        End If

                    End If

                Case TreeRelationshipConstants.tvwPrevious
                    If (objRelative.Parent Is Nothing) Then
                        ' The new node takes the relative's position, and the relative moves one
                        ' place down.
                        objTreeNode.Insert(objRelative.Index, New TreeNode(strText))
                        objReturn = objTreeNode(objRelative.Index - 1)
                    Else
                        objRelative.Parent.Nodes.Insert(objRelative.Index, New TreeNode(strText))
                        objReturn = objRelative.Parent.Nodes(objRelative.Index - 1)
                    End If
                    objReturn.Name = strKey
            End Select
        End If

        ' Nothing when the relationship matches none of the cases above.
        Return objReturn

    End Function

    ''' <summary>
    ''' Sets the TreeView style.
    ''' </summary>
    ''' <param name="objTreeView">Treeview Instance.</param>
    ''' <param name="enuTreeStyle">New Style.</param>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Style(ByVal objTreeView As TreeView, ByVal enuTreeStyle As TreeStyleConstants)
        Dim objDefinitions As TreeViewDefinitions

        objDefinitions = TreeViewDefinitions.GetTreeViewDefinitions(objTreeView)
        ' Saves the TreeView's current list before a style can clear it. Because the setter
        ' ignores Nothing, a list saved earlier survives after a text-only style. Example: after
        ' tvwTextOnly and then tvwPictureText, the saved list is restored.
        objDefinitions.ImageList = objTreeView.ImageList

        ' Each case sets lines, plus/minus and images in full, so the result depends only on the
        ' new style, not the previous one. Picture styles restore the saved list, and the others
        ' clear it.
        Select Case enuTreeStyle
            Case TreeStyleConstants.tvwTextOnly
                objTreeView.ShowLines = False
                objTreeView.ShowPlusMinus = False
                objTreeView.ImageList = Nothing

            Case TreeStyleConstants.tvwPictureText
                objTreeView.ShowLines = False
                objTreeView.ShowPlusMinus = False
                objTreeView.ImageList = objDefinitions.ImageList

            Case TreeStyleConstants.tvwPlusMinusText
                objTreeView.ShowLines = False
                objTreeView.ShowPlusMinus = True
                objTreeView.ImageList = Nothing

            Case TreeStyleConstants.tvwPlusPictureText
                objTreeView.ShowLines = False
                objTreeView.ShowPlusMinus = True
                objTreeView.ImageList = objDefinitions.ImageList

            Case TreeStyleConstants.tvwTreelinesText
                objTreeView.ShowLines = True
                objTreeView.ShowPlusMinus = False
                objTreeView.ImageList = Nothing

            Case TreeStyleConstants.tvwTreelinesPictureText
                objTreeView.ShowLines = True
                objTreeView.ShowPlusMinus = False
                objTreeView.ImageList = objDefinitions.ImageList

            Case TreeStyleConstants.tvwTreelinesPlusMinusText
                objTreeView.ShowLines = True
                objTreeView.ShowPlusMinus = True
                objTreeView.ImageList = Nothing

            Case TreeStyleConstants.tvwTreelinesPlusMinusPictureText
                objTreeView.ShowLines = True
                objTreeView.ShowPlusMinus = True
                objTreeView.ImageList = objDefinitions.ImageList
        End Select

        ' Stored after applying. A value matching no case changes nothing visible but is still
        ' stored and reported.
        objDefinitions.Style = enuTreeStyle
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Style(ByVal objTreeView As TreeView) As TreeStyleConstants
        Dim oDefinitions As TreeViewDefinitions

        oDefinitions = TreeViewDefinitions.GetTreeViewDefinitions(objTreeView)
        ' Returns the stored style, not a value worked out from ShowLines or ShowPlusMinus. A tree
        ' that was never styled reports the default.
        Style = oDefinitions.Style

    End Function
End Module

End Namespace
