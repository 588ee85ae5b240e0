Imports System.Runtime.CompilerServices
Namespace Extensions
Public Module ComponentExtension
    ''' <summary>
    ''' Accepts the VB6 AutoRedraw assignment, ignores the value and always returns True.
    ''' </summary>
    <Extension()>
    Public Function [AutoRedraw](ByVal objComponent As Gizmox.WebGUI.Forms.Component, ByVal blnValue As Boolean) As Boolean
        ' Compatibility purposes only
        Return True
    End Function

    ''' <summary>
    ''' Each call creates a new ToolTip instance to attach the text.
    ''' </summary>
    <Extension()>
    Public Sub ToolTipText(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal strValue As String)
        ' Shortcut for the ToolTip
        Dim objToolTip As New Gizmox.WebGUI.Forms.ToolTip
        objToolTip.SetToolTip(objControl, strValue)
    End Sub

    <Extension()>
    Public Function ToolTipText(ByVal objControl As Gizmox.WebGUI.Forms.Control) As String
        ' Shortcut for the ToolTip
        Dim objToolTip As New Gizmox.WebGUI.Forms.ToolTip
        Return objToolTip.GetToolTip(objControl)
    End Function

    ''' <summary>
    ''' The value 1 only turns a FixedSingle border into Fixed3D. Any other value or starting border
    ''' leaves BorderStyle unchanged.
    ''' </summary>
    <Extension()>
    Public Sub Appearance(ByVal objControl As Gizmox.WebGUI.Forms.Control, ByVal intValue As Integer)
        ' Simulates a SET for the Control's Appearance property using the BorderStyle property
        If intValue = 1 AndAlso objControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle Then
            objControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        End If
    End Sub

    ''' <summary>
    ''' Reads 1 only for Fixed3D; every other border reads as 0.
    ''' </summary>
    <Extension()>
    Public Function Appearance(ByVal objControl As Gizmox.WebGUI.Forms.Control) As Integer
        ' Simulates a GET for the Control's Appearance property using the BorderStyle property
        If objControl.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D Then
            Return 1
        End If
        Return 0
    End Function
End Module
End Namespace
