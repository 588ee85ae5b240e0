' Shows a dialog that collects up to ten numbered parameters, P1 to P10, as described by a
' PBFInfo, and returns them in the public dic dictionary. The constructor stores the PBFInfo,
' fills the text boxes from incoming values and keeps entries it does not recognise in dic. The
' Load handler then hides unused rows, widens boxes that have no lookup, shows validation errors
' and shrinks the form by the height of the hidden rows. OK runs CheckInput, which marks errors on
' each box and returns True if any box fails. Only when none fails does it add each used Pn to
' dic, replace "[Pn]" placeholders and close with OK.
Imports velvatix.BO
Imports velvatix.Helper

Public Class DocParameterDlg

    ''' <summary>
    ''' Factor applied to a text box's width when its row has no lookup link, so a 200-pixel box
    ''' becomes 300 pixels.
    ''' </summary>
    Dim _mul As Decimal = 1.5D
    ''' <summary>
    ''' Parameter definition for this dialog. For each slot n, Pn is the row's label text and an
    ''' empty Pn hides the row. RegexPn drives validation, LookupPn feeds the lookup link and
    ''' PnMultiValue sets that link's multi-value flag.
    ''' </summary>
    Dim Info As PBFInfo
    ''' <summary>
    ''' Filled by the constructor with the incoming parameters that match no Pn pattern. After OK it
    ''' also holds each used Pn with its trimmed text.
    ''' </summary>
    Public dic As New Dictionary(Of String, String)

    ''' <summary>
    ''' Leaves Info unset, yet Load, CheckInput and btnOK_Click all read Info.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Sub New(pInfo As PBFInfo, params As Dictionary(Of String, String))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Info = pInfo

        ' The notes panel is shown only when the definition carries notes. Load later subtracts
        ' its height when it is hidden.
        Dim notes As String = pInfo.Notes
        If Not String.IsNullOrEmpty(notes) Then
            NotesTextBox.Text = pInfo.Notes
            NotesPanel.Visible = True
        Else
            NotesPanel.Visible = False
        End If

        ' Source codes are assigned here, before Load hides every link whose LookupPn is empty.
        QueryLink1.LinkSourceCode = Info.LookupP1
        QueryLink2.LinkSourceCode = Info.LookupP2
        QueryLink3.LinkSourceCode = Info.LookupP3
        QueryLink4.LinkSourceCode = Info.LookupP4
        QueryLink5.LinkSourceCode = Info.LookupP5
        QueryLink6.LinkSourceCode = Info.LookupP6
        QueryLink7.LinkSourceCode = Info.LookupP7
        QueryLink8.LinkSourceCode = Info.LookupP8
        QueryLink9.LinkSourceCode = Info.LookupP9
        QueryLink10.LinkSourceCode = Info.LookupP10

        ' A Nothing params skips prefilling, leaving all boxes empty and dic empty.
        If params IsNot Nothing Then
            For Each item As KeyValuePair(Of String, String) In params
                ' Only this pattern is anchored, so "P10" does not land here and reaches the P10
                ' branch instead. The later patterns match their text anywhere in the key.
                If item.Key.MatchesRegExp("^P1$", True) Then
                    TextBox1.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P2", True) Then
                    TextBox2.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P3", True) Then
                    TextBox3.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P4", True) Then
                    TextBox4.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P5", True) Then
                    TextBox5.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P6", True) Then
                    TextBox6.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P7", True) Then
                    TextBox7.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P8", True) Then
                    TextBox8.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P9", True) Then
                    TextBox9.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P10", True) Then
                    TextBox10.Text = item.Value
                Else
                    ' Unmatched entries return to the caller unchanged unless their value is
                    ' exactly "[Pn]" for a slot that OK processes, in which case OK replaces the
                    ' value with that box's text.
                    dic.Add(item.Key, item.Value)
                End If
            Next
        End If
        
    End Sub

    ''' <summary>
    ''' Returns True when at least one box fails, not when the input is valid. Each failing box gets
    ''' an error message and each passing box has its error cleared. All ten slots are checked, so
    ''' every error is shown at once.
    ''' </summary>
    Private Function CheckInput() As Boolean
        Dim result As Boolean = False
        ' A slot with no regex is never validated and keeps whatever error state it already had.
        If Not String.IsNullOrEmpty(Info.RegexP1) Then
            ' A hidden row (empty P1) passes whatever its box holds. A visible row passes only if
            ' its text matches RegexP1.
            If String.IsNullOrEmpty(Info.P1) OrElse TextBox1.Text.MatchesRegExp(Info.RegexP1, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox1, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox1, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP2) Then
            If String.IsNullOrEmpty(Info.P2) OrElse TextBox2.Text.MatchesRegExp(Info.RegexP2, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox2, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox2, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP3) Then
            If String.IsNullOrEmpty(Info.P3) OrElse TextBox3.Text.MatchesRegExp(Info.RegexP3, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox3, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox3, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP4) Then
            If String.IsNullOrEmpty(Info.P4) OrElse TextBox4.Text.MatchesRegExp(Info.RegexP4, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox4, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox4, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP5) Then
            If String.IsNullOrEmpty(Info.P5) OrElse TextBox5.Text.MatchesRegExp(Info.RegexP5, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox5, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox5, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP6) Then
            If String.IsNullOrEmpty(Info.P6) OrElse TextBox6.Text.MatchesRegExp(Info.RegexP6, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox6, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox6, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP7) Then
            If String.IsNullOrEmpty(Info.P7) OrElse TextBox7.Text.MatchesRegExp(Info.RegexP7, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox7, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox7, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP8) Then
            If String.IsNullOrEmpty(Info.P8) OrElse TextBox8.Text.MatchesRegExp(Info.RegexP8, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox8, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox8, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP9) Then
            If String.IsNullOrEmpty(Info.P9) OrElse TextBox9.Text.MatchesRegExp(Info.RegexP9, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox9, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox9, "Entered value is not valid")
                result = True
            End If
        End If
        If Not String.IsNullOrEmpty(Info.RegexP10) Then
            If String.IsNullOrEmpty(Info.P10) OrElse TextBox10.Text.MatchesRegExp(Info.RegexP10, True) Then
                Me.ErrorProvider1.SetError(Me.TextBox10, "")
            Else
                Me.ErrorProvider1.SetError(Me.TextBox10, "Entered value is not valid")
                result = True
            End If
        End If
        ' True means at least one visible, regex-checked box did not match.
        Return result
    End Function

    ''' <summary>
    ''' Builds the result in dic slot by slot, in order from P1 to P10, and then closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' On failure the dialog stays open with the errors already marked by CheckInput.
        Dim err = CheckInput()
        If err Then Return

        ' A slot is written when its row is visible or when its box has text, which can arrive
        ' from params even if the row is hidden.
        If Not String.IsNullOrEmpty(Info.P1) OrElse Not String.IsNullOrEmpty(TextBox1.Text) Then
            ' Dictionary.Add throws if "P1" is already a key, so dic must not hold this key when
            ' OK runs.
            dic.Add("P1", TextBox1.Text.Trim)
            ' Loops over a snapshot list so that dic can be assigned to inside the loop.
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                ' Only an exact value is replaced. With dic {"Title":"[P1]"} and TextBox1 " ABC ",
                ' the result is {"Title":"ABC","P1":"ABC"}.
                If item.Value = "[P1]" Then
                    dic(item.Key) = TextBox1.Text.Trim
                End If
            Next
        End If

        ' Slots run in order, so a value already set from an earlier box is tested again here. A
        ' TextBox1 text of "[P2]" therefore ends up as TextBox2's text.
        If Not String.IsNullOrEmpty(Info.P2) OrElse Not String.IsNullOrEmpty(TextBox2.Text) Then
            dic.Add("P2", TextBox2.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P2]" Then
                    dic(item.Key) = TextBox2.Text.Trim
                End If
            Next
        End If
        If Not String.IsNullOrEmpty(Info.P3) OrElse Not String.IsNullOrEmpty(TextBox3.Text) Then
            dic.Add("P3", TextBox3.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P3]" Then
                    dic(item.Key) = TextBox3.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P4) OrElse Not String.IsNullOrEmpty(TextBox4.Text) Then
            dic.Add("P4", TextBox4.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P4]" Then
                    dic(item.Key) = TextBox4.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P5) OrElse Not String.IsNullOrEmpty(TextBox5.Text) Then
            dic.Add("P5", TextBox5.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P5]" Then
                    dic(item.Key) = TextBox5.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P6) OrElse Not String.IsNullOrEmpty(TextBox6.Text) Then
            dic.Add("P6", TextBox6.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P6]" Then
                    dic(item.Key) = TextBox6.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P7) OrElse Not String.IsNullOrEmpty(TextBox7.Text) Then
            dic.Add("P7", TextBox7.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P7]" Then
                    dic(item.Key) = TextBox7.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P8) OrElse Not String.IsNullOrEmpty(TextBox8.Text) Then
            dic.Add("P8", TextBox8.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P8]" Then
                    dic(item.Key) = TextBox8.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P9) OrElse Not String.IsNullOrEmpty(TextBox9.Text) Then
            dic.Add("P9", TextBox9.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P9]" Then
                    dic(item.Key) = TextBox9.Text.Trim
                End If
            Next
        End If

        If Not String.IsNullOrEmpty(Info.P10) OrElse Not String.IsNullOrEmpty(TextBox10.Text) Then
            dic.Add("P10", TextBox10.Text.Trim)
            For Each item As KeyValuePair(Of String, String) In dic.ToList()
                If item.Value = "[P10]" Then
                    dic(item.Key) = TextBox10.Text.Trim
                End If
            Next
        End If


        ' Closing with OK tells the caller that dic now holds the entered values.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves dic with only the unmatched entries from the constructor.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lays the form out from Info, so it depends on the constructor that sets Info.
    ''' </summary>
    Private Sub CmdParameterDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Info.Descriptn

        ' A row is shown only when its label text is non-empty. This matches the rule CheckInput
        ' and btnOK_Click use to treat a slot as used.
        Panel1.Visible = Not String.IsNullOrEmpty(Info.P1)
        Panel2.Visible = Not String.IsNullOrEmpty(Info.P2)
        Panel3.Visible = Not String.IsNullOrEmpty(Info.P3)
        Panel4.Visible = Not String.IsNullOrEmpty(Info.P4)
        Panel5.Visible = Not String.IsNullOrEmpty(Info.P5)
        Panel6.Visible = Not String.IsNullOrEmpty(Info.P6)
        Panel7.Visible = Not String.IsNullOrEmpty(Info.P7)
        Panel8.Visible = Not String.IsNullOrEmpty(Info.P8)
        Panel9.Visible = Not String.IsNullOrEmpty(Info.P9)
        Panel10.Visible = Not String.IsNullOrEmpty(Info.P10)

        lbDescriptn1.Text = Info.P1
        lbDescriptn2.Text = Info.P2
        lbDescriptn3.Text = Info.P3
        lbDescriptn4.Text = Info.P4
        lbDescriptn5.Text = Info.P5
        lbDescriptn6.Text = Info.P6
        lbDescriptn7.Text = Info.P7
        lbDescriptn8.Text = Info.P8
        lbDescriptn9.Text = Info.P9
        lbDescriptn10.Text = Info.P10

        ' Each link's multi-value flag follows its slot's definition.
        QueryLink1._isMultiValue = Info.P1MultiValue
        QueryLink2._isMultiValue = Info.P2MultiValue
        QueryLink3._isMultiValue = Info.P3MultiValue
        QueryLink4._isMultiValue = Info.P4MultiValue
        QueryLink5._isMultiValue = Info.P5MultiValue
        QueryLink6._isMultiValue = Info.P6MultiValue
        QueryLink7._isMultiValue = Info.P7MultiValue
        QueryLink8._isMultiValue = Info.P8MultiValue
        QueryLink9._isMultiValue = Info.P9MultiValue
        QueryLink10._isMultiValue = Info.P10MultiValue

        ' Without a lookup the link and its description are hidden, and the box is widened into
        ' the freed space by _mul.
        If String.IsNullOrEmpty(Info.LookupP1) Then
            ' Detaches the box from the hidden link.
            QueryLink1.LinkTextBox = Nothing
            QueryLink1.Visible = False
            Desc1.Visible = False
            TextBox1.Width = TextBox1.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP2) Then
            QueryLink2.LinkTextBox = Nothing
            QueryLink2.Visible = False
            Desc2.Visible = False
            TextBox2.Width = TextBox2.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP3) Then
            QueryLink3.LinkTextBox = Nothing
            QueryLink3.Visible = False
            Desc3.Visible = False
            TextBox3.Width = TextBox3.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP4) Then
            QueryLink4.LinkTextBox = Nothing
            QueryLink4.Visible = False
            Desc4.Visible = False
            TextBox4.Width = TextBox4.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP5) Then
            QueryLink5.LinkTextBox = Nothing
            QueryLink5.Visible = False
            Desc5.Visible = False
            TextBox5.Width = TextBox5.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP6) Then
            QueryLink6.LinkTextBox = Nothing
            QueryLink6.Visible = False
            Desc6.Visible = False
            TextBox6.Width = TextBox6.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP7) Then
            QueryLink7.LinkTextBox = Nothing
            QueryLink7.Visible = False
            Desc7.Visible = False
            TextBox7.Width = TextBox7.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP8) Then
            QueryLink8.LinkTextBox = Nothing
            QueryLink8.Visible = False
            Desc8.Visible = False
            TextBox8.Width = TextBox8.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP9) Then
            QueryLink9.LinkTextBox = Nothing
            QueryLink9.Visible = False
            Desc9.Visible = False
            TextBox9.Width = TextBox9.Width * _mul
        End If
        If String.IsNullOrEmpty(Info.LookupP10) Then
            QueryLink10.LinkTextBox = Nothing
            QueryLink10.Visible = False
            Desc10.Visible = False
            TextBox10.Width = TextBox10.Width * _mul
        End If
        ' Runs validation once at load so that prefilled values that fail their regex are marked
        ' before the user acts.
        CheckInput()

        ' Gap in pixels counted with each hidden panel's height.
        Dim M1 As Integer = 5
        ' In VB a True comparison converts to -1, so each hidden panel adds -(height + 5). With
        ' only Panel3 hidden at height 30, the form shrinks by 35.
        Me.Height += (NotesPanel.Visible = False) * (NotesPanel.Height + M1) + (Panel1.Visible = False) * (Panel1.Height + M1) + _
                     (Panel2.Visible = False) * (Panel2.Height + M1) + (Panel3.Visible = False) * (Panel3.Height + M1) + _
                     (Panel4.Visible = False) * (Panel4.Height + M1) + (Panel5.Visible = False) * (Panel5.Height + M1) + _
                     (Panel6.Visible = False) * (Panel6.Height + M1) + (Panel7.Visible = False) * (Panel7.Height + M1) + _
                     (Panel8.Visible = False) * (Panel8.Height + M1) + (Panel9.Visible = False) * (Panel9.Height + M1) + _
                     (Panel10.Visible = False) * (Panel10.Height + M1)

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the dialog.
    ''' </summary>
    Private Sub GenerateJrnal_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            ' "v" behaves like clicking OK, including validation.
            Case "v"c 'Save
                btnOK.PerformClick()
            ' Escape sets a Cancel result without calling Close, unlike btnCancel_Click.
            Case ChrW(Gizmox.WebGUI.Forms.Keys.Escape) 'close
                Me.DialogResult = DialogResult.Cancel
            ' Enter moves focus to the next control rather than submitting the form.
            Case ChrW(Gizmox.WebGUI.Forms.Keys.Enter)
                SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select
    End Sub


End Class
