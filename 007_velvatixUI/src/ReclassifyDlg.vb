' Form that collects ten code entries and closes with DialogResult.OK only when the combination
' passes a check. The OK click calls IsValid, which reads the HRBDInfo settings; when AbbrOnly is
' set, GetTsGroup builds a key from the text boxes and the key must exist in the reverse
' abbreviation dictionary. Otherwise every entry is accepted.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.HR
Imports velvatix.Helper

Public Class ReclassifyDlg
    Inherits Form

    ''' <summary>
    ''' Has no initializer, so it holds Nothing until something else in the assembly assigns it.
    ''' </summary>
    Friend _selectedTSH As List(Of TSHInfo)


    ''' <summary>
    ''' These Friend fields start as empty strings rather than Nothing, so reading them before
    ''' assignment gives "".
    ''' </summary>
    Friend _ts0 As String = String.Empty
    Friend _ts1 As String = String.Empty
    Friend _ts2 As String = String.Empty
    Friend _ts3 As String = String.Empty
    Friend _ts4 As String = String.Empty
    Friend _ts5 As String = String.Empty
    Friend _ts6 As String = String.Empty
    Friend _ts7 As String = String.Empty
    Friend _ts8 As String = String.Empty
    Friend _ts9 As String = String.Empty
    Friend _reference As String = String.Empty
    Friend _desc As String = String.Empty


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Runs when the button is clicked. On a failed check the dialog stays open and only the
    ''' message is shown.
    ''' </summary>
    Private Sub btnOK_Enter(sender As Object, e As EventArgs) Handles btnOK.Click
        ' On success DialogResult must be set before Close so the caller sees OK.
        If IsValid() Then
            DialogResult = DialogResult.OK
            Close()
        Else
            ConfirmDialog.Confirm(SatResourceProxy.ResStr("the combination of TsCode you selected is not allowed. Please refer to user guide about the possible combinations"))
        End If
    End Sub


    Private Function IsValid() As Boolean
        ' When AbbrOnly is False the text boxes are never read, so any input passes.
        Dim bd = HRBDInfo.GetHRBDInfo
        If bd.AbbrOnly Then
            Dim tsCode = GetTsGroup()
            Dim rev_abbr_dic = TSAbbreviation.GetReverseABBRDic
            ' The key must match a dictionary key exactly, including the padding that GetTsGroup
            ' adds.
            Return rev_abbr_dic.ContainsKey(tsCode)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds one key from levels 0 to 9 in fixed order, so each level's segment keeps its
    ''' position. For example, with only levels 0 and 2 in the group, the key is text0 fitted, a
    ''' blank segment, text2 fitted, then seven blank segments.
    ''' </summary>
    Private Function GetTsGroup() As String
        Dim buff As String = String.Empty

        Dim bd_info = HRBDInfo.GetHRBDInfo
        If bd_info.IsInGroupLevels(0) Then
            buff &= StrUtilities.FitRight(Ts0KryptonTextBox.Text, 15, " "c)
        Else
            ' An excluded level still adds a fitted blank segment, so later segments don't shift
            ' left; any text typed in its box is ignored.
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(1) Then
            buff &= StrUtilities.FitRight(Ts1KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(2) Then
            buff &= StrUtilities.FitRight(Ts2KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(3) Then
            buff &= StrUtilities.FitRight(Ts3KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(4) Then
            buff &= StrUtilities.FitRight(Ts4KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(5) Then
            buff &= StrUtilities.FitRight(Ts5KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(6) Then
            buff &= StrUtilities.FitRight(Ts6KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(7) Then
            buff &= StrUtilities.FitRight(Ts7KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(8) Then
            buff &= StrUtilities.FitRight(Ts8KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        If bd_info.IsInGroupLevels(9) Then
            buff &= StrUtilities.FitRight(Ts9KryptonTextBox.Text, 15, " "c)
        Else
            buff &= StrUtilities.FitRight(" ", 15, " "c)
        End If
        ' Each segment comes from FitRight with width 15 and a space fill.
        Return buff
    End Function
End Class
