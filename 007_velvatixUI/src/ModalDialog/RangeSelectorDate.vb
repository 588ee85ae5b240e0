' Shows a modal dialog for picking a date range. SelectValue builds the dialog, fills the two text
' boxes and shows it, then returns either one value or a "from..to" string. Calendar picks fill
' the From and To boxes in turn, tracked by a shared toggle field. The OK and Cancel buttons set
' the DialogResult that SelectValue checks.
#Region " Imports... "
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System
#End Region

Namespace ModalDialog
Partial Public Class RangeSelectorDate
#Region " Private Declarations... "

    Private _target As Object
    Private _prompt As String = String.Empty
    Private _FromFocus As Boolean = True
    Private _row As Gizmox.WebGUI.Forms.DataGridViewRow
    ''' <summary>
    ''' Flipped on every calendar date change. True sends the next picked date to txtFrom, False
    ''' sends it to txtTo.
    ''' </summary>
    Dim _FillFromTextBox As Boolean = True

#End Region 'Private Declarations

#Region " Construction/Termination... "
    Private Sub New(ByVal start As String, ByVal endvalue As String, Optional ByVal prompt As String = "")
        InitializeComponent()
        Text = prompt
        ' Parse failures are swallowed so the dialog still opens. SelectValue sets txtFrom again
        ' right after construction.
        Try

            txtFrom.Text = CStr(velvatix.Helper.SmartDate.Parse(start).DBValue)

        Catch ex As Exception

        End Try


    End Sub

#End Region 'Construction/Termination

    Public Shared Function SelectValue(ByRef FromValue As String, ByRef toValue As String, Optional ByVal prompt As String = "") As String

        FromValue = velvatix.Helper.StrUtilities.Nz(FromValue, String.Empty)
        toValue = velvatix.Helper.StrUtilities.Nz(toValue, String.Empty)

        Using Dlgbox As New RangeSelectorDate(FromValue, toValue, prompt)
            Dlgbox.txtFrom.Text = FromValue
            Dlgbox.txtTo.Text = toValue
            ' On Cancel, both ByRef values keep their incoming contents.
            If Dlgbox.ShowDialog() = DialogResult.OK Then
                FromValue = Dlgbox.txtFrom.Text
                toValue = Dlgbox.txtTo.Text
            End If

            ' If From is A and To is blank or A, the result is "A". If To is B, the result is
            ' "A..B". This also runs after Cancel.
            If FromValue.Equals(toValue) OrElse String.IsNullOrWhiteSpace(toValue) Then
                Return FromValue
            End If

            Return String.Format("{0}..{1}", FromValue, toValue)
        End Using

    End Function


    Private Sub RangeSelectorDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Localization.Localize(KryptonPanel1)
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendar1.DateChanged

        With MonthCalendar1
            If _FillFromTextBox Then
                txtFrom.Text = CStr(CType(New velvatix.Helper.SmartDate(.Value), velvatix.Helper.SmartDate).DBValue)
            Else
                txtTo.Text = CStr(CType(New velvatix.Helper.SmartDate(.Value), velvatix.Helper.SmartDate).DBValue)
            End If

            ' Two picks fill From and then To. A third pick overwrites From again.
            _FillFromTextBox = Not _FillFromTextBox
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
