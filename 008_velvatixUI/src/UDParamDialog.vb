' A dialog collects a user-defined parameter and turns it into an SQLBuilder.Field whose field
' text is "#lookup#\code" and whose FilterFrom is "!". Build shows a new dialog and routes its
' FormClosing to an IDialogClosing target, which can read the public _f that Commit fills. Edit
' pre-fills the type, code and description from an existing field. After OK it returns a newly
' built field, and after cancel it returns Nothing. FType and Edit convert between the shown type
' text and the codes "SD", "SP" and "uni".
Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources

Public Class UDParamDialog
    ''' <summary>
    ''' This handles KeyPress despite its name. Only a lower-case "v" commits, Escape (27) cancels,
    ''' and Enter (13) moves focus to the next control instead of closing.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "v"c
                Commit()
            Case Chr(27)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            Case Chr(13)
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select
    End Sub

    Private Sub UDParam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Localization.Localize(Me.KryptonPanel)
        Me.ParameterCodeKryptonTextBox.Focus()

        Me.Text = SatResourceProxy.ResStr("UserDefinedParameter")

        Me.Icon = velvatixRes.ResImg("Parameter")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Commit()
    End Sub
    Private Sub Commit()
        Dim bret As Boolean
        bret = True
        ' The parameter code is the only required input. When it is empty, an error marker is set
        ' and the dialog stays open.
        If Me.ParameterCodeKryptonTextBox.Text <> "" Then
            bret = True
            Me.ErrorProvider1.SetError(Me.ParameterCodeKryptonTextBox, "")
        Else
            bret = False
            Me.ErrorProvider1.SetError(Me.ParameterCodeKryptonTextBox, "Please enter parameter Code")
        End If

        If bret Then
            ' For example, lookup "CUST" and code "ID" give "#CUST#\ID".
            Dim sFld As String = String.Format("#{0}#\{1}", LookupKryptonTextBox.Text, ParameterCodeKryptonTextBox.Text)
            Dim f As New SQLBuilder.Field("", sFld, DescriptnKryptonTextBox.Text, FType, False)
            f.FilterFrom = "!"
            ' Build callers receive the result through _f. Edit does not read it and builds its
            ' own field after OK.
            _f = f
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Public Shared Sub Build(ByVal Target As IDialogClosing)
        Dim dlg = New UDParamDialog
        ' The handler is attached before showing, so the target sees the close.
        AddHandler dlg.FormClosing, AddressOf Target.DialogClosed
        dlg.ShowDialog()
    End Sub
    Public Shared Function Edit(ByVal pParam As SQLBuilder.Field) As SQLBuilder.Field
        Using dlg = New UDParamDialog
            ' Any type code other than "SD" or "SP" is shown as "Text", which FType maps back to
            ' "uni".
            Select Case pParam.FType
                Case "SD"
                    dlg.ParameterTypeTextbox.Text = "Date"
                Case "SP"
                    dlg.ParameterTypeTextbox.Text = "Period"
                Case Else
                    dlg.ParameterTypeTextbox.Text = "Text"    'uni
            End Select
            dlg.ParameterCodeKryptonTextBox.Text = pParam.Code
            dlg.DescriptnKryptonTextBox.Text = pParam.Description
            ' The lookup box is not pre-filled, so the returned field uses whatever lookup the
            ' user types.
            If dlg.ShowDialog = DialogResult.OK Then
                With dlg
                    Dim sFld As String = String.Format("#{0}#\{1}", .LookupKryptonTextBox.Text, .ParameterCodeKryptonTextBox.Text)
                    Dim f = New SQLBuilder.Field("", sFld, .DescriptnKryptonTextBox.Text, .FType, False)
                    f.FilterFrom = "!"
                    Return f
                End With
            Else
                Return Nothing
            End If
        End Using
    End Function
    Public ReadOnly Property FType() As String
        Get
            Select Case Me.ParameterTypeTextbox.Text
                Case "Date"
                    Return "SD"
                Case "Period"
                    Return "SP"
                Case Else
                    Return "uni"
            End Select
        End Get
    End Property
    Public _f As SQLBuilder.Field = Nothing

    Private Sub LookupKryptonTextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LookupKryptonTextBox.Validated
        ' Entering "?" lists the available link codes, one per line, in a confirmation dialog. The
        ' "?" itself stays in the box.
        If Me.LookupKryptonTextBox.Text = "?" Then
            ConfirmDialog.Confirm(String.Join(System.Environment.NewLine, velvatix.BO.LinkSources.LinkCode.GetMyConst().ToArray))
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
