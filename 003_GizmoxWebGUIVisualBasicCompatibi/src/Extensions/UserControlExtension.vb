' Gives a UserControl a string-keyed property bag that is created on first request and kept in a
' UserControlDefinitions attached to the control's SystemTag.
Imports Gizmox.WebGUI.Forms

Namespace Extensions
Public Class UserControlDefinitions : Inherits ComponentDefinitions
    ''' <summary>
    ''' Public and only filled in by PropertyBag, so code reading this field directly may see
    ''' Nothing.
    ''' </summary>
    Public mobjPropertyBag As Dictionary(Of String, Object)

    ''' <summary>
    ''' Gets a UserControlDefinitions instance from the SystemTag property of the UserControl instance.
    ''' </summary>
    ''' <param name="objUserControl">A UserControl instance.</param>
    ''' <returns>A UserControlDefinitions instance.</returns>
    Public Shared Function GetUserControlDefinitions(ByVal objUserControl As UserControl) As UserControlDefinitions
        Dim objDefinitions As UserControlDefinitions

        If (objUserControl.SystemTag Is Nothing) Then
            objDefinitions = New UserControlDefinitions
            objUserControl.SystemTag = objDefinitions
        Else
            objDefinitions = CType(objUserControl.SystemTag, UserControlDefinitions)
        End If

        Return objDefinitions

    End Function

End Class

Public Module UserControlExtension
    <System.Runtime.CompilerServices.Extension()> _
    Public Function PropertyBag(ByVal objUserControl As UserControl) As Dictionary(Of String, Object)
        Dim objDefinitions As UserControlDefinitions = UserControlDefinitions.GetUserControlDefinitions(objUserControl)

        ' Because the dictionary is created once and then kept, every later call returns the same
        ' instance, and entries added through one call are seen by the next.
        If objDefinitions.mobjPropertyBag Is Nothing Then
            objDefinitions.mobjPropertyBag = New Dictionary(Of String, Object)
        End If

        Return objDefinitions.mobjPropertyBag
    End Function

End Module
End Namespace
