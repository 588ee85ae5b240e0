' Shows a modal dialog that collects a From/To pair of text values, optionally checked against a
' regular expression. SelectValue builds the form with a caption and pattern, fills both boxes,
' and attaches the caller's DialogClosed handler to FormClosing. It then shows the form modally
' and disposes it once ShowDialog returns. Both buttons pass through RouteCommand: OK closes only
' when validation passes, and Cancel always closes.
Imports Csla
Imports velvatix.Helper
Imports System.Text.RegularExpressions

Public Class RangeSelectorAdhoc
    Private Sub New(prompt As String, filter As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = prompt
        _prompt = prompt

        ' An empty filter leaves _RegexFilter empty, and RouteCommand then skips validation
        ' entirely.
        If (Not String.IsNullOrEmpty(filter)) Then
            _RegexFilter = filter
        End If
    End Sub

    Dim _targetFrom As Gizmox.WebGUI.Forms.Control
    Dim _targetTo As Gizmox.WebGUI.Forms.Control
    Dim _prompt As String = String.Empty
    Dim _RegexFilter As String = String.Empty

    Private Sub RangeSelector_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Localization.Localize(KryptonPanel1)
        Me.Icon = velvatixRes.ResIco("Range", False)
        txtFrom.Focus()

        ' Re-applies the prompt after localizing the whole form, so the caption passed in is the
        ' one that stays.
        Localization.Localize(Me)
        Me.Text = _prompt
    End Sub

    Public Shared Sub SelectValue(ByVal DialogID As String, ByVal TargetFrom As IDialogClosing, ByVal pFrom As String,
                                  ByVal pto As String, Optional ByVal prompt As String = "",
                                  Optional RegexFilter As String = ".*")
        Using SelectorDialog As New RangeSelectorAdhoc(prompt, RegexFilter)
            SelectorDialog.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
            SelectorDialog.txtFrom.Text = pFrom
            SelectorDialog.txtTo.Text = pto
            ' The handler is attached before ShowDialog so it runs while the form closes, before
            ' Using disposes it.
            AddHandler SelectorDialog.FormClosing, AddressOf TargetFrom.DialogClosed
            SelectorDialog.ShowDialog()
        End Using
    End Sub

    Private Function InputIsValid() As Boolean
        ' IsMatch is unanchored, so a pattern such as \d+ accepts "ab1c" because it contains a
        ' digit.
        If Not Regex.IsMatch(txtFrom.Text, _RegexFilter) Then
            ErrorProvider1.SetError(txtFrom, velvatix.Helper.SatResourceProxy.ResStr("Enter journal number - From"))
        Else
            ErrorProvider1.SetError(txtFrom, String.Empty)
        End If

        If Not Regex.IsMatch(txtTo.Text, _RegexFilter) Then
            ErrorProvider1.SetError(txtTo, velvatix.Helper.SatResourceProxy.ResStr("Enter journal number - To"))
        Else
            ErrorProvider1.SetError(txtTo, String.Empty)
        End If

        ' Both boxes are checked first so each gets its own message; the input passes only if
        ' neither has an error.
        If (Not (String.IsNullOrEmpty(ErrorProvider1.GetError(txtFrom))) OrElse
            Not (String.IsNullOrEmpty(ErrorProvider1.GetError(txtTo)))) Then
            Return False
        End If

        Return True
    End Function

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        RouteCommand(CType(sender, Gizmox.WebGUI.Forms.Button).Name)
    End Sub

    Private Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case btnOK.Name
                    If (String.IsNullOrEmpty(_RegexFilter) OrElse InputIsValid()) Then
                        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        ' None keeps the dialog open so the user can correct the input.
                        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.None
                    End If
                Case btnCancel.Name
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
            End Select

        Catch ex As Exception
            ' Exceptions are logged and swallowed, leaving the dialog open.
            TextLogger.Log(Me.Name)
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
