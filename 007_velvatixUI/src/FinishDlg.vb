' Shows a forecast's WBS name and code, prefills its approval notes from the "DSG" repository
' entry "VOWDNotes", and copies the effective date into the finish date when one is set. OK writes
' the notes text back to that same entry and closes with OK, while Escape closes with Cancel.
' Errors while loading or saving are only logged, so the dialog still opens and closes.
Imports Gizmox.WebGUI.Forms

Public Class FinishDlg
    Inherits Gizmox.WebGUI.Forms.Form
    Friend _FCV As BO.PCM.FCV

    Sub New(pFCV As BO.PCM.FCV)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not pFCV Is Nothing Then
            _FCV = pFCV
        Else
            ' A Nothing argument falls back to the blank forecast, so the Load handler always has
            ' an object to bind and query.
            _FCV = BO.PCM.FCV.BlankFCV
        End If
    End Sub

    Private Sub GetUserInput_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' In the designer, skip localization, binding and repository access.
        If Me.DesignMode Then Return
        Localization.Localize(Me)
        Me.Icon = velvatixRes.ResIco("Finish", False)
        Me.Text = velvatix.Helper.SatResourceProxy.ResStr("Marked this forecast as done?")
        Try
            Me.FCVBindingSource.DataSource = _FCV

            Dim oWbsInfo As BO.PCM.WBIInfo = _FCV.GetWbsInfo
            Me.WBSCodeLabel.Text = String.Format("{0}-({1})", oWbsInfo.WbsName, oWbsInfo.WbsCode)

            Dim oRF As New BO.RFMSCRepository("DSG")
            _FCV.ApprNotes = oRF.LoadFromRepository("VOWDNotes", False)

            If Not String.IsNullOrEmpty(_FCV.EffectiveDate) Then
                _FCV.FinishDate = _FCV.EffectiveDate
            End If


        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try

        Me.FinishDateKryptonTextBox.Focus()

        Me.ToEditMode()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            Dim oRF As New BO.RFMSCRepository("DSG")
            ' The saved text becomes the prefill for the next dialog's notes.
            oRF.SaveToRepository("VOWDNotes", Me.NotesTextBox.Text, False)
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try


        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Dlg_KeyDown(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Only a lowercase v triggers OK, because the match is on the exact character.
        Select Case e.KeyChar
            Case Chr(118) 'v
                Me.btnOK.PerformClick()
            Case Chr(27)
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
        End Select
    End Sub
End Class
