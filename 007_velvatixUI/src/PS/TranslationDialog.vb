Imports Gizmox.WebGUI.Forms

Namespace PS
Public Class TranslationDialog
  ''' <summary>The label a part's in-place translation edits (UIPart.Label_MouseDoubleClick); Nothing for a new vocabulary entry.</summary>
  Friend _lb As Gizmox.WebGUI.Forms.Label = Nothing

  ''' <summary>The English box, under the name the in-place translation of UIPart reads (its control is named so).</summary>
  Friend ReadOnly Property TransTextBox As Gizmox.WebGUI.Forms.TextBox
    Get
      Return EnglishTextBox
    End Get
  End Property

  Private Sub GetUserInput_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    ' Icon loading and localization are skipped while the designer hosts the form.
    If Me.DesignMode Then
      Exit Sub
    End If
    Icon = velvatixRes.ResIco("icoQuestion", False)
    Dim ctl As Gizmox.WebGUI.Forms.Control = Me
    Localization.Localize(ctl)

    OrgTextBox.Select()
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' The designer sets no DialogResult on btnOK, so OK is returned only through this line.
    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
End Class
End Namespace
