' Shows a dialog with up to five label-and-textbox rows built from a dictionary of search
' parameters, one row per entry in enumeration order. The constructor fills `dic` with the
' caller's dictionary and each row's label and initial text. OK rebuilds `dic` from the rows whose
' text is non-empty, keeping the original keys, and closes with DialogResult.OK. The caller reads
' `dic` after the dialog closes to get the edited parameters.
Imports velvatix.Helper

Public Class SearchDlg

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal params As Dictionary(Of String, String))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        dic = params

        ' All five rows start hidden, so only rows that match a supplied entry are shown.
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False

        ' A Nothing dictionary leaves every row hidden; with three entries, Panel1 to Panel3 show
        ' and Panel4 and Panel5 stay hidden.
        If params IsNot Nothing Then
            For I As Integer = 0 To params.Count - 1

                If I = 0 Then
                    Panel1.Visible = True
                    ' The label shows the key passed through SatResourceProxy.ResStr, and the
                    ' textbox starts with the entry's current value.
                    lbDescriptn1.Text = SatResourceProxy.ResStr(params.Keys(I))
                    TextBox1.Text = params.Values(I)
                End If


                If I = 1 Then
                    Panel2.Visible = True
                    lbDescriptn2.Text = SatResourceProxy.ResStr(params.Keys(I))
                    TextBox2.Text = params.Values(I)
                End If

                If I = 2 Then
                    Panel3.Visible = True
                    lbDescriptn3.Text = SatResourceProxy.ResStr(params.Keys(I))
                    TextBox3.Text = params.Values(I)
                End If

                If I = 3 Then
                    Panel4.Visible = True
                    lbDescriptn4.Text = SatResourceProxy.ResStr(params.Keys(I))
                    TextBox4.Text = params.Values(I)
                End If
                If I = 4 Then
                    Panel5.Visible = True
                    lbDescriptn5.Text = SatResourceProxy.ResStr(params.Keys(I))
                    TextBox5.Text = params.Values(I)
                End If

            Next
        End If
    End Sub

    Private _mul As Decimal = 1.5
    Public _StrParam1 As String = System.String.Empty
    Public _StrParam2 As String = System.String.Empty

    ''' <summary>
    ''' Holds the input entries until OK replaces it with the filtered result.
    ''' </summary>
    Public dic As Dictionary(Of String, String) = New Dictionary(Of String, String)

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim dicResult As Dictionary(Of String, String) = New Dictionary(Of String, String)

        For I As Integer = 0 To dic.Count - 1

            If I = 0 Then
                If Not String.IsNullOrEmpty(TextBox1.Text) Then
                    dicResult.Add(dic.Keys(I), TextBox1.Text)
                End If
            End If


            If I = 1 Then
                If Not String.IsNullOrEmpty(TextBox2.Text) Then
                    dicResult.Add(dic.Keys(I), TextBox2.Text)
                End If
            End If

            If I = 2 Then
                If Not String.IsNullOrEmpty(TextBox3.Text) Then
                    dicResult.Add(dic.Keys(I), TextBox3.Text)
                End If
            End If

            If I = 3 Then
                If Not String.IsNullOrEmpty(TextBox4.Text) Then
                    dicResult.Add(dic.Keys(I), TextBox4.Text)
                End If
            End If
            If I = 4 Then
                If Not String.IsNullOrEmpty(TextBox5.Text) Then
                    dicResult.Add(dic.Keys(I), TextBox5.Text)
                End If
            End If

        Next


        ' Callers see only the new dictionary; on Cancel `dic` keeps the original entries.
        dic = dicResult

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

        Me.Close()

    End Sub

    ''' <summary>
    ''' "v" acts as OK, Escape cancels, and Enter moves focus to the next control instead of
    ''' submitting.
    ''' </summary>
    Private Sub GenerateJrnal_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Select Case e.KeyChar

            Case "v"c
                btnOK.PerformClick()

            Case ChrW(Gizmox.WebGUI.Forms.Keys.Escape)

                Me.DialogResult = DialogResult.Cancel
                Me.Close()

            Case ChrW(Gizmox.WebGUI.Forms.Keys.Enter)
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End Select
    End Sub

    ''' <summary>
    ''' Moves focus off the initial active control to the next one in tab order when the form loads.
    ''' </summary>
    Private Sub SearchDlg_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub
End Class
