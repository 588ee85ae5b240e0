Public Class LookupDlg
    ''' <summary>
    ''' Single dialog used to collect one string from the user
    ''' Can attach a label (original) for passing flow labels
    ''' Can attach an arbitrary data object
    ''' </summary>
    Public _original As Gizmox.WebGUI.Forms.Label = Nothing
    Public _attachedData As Object = Nothing
    Public _lookupList As System.Collections.IEnumerable = Nothing

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Set before Close so the caller sees OK and knows InputTextBox holds the entry.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LookupDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set _lookupList before the dialog loads; Load reads it once, and Nothing leaves
        ' LinkSource unchanged.
        If Me._lookupList IsNot Nothing Then
            Me.QueryLink1.LinkSource = _lookupList
        End If
    End Sub
End Class
