Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Provides definitions for the StatusBarPanel extended properties.
''' </summary>
Public Class StatusBarPanelDefinitions : Inherits ControlDefinitions

    ''' <summary>
    ''' Gets or sets a value indicating whether a user can use this panel on the Status Bar.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            ' Defaults to True, so a panel whose flag was never set reports itself enabled.
            Return mboolEnabled
        End Get
        Set(ByVal value As Boolean)
            mboolEnabled = value
        End Set
    End Property : Private mboolEnabled As Boolean = True

    ''' <summary>
    ''' Gets a StatusBarPanelDefinitions instance from the SystemTag property of the StatusBarPanel instance.
    ''' </summary>
    ''' <param name="objStatusBarPanel">A StatusBarPanel instance.</param>
    ''' <returns>A StatusBarPanelDefinitions instance. </returns>
    Public Shared Function GetStatusBarPanelDefinitions(ByVal objStatusBarPanel As StatusBarPanel) As StatusBarPanelDefinitions
        Dim objDefinitions As StatusBarPanelDefinitions

        ' The definitions object lives in SystemTag and is created on first access. Later reads
        ' and writes share that one instance. If SystemTag already holds an object of another
        ' type, the CType fails.
        If (objStatusBarPanel.SystemTag Is Nothing) Then
            objDefinitions = New StatusBarPanelDefinitions
            objStatusBarPanel.SystemTag = objDefinitions
        Else
            objDefinitions = CType(objStatusBarPanel.SystemTag, StatusBarPanelDefinitions)
        End If

        Return objDefinitions

    End Function

End Class

''' <summary>
''' Defines StatusBarPanel extension methods.
''' </summary>
Public Module StatusBarPanelExtension

    ''' <summary>
    ''' Gets or sets a value indicating whether a user can use this panel on the Status Bar.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Enabled(ByVal objStatusBarPanel As StatusBarPanel) As Boolean
        Dim objDefinitions As StatusBarPanelDefinitions = StatusBarPanelDefinitions.GetStatusBarPanelDefinitions(objStatusBarPanel)
        Return objDefinitions.Enabled
    End Function
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Enabled(ByVal objStatusBarPanel As StatusBarPanel, ByVal boolValue As Boolean)
        ' This only stores the flag in the definitions object. Nothing here changes the panel
        ' itself.
        Dim objDefinitions As StatusBarPanelDefinitions = StatusBarPanelDefinitions.GetStatusBarPanelDefinitions(objStatusBarPanel)
        objDefinitions.Enabled = boolValue
    End Sub


End Module

End Namespace
