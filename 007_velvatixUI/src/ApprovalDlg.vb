Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper


Public Class ApprovalDlg
    Private _target As Control
    Friend _attachedData
    Public Function GetAttachedData()
        Return _attachedData
    End Function
    Public Sub New(ByVal target As Control)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _target = target
    End Sub

    ''' <summary>
    ''' Skipped in design mode so the resource, localization and repository calls run only when the
    ''' dialog is shown at run time.
    ''' </summary>
    Private Sub GetUserInput_Load(sender As System.Object, e As System.EventArgs) _
    Handles Me.Load
        If Me.DesignMode Then Return
        Me.Icon = velvatixRes.ResIco("icoQuestion", False)
        Localization.Localize(Me)
        Try
            ' Saved notes are loaded only when the box is still empty, so text set before the
            ' dialog opens is kept; the key is "ApprNotes" plus the current user code, the same
            ' key btnOK_Click writes.
            If String.IsNullOrEmpty(Me.NotesTextBox.Text) Then
                Dim fmscrep As New BO.RFMSCRepository("DSG")
                Me.NotesTextBox.Text = fmscrep.LoadFromRepository("ApprNotes" & Helper.Context.velvatixContext.CurrentUserCode, False)
            End If
            If Me._target IsNot Nothing Then
                ' The target's DialogClosed handler is attached here, so it runs when this form
                ' closes by either button.
                AddHandler Me.FormClosing, AddressOf _target.MyDialogHandler.DialogClosed
            End If
        Catch ex As Exception
            ' Any load or hook-up failure is only logged, and the dialog still opens.
            TextLogger.Log(ex)
        End Try
        Me.NotesTextBox.Focus()
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            Dim fmscrep As New BO.RFMSCRepository("DSG")
            ' The notes are saved before closing; if the save fails, it is logged and the dialog
            ' still returns OK.
            fmscrep.SaveToRepository("ApprNotes" & Helper.Context.velvatixContext.CurrentUserCode, Me.NotesTextBox.Text, False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without saving the notes.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
