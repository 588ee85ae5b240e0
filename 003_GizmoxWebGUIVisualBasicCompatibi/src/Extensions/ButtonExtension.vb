Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' Maps the VB6 Default property onto the form's AcceptButton. A button not yet placed on a form
''' cannot be set and reads as False.
''' </summary>
Public Module ButtonExtension
    <Extension()>
    Public Sub [Default](ByVal objButton As Gizmox.WebGUI.Forms.Button, ByVal booValue As Boolean)
        ' Sets the default button for the form
        Dim objForm As Gizmox.WebGUI.Forms.Form = objButton.FindForm()
        If Not objForm Is Nothing Then
            If booValue Then
                objForm.AcceptButton = objButton
            ElseIf objForm.AcceptButton Is objButton Then
                ' Clearing sets AcceptButton to Nothing only when this button is the
                ' default.
                objForm.AcceptButton = Nothing
            End If
        End If
    End Sub

    <Extension()>
    Public Function [Default](ByVal objButton As Gizmox.WebGUI.Forms.Button) As Boolean
        ' Returns if the button is the form's default button
        Dim objForm As Gizmox.WebGUI.Forms.Form = objButton.FindForm()
        If Not objForm Is Nothing Then
            If objForm.AcceptButton Is objButton Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
End Module
End Namespace
