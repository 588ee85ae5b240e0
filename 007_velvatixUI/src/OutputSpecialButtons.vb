' Restyles the control at run time: it becomes transparent and borderless, the up and down buttons
' show only skin arrow images, and the third button shows an image followed by localized text.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources

Public Class OutputSpecialButtons

    Public Sub Decorate()
        Me.BackColor = Color.Transparent
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.btnUp.Image = New SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.FormSkin), "ButtonUpArrow.gif")
        Me.btnUp.Text = String.Empty
        Me.btnDown.Image = New SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.FormSkin), "ButtonDownArrow.gif")
        Me.btnDown.Text = String.Empty
        Me.btnUDO.Image = New SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.FormSkin), "ToolWindowMaximizeButtonNormal.gif")
        Me.btnUDO.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        ' The fixed width of 200 with left alignment leaves room for the image and the translated
        ' label side by side.
        Me.btnUDO.Width = 200
        Me.btnUDO.TextAlign = ContentAlignment.MiddleLeft
        Me.btnUDO.Text = velvatix.Helper.SatResourceProxy.ResStr("User Defined Output")
    End Sub
End Class
