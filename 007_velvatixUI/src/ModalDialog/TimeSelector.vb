' A modal dialog picks a time from an hour list and a minute list and returns it as text.
' SelectValue creates the form, optionally seeds _time from an old value, shows it, and returns
' RetValue only when btnOK has set the OK result. Pressing Enter moves from the hour list to the
' minute list and then confirms.
Imports Gizmox.WebGUI.Forms

Namespace ModalDialog
Public Class TimeSelector

    Public RetValue As String = String.Empty

    Private Sub TimeSelector_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Abort is a non-OK result, so SelectValue returns the old value.
        If (e.KeyChar = Chr(Keys.Escape)) Then
            DialogResult = Gizmox.WebGUI.Forms.DialogResult.Abort
        End If
    End Sub

    Private Sub TimeSelector_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Icon = velvatixRes.ResIco("Time", False)
        ' Hour and minute are used directly as list indices, so item i in each list must stand for
        ' value i.
        HourListBox.SetSelected(_time.Hour, True)
        MinListBox.SetSelected(_time.Minute, True)
        HourListBox.Focus()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        RetValue = String.Format("{0}:{1}", HourListBox.SelectedItem.ToString, MinListBox.SelectedItem.ToString)
        DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' When no old value is given, the dialog opens at the current time.
    ''' </summary>
    Private _time As Date = Now()

    Public Shared Function SelectValue(Optional oldValue As String = "") As String
        Using ts As TimeSelector = New TimeSelector
            If Not String.IsNullOrEmpty(oldValue) Then
                ts._time = Helper.SmartTime.Parse(oldValue).Date
            End If
            If (ts.ShowDialog = Gizmox.WebGUI.Forms.DialogResult.OK) Then
                Return ts.RetValue
            Else
                ' A dialog closed any way other than OK returns the old value, with a null turned
                ' into an empty string.
                Return Helper.StrUtilities.Nz(oldValue, String.Empty)
            End If
        End Using
    End Function

    Private Sub HourListBox_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles HourListBox.KeyPress
        If (e.KeyChar = Chr(Keys.Enter)) Then
            MinListBox.Focus()
        End If
    End Sub

    Private Sub MinListBox_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MinListBox.KeyPress
        If (e.KeyChar = Chr(Keys.Enter)) Then
            ' PerformClick takes the same path as clicking OK, so RetValue is built the same way.
            btnOK.PerformClick()
        End If
    End Sub
End Class
End Namespace
