' Builds a flat, borderless, caption-less button with a centred image, optionally holding a URL
' command wrapped from the constructor's string.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Namespace Forms
Public Class EditorButton
    Inherits Button

    Public Property URLCommand As velvatix.BO.Forms.ColumnURLCommand
    Sub New(pUrlCommand As String)
        MyBase.New
        Me.Text = String.Empty
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.ImageAlign = ContentAlignment.MiddleCenter
        ' Width is set to the current height, which makes the button square.
        Me.Size = New Size(Size.Height, Size.Height)
        ' A null or blank argument leaves URLCommand as Nothing.
        If String.IsNullOrWhiteSpace(pUrlCommand) = False Then
            URLCommand = New BO.Forms.ColumnURLCommand() With {.UrlCommand = pUrlCommand}
        End If
    End Sub


End Class

End Namespace
