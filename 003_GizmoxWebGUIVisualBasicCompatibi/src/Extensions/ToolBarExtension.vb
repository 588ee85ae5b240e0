' Keeps three ToolBar settings that the ToolBar itself has no place for, storing them in a
' ToolBarDefinitions object held in the toolbar's SystemTag. Each extension pair first fetches
' that object through GetToolBarDefinitions, which creates and attaches it on first use, then
' reads or writes one field. The values are only stored; nothing here applies them to how the
' toolbar looks or behaves. A getter called before its setter returns the field default, False for
' AllowCustomize and Nothing for the image lists.
Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Provides definitions for the ToolBar extended properties.
''' </summary>
Public Class ToolBarDefinitions : Inherits ControlDefinitions
    Private mobjAllowCustomize As Boolean
    Public Property AllowCustomize() As Boolean
        Get
            Return mobjAllowCustomize
        End Get
        Set(ByVal value As Boolean)
            mobjAllowCustomize = value
        End Set
    End Property
    ''' <summary>
    ''' Typed as Object, so whatever is passed in is stored and handed back unchanged, with no check
    ''' that it is an image list.
    ''' </summary>
    Private mobjDisabledImageList As Object
    Public Property DisabledImageList() As Object
        Get
            Return mobjDisabledImageList
        End Get
        Set(ByVal value As Object)
            mobjDisabledImageList = value
        End Set
    End Property
    Private mobjHotImageList As Object
    Public Property HotImageList() As Object
        Get
            Return mobjHotImageList
        End Get
        Set(ByVal value As Object)
            mobjHotImageList = value
        End Set
    End Property
    ''' <summary>
    ''' SystemTag must belong to this class for toolbars: if it already holds some other object,
    ''' CType throws InvalidCastException. A Nothing toolbar fails on the SystemTag access.
    ''' </summary>
    Public Shared Function GetToolBarDefinitions(ByVal objToolBar As ToolBar) As ToolBarDefinitions
        Dim objDefinitions As ToolBarDefinitions
        If (objToolBar.SystemTag Is Nothing) Then
            objDefinitions = New ToolBarDefinitions
            objToolBar.SystemTag = objDefinitions
        Else
            objDefinitions = CType(objToolBar.SystemTag, ToolBarDefinitions)
        End If

        Return objDefinitions
    End Function
End Class


''' <summary>
''' Defines ToolBar extension methods.
''' </summary>
Public Module ToolBarExtension
    ''' <summary>
    ''' Each setter Sub and getter Function share a name, so a call with a value argument stores it
    ''' and a call without one reads it.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub AllowCustomize(ByVal objToolBar As ToolBar, ByVal boolValue As Boolean)
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        objDefinitions.AllowCustomize = boolValue
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
Public Function AllowCustomize(ByVal objToolBar As ToolBar) As Boolean
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        Return objDefinitions.AllowCustomize
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DisabledImageList(ByVal objToolBar As ToolBar, ByVal objValue As Object)
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        objDefinitions.DisabledImageList = objValue
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DisabledImageList(ByVal objToolBar As ToolBar) As Object
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        Return objDefinitions.DisabledImageList
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub HotImageList(ByVal objToolBar As ToolBar, ByVal objValue As Object)
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        objDefinitions.HotImageList = objValue
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
    Public Function HotImageList(ByVal objToolBar As ToolBar) As Object
        Dim objDefinitions As ToolBarDefinitions = ToolBarDefinitions.GetToolBarDefinitions(objToolBar)
        Return objDefinitions.HotImageList
    End Function

End Module

End Namespace
