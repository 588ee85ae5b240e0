' Decorate makes the control transparent and borderless and empties the close button's caption.
Imports Gizmox.WebGUI.Forms
Public Class GadgetSpecButtons


  Public Sub Decorate()
    Me.BackColor = Drawing.Color.Transparent
    Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
    btnClose.Text = String.Empty
  End Sub
End Class
