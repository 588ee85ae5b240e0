' Dialog that gathers a file name and a from and to code. ExportButton stores their trimmed text
' in the public fields and closes with OK, while the Close button or Escape closes with Cancel and
' leaves the fields unchanged.
Imports Gizmox.WebGUI.Forms

Public Class TODL
    ''' <summary>
    ''' Read these only after an OK result; they are not filled on Cancel.
    ''' </summary>
    Public _filename As String = String.Empty,
        _codeFrom As String = String.Empty,
        _codeTo As String = String.Empty
    Public Sub New(prompt As String)

        Me.InitializeComponent()

        Me.Text = prompt
        Me.Icon = velvatixRes.ResIco("TransferOut", False)
    End Sub

    Private Sub Dialog_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        FileTextBox.Select()
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles ExportButton.Click

        Me._filename = FileTextBox.Text.Trim
        Me._codeFrom = FromTextBox.Text.Trim
        Me._codeTo = ToTextBox.Text.Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Close_Click(sender As System.Object, e As System.EventArgs) Handles CloseButton.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TransferOut_KeyDown(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape arrives through KeyPress, so it is matched by character, Chr(27), rather than by
        ' key code.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
