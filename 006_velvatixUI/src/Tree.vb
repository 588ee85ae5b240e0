' Builds a WebGUI TreeView from an XML document, read either from a file or from a string. Both
' loaders parse without an XML resolver and pass the document to LoadTreeDOM. LoadTreeDOM calls
' AddNode recursively to turn each XML node into a tree node. Each node's text, name, tag,
' tooltip, colors and expanded state come from attributes read through ReadXMLAttribute.
Imports System.Xml
Imports Gizmox.WebGUI.Forms

Public Module Tree
    ''' <summary>
    ''' Attribute names looked up on each XML element. The description attribute gives the node
    ''' text, and cmd gives both Name and ToolTipText.
    ''' </summary>
    Const Xml_Attribute_Name As String = "description"
    Const Xml_Attribute_Tag As String = "tag"
    Const Xml_Attribute_Expand As String = "expand"
    Const Xml_Attribute_Cmd As String = "cmd"
    Const Xml_Attribute_ForeColor As String = "foreColor"
    Const Xml_Attribute_BackColor As String = "backColor"
    Const Xml_Attribute_Bold As String = "bold"

    ''' <summary>
    ''' Appends to the tree without clearing the existing nodes, unlike LoadTreeXMLText.
    ''' </summary>
    Public Sub LoadTreeFile(ByRef Tree As TreeView, ByVal FileName As String)
        Dim dom As New XmlDocument
        dom.XmlResolver = Nothing
        dom.Load(FileName)
        LoadTreeDOM(Tree, dom)
    End Sub
    Public Sub LoadTreeXMLText(ByRef Tree As TreeView, ByVal XMLText As String)
        Dim dom As New XmlDocument
        ' Null or empty text leaves the tree unchanged, because the clear below is skipped.
        If String.IsNullOrEmpty(XMLText) Then
            Exit Sub
        End If

        Tree.Nodes.Clear()
        dom.XmlResolver = Nothing
        dom.LoadXml(XMLText)
        LoadTreeDOM(Tree, dom)
    End Sub
    Private Sub LoadTreeDOM(ByRef tree As TreeView, ByVal dom As XmlDocument)
        ' The root element must carry both description and expand attributes. If either is
        ' missing, Attributes returns Nothing and the Value access throws NullReferenceException.
        Dim TreeNode As New TreeNode(dom.DocumentElement.Attributes(Xml_Attribute_Name).Value.Trim)
        ' AddNode gives this holder node one child built from the root element itself. The loop
        ' then moves the holder's children into the tree, so the root element becomes the tree's
        ' top node.
        AddNode(dom.DocumentElement, TreeNode)
        For Each t As TreeNode In TreeNode.Nodes
            tree.Nodes.Add(t)
        Next
        If dom.DocumentElement.Attributes(Xml_Attribute_Expand).Value.Trim = "True" Then
            TreeNode.Expand()
        Else
            TreeNode.Collapse()
        End If

    End Sub
    ''' <summary>
    ''' Add node recursively
    ''' </summary>
    ''' <param name="_XmlNode"></param>
    ''' <param name="_TreeNode"></param>
    ''' <remarks></remarks>
    Private Sub AddNode(ByRef _XmlNode As XmlNode, ByRef _TreeNode As TreeNode)
        Dim newNode As New TreeNode
        '' load node props
        newNode.Text = ReadXMLAttribute(_XmlNode, Xml_Attribute_Name)
        newNode.Name = ReadXMLAttribute(_XmlNode, Xml_Attribute_Cmd)
        newNode.Tag = ReadXMLAttribute(_XmlNode, Xml_Attribute_Tag)
        newNode.ToolTipText = ReadXMLAttribute(_XmlNode, Xml_Attribute_Cmd)
        Try
            Dim clrfn As String = ReadXMLAttribute(_XmlNode, Xml_Attribute_ForeColor)
            ' ColorTranslator.FromHtml accepts forms such as #FF0000 or red. An unparseable value
            ' throws, the Catch swallows it, and the default colors remain. A bad foreground value
            ' also skips the background.
            If String.IsNullOrEmpty(clrfn) = False Then newNode.ForeColor = System.Drawing.ColorTranslator.FromHtml(clrfn)

            Dim clrbk As String = ReadXMLAttribute(_XmlNode, Xml_Attribute_BackColor)
            If String.IsNullOrEmpty(clrbk) = False Then newNode.BackColor = System.Drawing.ColorTranslator.FromHtml(clrbk)
        Catch ex As Exception
        End Try

        _TreeNode.Nodes.Add(newNode)
        If _XmlNode.HasChildNodes Then
            ' Every child XmlNode is visited whatever its kind. Nodes without attributes, such as
            ' text, get empty strings from ReadXMLAttribute.
            For Each cNode As XmlNode In _XmlNode.ChildNodes
                AddNode(cNode, newNode)
            Next
            ' Only nodes with children get an explicit state. A missing expand attribute or
            ' exactly False collapses the node, and any other value expands it, so expand="yes"
            ' expands.
            If ReadXMLAttribute(_XmlNode, Xml_Attribute_Expand) = "False" Or ReadXMLAttribute(_XmlNode, Xml_Attribute_Expand) = String.Empty Then
                newNode.Collapse()
            Else
                newNode.Expand()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the trimmed attribute value, or String.Empty for a null node, a node without an
    ''' attribute collection, an empty name, a missing attribute or any exception. Callers therefore
    ''' never receive Nothing.
    ''' </summary>
    Private Function ReadXMLAttribute(ByVal XNode As XmlNode, ByVal attr As String) As String
        If XNode Is Nothing Then Return String.Empty
        If XNode.Attributes Is Nothing Then Return String.Empty
        If String.IsNullOrEmpty(attr) Then Return String.Empty
        Try
            If XNode.Attributes(attr) Is Nothing Then Return String.Empty
            Return XNode.Attributes(attr).Value().Trim
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
End Module
