Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Provides definitions for the ToolBarButton extended properties.
''' </summary>
Public Class ToolBarButtonDefinitions : Inherits ControlDefinitions
    ''' <summary>
    ''' store tooltiptext.
    ''' </summary>
    Private strDescription As String

    ''' <summary>
    ''' Provides access from VB6 code.
    ''' </summary>
    Public Property Description() As String
        Get
            ' Nothing until a description has been set.
            Return strDescription
        End Get
        Set(ByVal strValue As String)
            strDescription = strValue
        End Set
    End Property

    ''' <summary>
    ''' Gets a ToolBarButtonDefinitions instance from the SystemTag property of the ToolBarButton instance.
    ''' </summary>
    ''' <param name="objToolBarButton">A ToolBarButton instance.</param>
    ''' <returns>A ToolBarButtonDefinitions instance.</returns>
    Public Shared Function GetToolBarButtonDefinitions(ByVal objToolBarButton As ToolBarButton) As ToolBarButtonDefinitions
        Dim objDefinitions As ToolBarButtonDefinitions

        ' Attaches the definitions to SystemTag on first call, and every later call returns that
        ' same instance. If SystemTag already holds another type, the CType fails.
        If (objToolBarButton.SystemTag Is Nothing) Then
            objDefinitions = New ToolBarButtonDefinitions
            objToolBarButton.SystemTag = objDefinitions
        Else
            objDefinitions = CType(objToolBarButton.SystemTag, ToolBarButtonDefinitions)
        End If

        Return objDefinitions

    End Function

End Class
''' <summary>
''' Defines ToolBarButton extension methods.
''' </summary>
Public Module ToolBarButtonExtension

    ''' <summary>
    ''' set tooltiptext.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Description(ByVal objToolBarButton As ToolBarButton, ByVal strDescription As String)
        ' The text is kept only in the definitions object. This call does not copy it to the
        ' button's own tooltip.
        Dim objDefinitions As ToolBarButtonDefinitions = ToolBarButtonDefinitions.GetToolBarButtonDefinitions(objToolBarButton)
        objDefinitions.Description = strDescription
    End Sub

    ''' <summary>
    ''' get tooltiptext.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Description(ByVal objToolBarButton As ToolBarButton) As String
        Dim objDefinitions As ToolBarButtonDefinitions = ToolBarButtonDefinitions.GetToolBarButtonDefinitions(objToolBarButton)
        Return objDefinitions.Description
    End Function

End Module

End Namespace
