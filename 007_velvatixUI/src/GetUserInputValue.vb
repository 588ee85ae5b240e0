Imports Gizmox.WebGUI.Forms
Imports System.Text.RegularExpressions
Imports velvatix.Helper

Public Class GetUserInputValue


    ''' <summary>
    ''' An empty pattern means any input is accepted.
    ''' </summary>
    Private _regex As String = String.Empty
    Private _tips As String = String.Empty
    Private _question As String = String.Empty

    Private Sub GetUserInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.DesignMode Then
            'prevent designer from crash
            Exit Sub
        End If

        ' RouteCommand replaces this result with OK, or with None when validation fails.
        btnOK.DialogResult = DialogResult.Ignore

        Me.CancelButton = btnCancel
        Me.AcceptButton = btnOK

        TextBox1.Select() ' On Form Activate .SetFocus()

        Localization.Localize(Me)

        Me.Icon = velvatixRes.IcoQuestion
        Me.Text = Nz(_question, _tips)

    End Sub

    ''' <summary>
    ''' Shows dialog for user to enter a string input
    ''' </summary>
    ''' <param name="RegexRule">Rule for validation. the details to build your regex rule, please check out the reference to regex, 
    ''' https://msdn.microsoft.com/en-us/library/az24scfc(v=vs.110).aspx
    ''' Example cases:
    ''' "^[m|f]$" gender input
    ''' "^[a-zA-Z]+$" Alphabet Only
    ''' "^[a-zA-Z]*$" nullable Alphabet Only
    ''' "^[0-9]*$" nullable numeric
    ''' </param>
    ''' <param name="DlgId">This is required, when closed, this param will be returned in FormClose event</param>
    Public Shared Sub GetStringMatchRegex(ByVal DlgId As String, target As IDialogClosing, ByVal RegexRule As String, Optional ByVal Tips As String = "", Optional ByVal question As String = "", Optional defaultValue As String = "")
        ' DlgId goes into both Name and Tag so the closing handler can identify the request. The
        ' closing handler is the explicit target, else the main form if it is an IPartHost, else
        ' none.
        Dim p = New GetUserInputValue

        p.Name = DlgId
        p.Tag = DlgId

        p._question = question
        p._regex = RegexRule
        p._tips = Tips

        p.TextBox1.Text = defaultValue

        If Not (target Is Nothing) Then
            AddHandler p.FormClosing, AddressOf target.DialogClosed
        Else
            Dim mt = VWGContext.Current.MainForm
            If TypeOf mt Is IPartHost Then
                AddHandler p.FormClosing, AddressOf DirectCast(mt, IPartHost).DialogClosed
            End If
        End If

        p.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both buttons share this handler and are told apart by control Name.
    ''' </summary>
    ''' <summary>
    ''' Asks modally for a text matching the rule, the question as title and the tips shown where
    ''' the text does not match; gives the text, or the default where the user cancels.
    ''' </summary>
    Public Shared Function GetStringMatchRegex(ByVal RegexRule As String, ByVal Tips As String, ByVal question As String, ByVal defaultValue As String) As String
        Using p = New GetUserInputValue
            p._question = question
            p._regex = RegexRule
            p._tips = Tips
            p.TextBox1.Text = defaultValue
            If p.ShowDialog() = DialogResult.OK Then Return p.TextBox1.Text
            Return defaultValue
        End Using
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        RouteCommand(DirectCast(sender, Button).Name)
    End Sub

    ''' <summary>
    ''' IsMatch finds the pattern anywhere in the text unless it is anchored. With "^[0-9]*$", ""
    ''' and "42" pass but "4a" fails. The tip, if given, replaces the generic message that shows the
    ''' pattern.
    ''' </summary>
    Private Function InputIsValid() As Boolean
        If Regex.IsMatch(TextBox1.Text, _regex) Then
            ErrorProvider1.SetError(TextBox1, "")
            Return True
        End If

        If String.IsNullOrEmpty(_tips) Then
            ErrorProvider1.SetError(TextBox1, String.Format(SatResourceProxy.ResStr("Value you entered is not valid. the valid pattern is '{0}'"), _regex))
        Else
            ErrorProvider1.SetError(TextBox1, _tips)
        End If

        Return False
    End Function
    ''' <summary>
    ''' An invalid pattern makes Regex.IsMatch throw ArgumentException. It is logged here with the
    ''' dialog name instead of being passed to the caller.
    ''' </summary>
    Private Sub RouteCommand(cmd As String)
        Try

            Select Case cmd
                Case btnOK.Name
                    If String.IsNullOrEmpty(_regex) OrElse InputIsValid() Then
                        DialogResult = DialogResult.OK
                        Close()
                    Else
                        DialogResult = DialogResult.None
                    End If

                Case btnCancel.Name
                    DialogResult = DialogResult.Cancel
                    Close()

            End Select

        Catch ex As Exception
            TextLogger.Log(Name)
            TextLogger.Log(ex)
        End Try
    End Sub

End Class
