Imports System.Collections.Generic
''' <summary>
''' Interface for objects that can be used in ComboView and TreeView
''' </summary>
''' <remarks></remarks>
Public Interface ITreeNode(Of T)
    ''' <summary>
    ''' IsRoot and HasChildren let views decide nesting without calling MyChildren.
    ''' </summary>
    ReadOnly Property IsRoot() As Boolean

    ReadOnly Property HasChildren() As Boolean

    ''' <summary>
    ''' Children are typed T, so one node type runs through the tree.
    ''' </summary>
    Function MyChildren() As List(Of T)


    ''' <summary>
    ''' The text show in the treeview or group
    ''' </summary>
    ''' <value></value>
    ''' <returns>Return code plus text </returns>
    ''' <remarks></remarks>
    ReadOnly Property Text() As String

    ReadOnly Property ToolTips() As String

End Interface
