Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports velvatix.UI.Extensions

Namespace ModalDialog
''' <summary>
''' This form shows a FROM and TO box to allow selecting an interval of codes.
''' </summary>
Public Class RangeSelectorAdhoc
    ' If construction starts failing with lots of new parameters, consider 
    '  replacing some parameters with properties
    Private Sub New(ByVal prompt As String, ByVal filter As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = prompt
        _prompt = prompt
        If Not String.IsNullOrEmpty(filter) Then
            _RegexFilter = filter
        End If

    End Sub


    Private _prompt As String = String.Empty
    Private _RegexFilter As String = String.Empty

    Private Sub RangeSelectorAdhoc_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This key must match the one used in RestoreMyTerritory.
        SaveMyTerritory(Me, "RangeSelectorAdhoc")
    End Sub

    Private Sub RangeSelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreMyTerritory(Me, "RangeSelectorAdhoc")

        Dim oCtrl As Gizmox.WebGUI.Forms.Control = KryptonPanel1
        Localization.Localize(oCtrl)
        Me.KryptonPanel1 = oCtrl

        Me.Icon = velvatixRes.ResIco(velvatixRes.IcoConst.Range)

        Me.txtFrom.Focus()
        oCtrl = Me
        Localization.Localize(oCtrl)
        ' Set after localizing the form so the caller's prompt replaces the designer caption.
        Me.Text = _prompt
    End Sub

    ''' <summary>
    ''' Selects one value...FE: ref FromValue
    ''' </summary>
    ''' <param name="FromValue">In case enters AND to empty then get this value to pass as a filter FROM, otherwise is empty</param>
    ''' <param name="toValue">In case enters AND to empty then get this value to pass as a filter TO, otherwise is empty</param>
    ''' <param name="prompt">Says what kind of value </param>
    ''' <param name="RegexFilter">If this value contain a regex, the validation will be on this regex, otherwise you can't escape from this form.</param>
    ''' <returns>If exists only 1 value, in this case the String.Empty, otherwise From..To value</returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function SelectValue(ByRef FromValue As String, ByRef toValue As String, Optional ByVal prompt As String = "", Optional ByVal RegexFilter As String = ".*") As String
        ' FromValue.Equals runs at the end even after Cancel, so String.Empty is the fallback
        ' here.
        FromValue = Nz(FromValue, String.Empty)
        toValue = Nz(toValue, String.Empty)

        Using frm As New RangeSelectorAdhoc(prompt, RegexFilter)
            frm.txtFrom.Text = FromValue
            frm.txtTo.Text = toValue
            frm.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
            If frm.ShowDialog() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                FromValue = frm.txtFrom.Text
                toValue = frm.txtTo.Text
            End If
            ' Cancel also reaches this point, so the caller's incoming values are returned. Equal
            ' values give a single code ("A1","A1" gives "A1"; two empty values give "").
            ' Otherwise both are joined ("A1","B9" gives "A1..B9").
            If FromValue.Equals(toValue) Then
                Return FromValue
            Else
                Return String.Format("{0}..{1}", FromValue, toValue)
            End If
        End Using

    End Function

    ' The return value is the check is valid or not.
    Private Function InputIsValid() As Boolean
        If Not Regex.IsMatch(txtFrom.Text, _RegexFilter) Then
            ' Set the error
            ErrorProvider1.SetError(txtFrom, SatResourceProxy.ResStr("Enter journal number - From"))
        Else
            ErrorProvider1.SetError(txtFrom, String.Empty)
        End If
        If Not Regex.IsMatch(txtTo.Text, _RegexFilter) Then
            ' Set the error
            ErrorProvider1.SetError(txtTo, SatResourceProxy.ResStr("Enter journal number - To"))
        Else
            ErrorProvider1.SetError(txtTo, String.Empty)
        End If
        ' Both boxes are checked before deciding, so both errors show at once. An empty error
        ' string marks a box as valid.
        If Not String.IsNullOrEmpty(ErrorProvider1.GetError(txtFrom)) OrElse Not String.IsNullOrEmpty(ErrorProvider1.GetError(txtTo)) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' One handler serves both buttons and routes by control Name, so the button names must stay
    ''' distinct.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, btnOK.Click
        RouteCommand(DirectCast(sender, Gizmox.WebGUI.Forms.Button).Name)
    End Sub

    Private Sub RouteCommand(ByVal cmd As String)

        Try
            Select Case cmd
                Case btnOK.Name
                    ' An empty filter skips validation entirely. Regex.IsMatch is unanchored, so a
                    ' pattern like "\d" still accepts "AB1".
                    If String.IsNullOrEmpty(_RegexFilter) OrElse InputIsValid() Then       ' If there is no filter just go on
                        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        ' None keeps the dialog open so the user can correct the flagged boxes.
                        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.None
                    End If

                Case btnCancel.Name
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel     ' 2
                    Me.Close()

            End Select
        Catch ex As Exception
            ' Errors are logged and not rethrown, so the dialog stays open.
            TextLogger.Log(Me.Name)
            TextLogger.Log(ex)
        End Try

    End Sub

End Class
End Namespace
