' Keeps per-control state in the control's SystemTag, created on first request, and holds
' VB6-style mask color settings that this class only stores.
Namespace Extensions
Public Class ControlDefinitions
    Inherits ComponentDefinitions

    Private mboolUseMaskColor As Boolean
    Private mobjMaskColor As System.Drawing.Color

    ''' <summary>
    ''' Returns the instance already in SystemTag, which may be a subclass such as
    ''' ComboBoxDefinitions, or creates one; any other SystemTag type makes the DirectCast throw.
    ''' </summary>
    Public Shared Function GetControlDefinitions(ByVal objControl As Gizmox.WebGUI.Forms.Control) As ControlDefinitions
        Dim objControlDefinitions As ControlDefinitions

        If objControl.SystemTag Is Nothing Then
            objControlDefinitions = New ControlDefinitions
            objControl.SystemTag = objControlDefinitions
        Else
            objControlDefinitions = DirectCast(objControl.SystemTag, ControlDefinitions)
        End If
        Return objControlDefinitions
    End Function

    'Supports VB6 styled UseMaskColor property
    Public Property UseMaskColor() As Boolean
        Get
            Return mboolUseMaskColor
        End Get
        Set(ByVal value As Boolean)
            mboolUseMaskColor = value
        End Set
    End Property

    'Supports VB6 styled MaskColor property
    Public Property MaskColor() As System.Drawing.Color
        Get
            Return mobjMaskColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mobjMaskColor = value
        End Set
    End Property

End Class
End Namespace
