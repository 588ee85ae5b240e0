' Shows a modal Gizmox WebGUI dialog that collects up to ten numbered command parameters described
' by a CMDInfo and hands them back in the dic dictionary. The constructor puts incoming P1 to P10
' values into their text boxes and keeps every other incoming entry in dic. The Load handler then
' shows only the slots that have a label, hides lookup links that have no source and shrinks the
' form to fit. OK runs CheckInput, and only if every slot passes does it write each used slot into
' dic as Pn, substitute it for any [Pn] placeholder value, and close with DialogResult.OK.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix

Public Class CmdParameterDlg
    ''' <summary>
    ''' Factor by which a text box is widened when its lookup link and Desc label are hidden; a
    ''' 200-pixel box becomes CInt(200 * 1.5) = 300.
    ''' </summary>
    Private _mul As Decimal = 1.5D
    ''' <summary>
    ''' Describes the command: the title, notes, labels P1 to P10, validation patterns, lookup
    ''' sources and multi-value flags. Load and CheckInput read it without a null check, so it must
    ''' be set before the form loads.
    ''' </summary>
    Friend Info As CMDInfo
    ''' <summary>
    ''' Result read by the caller. It starts with the incoming parameters that are not P1 to P10.
    ''' After a successful OK it also holds a trimmed Pn entry for each used slot.
    ''' </summary>
    Friend dic As New Dictionary(Of String, String)

    Friend SourceData As List(Of DataTable) = Nothing
    Friend TargetObject As Object = Nothing
    Friend data As Object = Nothing
    Friend sources As List(Of Object) = Nothing
    ''' <summary>
    ''' Leaves Info as Nothing, so Info must be assigned before the form is shown or the Load
    ''' handler fails on Info.Description.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(pInfo As CMDInfo, params As Dictionary(Of String, String))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Info = pInfo
        Dim strNotes As String = pInfo.Notes
        ' The notes panel is shown only for non-empty notes. Load subtracts its height from the
        ' form when it stays hidden.
        If String.IsNullOrEmpty(strNotes) = False Then
            Me.NotesTextBox.Text = pInfo.Notes
            Me.NotesPanel.Visible = True
        Else
            Me.NotesPanel.Visible = False
        End If
        ' Each link gets its lookup source here. Load later detaches and hides every link whose
        ' source is empty.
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
        ' With a null params argument, all boxes stay empty and dic stays empty.
        If params IsNot Nothing Then
            For Each item As KeyValuePair(Of String, String) In params
                ' The P1 pattern is anchored so that a key "P10" is not taken by this first
                ' branch. The other patterns are tested in order and none of P2 to P9 occurs
                ' inside "P10", so that key reaches the last branch.
                If item.Key.MatchesRegExp("^P1$", True) Then
                    Me.TextBox1.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P2", True) Then
                    Me.TextBox2.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P3", True) Then
                    Me.TextBox3.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P4", True) Then
                    Me.TextBox4.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P5", True) Then
                    Me.TextBox5.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P6", True) Then
                    Me.TextBox6.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P7", True) Then
                    Me.TextBox7.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P8", True) Then
                    Me.TextBox8.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P9", True) Then
                    Me.TextBox9.Text = item.Value
                ElseIf item.Key.MatchesRegExp("P10", True) Then
                    Me.TextBox10.Text = item.Value
                Else
                    ' Keys that are not slot names go into dic unchanged. A value that is exactly
                    ' a placeholder such as "[P2]" is later replaced on OK by the trimmed text of
                    ' box 2.
                    dic.Add(item.Key, item.Value)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one slot fails, so True means the input is invalid. Every slot is
    ''' checked, with no early exit. This puts a marker on each failing box and clears any stale
    ''' marker from boxes that now pass.
    ''' </summary>
    Private Function CheckInput() As Boolean
        Dim ret As Boolean = False
        If String.IsNullOrEmpty(Info.RegexP1) = False Then
            ' A slot is enforced only when it has both a pattern and a label. A slot with no label
            ' passes whatever its text, since Load hides its panel.
            If String.IsNullOrEmpty(Info.P1) = True OrElse TextBox1.Text.MatchesRegExp(Info.RegexP1, True) = True Then
                Me.ErrorProvider1.SetError(TextBox1, "")
            Else
                Me.ErrorProvider1.SetError(TextBox1, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP2) = False Then
            If String.IsNullOrEmpty(Info.P2) = True OrElse TextBox2.Text.MatchesRegExp(Info.RegexP2, True) = True Then
                Me.ErrorProvider1.SetError(TextBox2, "")
            Else
                Me.ErrorProvider1.SetError(TextBox2, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP3) = False Then
            If String.IsNullOrEmpty(Info.P3) = True OrElse TextBox3.Text.MatchesRegExp(Info.RegexP3, True) = True Then
                Me.ErrorProvider1.SetError(TextBox3, "")
            Else
                Me.ErrorProvider1.SetError(TextBox3, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP4) = False Then
            If String.IsNullOrEmpty(Info.P4) = True OrElse TextBox4.Text.MatchesRegExp(Info.RegexP4, True) = True Then
                Me.ErrorProvider1.SetError(TextBox4, "")
            Else
                Me.ErrorProvider1.SetError(TextBox4, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP5) = False Then
            If String.IsNullOrEmpty(Info.P5) = True OrElse TextBox5.Text.MatchesRegExp(Info.RegexP5, True) = True Then
                Me.ErrorProvider1.SetError(TextBox5, "")
            Else
                Me.ErrorProvider1.SetError(TextBox5, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP6) = False Then
            If String.IsNullOrEmpty(Info.P6) = True OrElse TextBox6.Text.MatchesRegExp(Info.RegexP6, True) = True Then
                Me.ErrorProvider1.SetError(TextBox6, "")
            Else
                Me.ErrorProvider1.SetError(TextBox6, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP7) = False Then
            If String.IsNullOrEmpty(Info.P7) = True OrElse TextBox7.Text.MatchesRegExp(Info.RegexP7, True) = True Then
                Me.ErrorProvider1.SetError(TextBox7, "")
            Else
                Me.ErrorProvider1.SetError(TextBox7, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP8) = False Then
            If String.IsNullOrEmpty(Info.P8) = True OrElse TextBox8.Text.MatchesRegExp(Info.RegexP8, True) = True Then
                Me.ErrorProvider1.SetError(TextBox8, "")
            Else
                Me.ErrorProvider1.SetError(TextBox8, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP9) = False Then
            If String.IsNullOrEmpty(Info.P9) = True OrElse TextBox9.Text.MatchesRegExp(Info.RegexP9, True) = True Then
                Me.ErrorProvider1.SetError(TextBox9, "")
            Else
                Me.ErrorProvider1.SetError(TextBox9, "Entered value is not valid")
                ret = True
            End If
        End If
        If String.IsNullOrEmpty(Info.RegexP10) = False Then
            If String.IsNullOrEmpty(Info.P10) = True OrElse TextBox10.Text.MatchesRegExp(Info.RegexP10, True) = True Then
                Me.ErrorProvider1.SetError(TextBox10, "")
            Else
                Me.ErrorProvider1.SetError(TextBox10, "Entered value is not valid")
                ret = True
            End If
        End If
        ' False here means every enforced slot matched its pattern or no slot has a pattern.
        Return ret
    End Function
    ''' <summary>
    ''' Validates the input, then builds the result in dic from P1 up to P10, and closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim bAny As Boolean = CheckInput()
        ' On invalid input the dialog stays open with the error markers showing, and dic is not
        ' touched.
        If bAny Then Exit Sub
        ' A slot counts as used when it has a label or non-empty text. A value passed in through
        ' params for an unlabelled, hidden slot therefore still reaches dic.
        If String.IsNullOrEmpty(Info.P1) = False OrElse String.IsNullOrEmpty(TextBox1.Text) = False Then
            ' Dictionary.Add throws if dic already holds a P1 key. The constructor routes incoming
            ' P1 keys to the text box, so they are not in dic.
            dic.Add("P1", TextBox1.Text.Trim())
            ' ToList takes a snapshot because assigning into the dictionary while enumerating it
            ' directly would throw. Only values exactly equal to "[P1]" are replaced; "x [P1]" is
            ' left as it is.
            For Each item In dic.ToList()
                If item.Value = "[P1]" Then
                    dic(item.Key) = TextBox1.Text.Trim()
                End If
            Next
        End If
        ' Example: params {"P1":"42","Acct":"[P2]"} and the user types " 100 " into box 2, which
        ' has a label. Box 1 shows 42 and dic starts as {Acct:[P2]}. On OK, dic becomes {Acct:100,
        ' P1:42, P2:100}.
        If String.IsNullOrEmpty(Info.P2) = False OrElse String.IsNullOrEmpty(TextBox2.Text) = False Then
            dic.Add("P2", TextBox2.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P2]" Then
                    dic(item.Key) = TextBox2.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P3) = False OrElse String.IsNullOrEmpty(TextBox3.Text) = False Then
            dic.Add("P3", TextBox3.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P3]" Then
                    dic(item.Key) = TextBox3.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P4) = False OrElse String.IsNullOrEmpty(TextBox4.Text) = False Then
            dic.Add("P4", TextBox4.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P4]" Then
                    dic(item.Key) = TextBox4.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P5) = False OrElse String.IsNullOrEmpty(TextBox5.Text) = False Then
            dic.Add("P5", TextBox5.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P5]" Then
                    dic(item.Key) = TextBox5.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P6) = False OrElse String.IsNullOrEmpty(TextBox6.Text) = False Then
            dic.Add("P6", TextBox6.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P6]" Then
                    dic(item.Key) = TextBox6.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P7) = False OrElse String.IsNullOrEmpty(TextBox7.Text) = False Then
            dic.Add("P7", TextBox7.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P7]" Then
                    dic(item.Key) = TextBox7.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P8) = False OrElse String.IsNullOrEmpty(TextBox8.Text) = False Then
            dic.Add("P8", TextBox8.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P8]" Then
                    dic(item.Key) = TextBox8.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P9) = False OrElse String.IsNullOrEmpty(TextBox9.Text) = False Then
            dic.Add("P9", TextBox9.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P9]" Then
                    dic(item.Key) = TextBox9.Text.Trim()
                End If
            Next
        End If
        If String.IsNullOrEmpty(Info.P10) = False OrElse String.IsNullOrEmpty(TextBox10.Text) = False Then
            dic.Add("P10", TextBox10.Text.Trim())
            For Each item In dic.ToList()
                If item.Value = "[P10]" Then
                    dic(item.Key) = TextBox10.Text.Trim()
                End If
            Next
        End If
        ' DialogResult is set before Close so that the caller sees OK as the outcome of the
        ' dialog.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' On cancel, dic keeps only the incoming entries that are not P1 to P10, with no placeholders
    ''' resolved.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after the constructor, so Info and the lookup sources are already in place when the
    ''' layout is set from them.
    ''' </summary>
    Private Sub CmdParameterDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Info.Description
        ' A slot's panel is visible only when its label is non-empty. The height calculation below
        ' depends on these flags.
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

        ' Passes each slot's multi-value setting from Info to its lookup link.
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

        ' With no lookup source, the link is detached from its text box and hidden together with
        ' its Desc label. The box is widened by _mul to use the freed space.
        If String.IsNullOrEmpty(Info.LookupP1) Then
            QueryLink1.LinkTextBox = Nothing
            Me.QueryLink1.Visible = False
            Me.Desc1.Visible = False
            Me.TextBox1.Width = CInt(Me.TextBox1.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP2) Then
            QueryLink2.LinkTextBox = Nothing
            Me.QueryLink2.Visible = False
            Me.Desc2.Visible = False
            Me.TextBox2.Width = CInt(Me.TextBox2.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP3) Then
            QueryLink3.LinkTextBox = Nothing
            Me.QueryLink3.Visible = False
            Me.Desc3.Visible = False
            Me.TextBox3.Width = CInt(Me.TextBox3.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP4) Then
            QueryLink4.LinkTextBox = Nothing
            Me.QueryLink4.Visible = False
            Me.Desc4.Visible = False
            Me.TextBox4.Width = CInt(Me.TextBox4.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP5) Then
            QueryLink5.LinkTextBox = Nothing
            Me.QueryLink5.Visible = False
            Me.Desc5.Visible = False
            Me.TextBox5.Width = CInt(Me.TextBox5.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP6) Then
            QueryLink6.LinkTextBox = Nothing
            Me.QueryLink6.Visible = False
            Me.Desc6.Visible = False
            Me.TextBox6.Width = CInt(Me.TextBox6.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP7) Then
            QueryLink7.LinkTextBox = Nothing
            Me.QueryLink7.Visible = False
            Me.Desc7.Visible = False
            Me.TextBox7.Width = CInt(Me.TextBox7.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP8) Then
            QueryLink8.LinkTextBox = Nothing
            Me.QueryLink8.Visible = False
            Me.Desc8.Visible = False
            Me.TextBox8.Width = CInt(Me.TextBox8.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP9) Then
            QueryLink9.LinkTextBox = Nothing
            Me.QueryLink9.Visible = False
            Me.Desc9.Visible = False
            Me.TextBox9.Width = CInt(Me.TextBox9.Width * _mul)
        End If
        If String.IsNullOrEmpty(Info.LookupP10) Then
            QueryLink10.LinkTextBox = Nothing
            Me.QueryLink10.Visible = False
            Me.Desc10.Visible = False
            Me.TextBox10.Width = CInt(Me.TextBox10.Width * _mul)
        End If
        ' Called here so that values filled in from params show their error markers as soon as the
        ' form opens. The result is ignored because nothing is submitted yet.
        CheckInput()
        ' Gap in pixels assumed between stacked panels. Each hidden panel removes its height plus
        ' this gap.
        Dim intDist As Integer = 4
        ' Adds 20 pixels, then subtracts height + 4 for the notes panel and each slot panel that
        ' is hidden. Example: hidden 60-pixel notes and eight hidden 30-pixel slots give 20 - 64 -
        ' 8 * 34 = -316.
        Me.Height += 20 + (If(NotesPanel.Visible = False, -1, 0)) * (NotesPanel.Height + intDist) + _
        (If(Panel1.Visible = False, -1, 0)) * (Panel1.Height + intDist) + _
        (If(Panel2.Visible = False, -1, 0)) * (Panel2.Height + intDist) + _
        (If(Panel3.Visible = False, -1, 0)) * (Panel3.Height + intDist) + _
        (If(Panel4.Visible = False, -1, 0)) * (Panel4.Height + intDist) + _
        (If(Panel5.Visible = False, -1, 0)) * (Panel5.Height + intDist) + _
        (If(Panel6.Visible = False, -1, 0)) * (Panel6.Height + intDist) + _
        (If(Panel7.Visible = False, -1, 0)) * (Panel7.Height + intDist) + _
        (If(Panel8.Visible = False, -1, 0)) * (Panel8.Height + intDist) + _
        (If(Panel9.Visible = False, -1, 0)) * (Panel9.Height + intDist) + _
        (If(Panel10.Visible = False, -1, 0)) * (Panel10.Height + intDist)
    End Sub

    ''' <summary>
    ''' Handles the form's KeyPress event; characters not listed below are ignored.
    ''' </summary>
    Private Sub GenerateJrnal_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' PerformClick goes through btnOK_Click, so a lowercase v submits only when validation
            ' passes. An uppercase V does nothing.
            Case "v"c
                Me.btnOK.PerformClick()
            ' Character 27 is Escape, which closes the dialog as Cancel, the same as the Cancel
            ' button.
            Case ChrW(27)
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
            ' Enter moves focus forward to the next tab-stop control, including nested controls,
            ' and wraps from the last one back to the first.
            Case ControlChars.Cr
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Case Else

        End Select
    End Sub

  
End Class
