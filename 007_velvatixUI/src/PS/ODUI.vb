' Maintains user records (the OD business object) in a generic edit form whose base class supplies
' the state machine and calls the overrides here to check, load, create, copy, delete, bind and
' cancel. Each override reads the key from UserIdTextBox and replaces _OD, then rebinds
' ODBindingSource so the controls show the new object. Commits go through CommitCommand, which
' either saves accepted data or runs the pending command. After actions that add or remove
' records, the cached ODInfoList is cleared. Password resets run through a dialog whose result is
' handled in DialogClosed.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Imports velvatix.BO

Imports velvatix.UsrMan

Namespace PS
Partial Public Class ODUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' Typed view over the base class's shared _obj, so the base and this form always work on the
    ''' same object.
    ''' </summary>
    Private Property _OD() As OD
        Get
            Return _obj
        End Get
        Set(ByVal value As OD)
            _obj = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Starts with a blank object so bindings and commands have a non-null target before any
        ' record is loaded.
        _OD = OD.BlankOD
    End Sub

    Private Sub ODUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' WP.Tag holds the pending command name, which Complete or Execute finishes.
        Dim s As Object = WP.Tag
        If _state = State.DataAccept Then
            If SaveOD() Then
                Complete(s)
            End If
        Else
            Execute(s)
            ' These commands change which records exist, so the cached list would otherwise be
            ' stale.
            If s = "Create" OrElse s = "Delete" OrElse s = "Copy" Then ODInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                ' Clear is taken here and not passed on to the base router.
                Case "Clear"

                Case "ResetPassword"
                    ' A reset needs a loaded or saved user, since the new password is applied to
                    ' _OD.
                    If Not String.IsNullOrEmpty(_OD.UserId) Then
                        Using f As New ResetPasswordDlg()
                            ' The result is handled in DialogClosed when the dialog closes.
                            AddHandler f.FormClosing, AddressOf DialogClosed
                            f.ShowDialog()
                        End Using
                    Else
                        SendMsg(SatResourceProxy.ResStr( _
                                "Please select a user first (F5), then perform reset password"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return OD.Exists(UserIdTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy takes the typed key in upper case; other lookups only trim it.
            Dim org As OD = Me._OD.CloneOD(UserIdTextBox.Text.Trim.ToUpper)
            Me._OD = org
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim Res As Boolean = False
        Try
            Me._OD = OD.NewOD(UserIdTextBox.Text.Trim)
            Res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Res
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim Res As Boolean = False
        Try
            Me._OD = OD.GetOD(UserIdTextBox.Text.Trim)
            Res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Res
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim Res As Boolean = False
        Try
            OD.DeleteOD(Trim(UserIdTextBox.Text.Trim))
            Res = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Res
    End Function

    Private Function SaveOD() As Boolean
        Dim Res As Boolean = False
        Try
            ' Read before Save because _OD is replaced with the object Save returns.
            Dim IsNew As Boolean = Me._OD.IsNew
            ' Commits pending bound edits into the object before saving.
            Me._OD.ApplyEdit()
            Me._OD = Me._OD.Save()
            Res = True
            BindBO()
            If IsNew Then
                ' A newly created user is prompted for a password right after its first save.
                RouteCommand("ResetPassword")
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Res
    End Function

    Protected Overrides Sub BindBO()
        Me.ODBindingSource.DataSource = Me._OD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.UserIdTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.NameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit() 'this is the separate BO of each class, so the CancelEdit action should be here
        Me._OD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' Cleared first so the report reflects current data, not the cached list.
        ODInfoList.InvalidateCache()
        Dim l As List(Of ODInfo) = ODInfoList.GetODInfoList().ToList
        Dim params = New BO.ObjectShredder(Of ODInfo)()
        Dim dtArray As New List(Of DataTable)
        ' The report gets one table, one row per ODInfo.
        dtArray.Add(params.Shred(l, Nothing, LoadOption.OverwriteChanges))
        Return dtArray
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog matches records on the UserID field, using a blank OD as its
            ' template.
            Dim TIDL As New TIDL(Of OD)("UserID", OD.BlankOD, _
                                        SatResourceProxy.ResStr("TransferInPrompt"))
            TIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ResetPasswordDlg Then
                Dim f = CType(Sender, ResetPasswordDlg)
                If f.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Only an OK result applies the password, taken from the confirmation box;
                    ' other dialogs fall through to the base handler.
                    _OD.ResetPassword(f.txtNewPass2.Text)
                    Me.SendMsg(String.Format(SatResourceProxy.ResStr("Password is reset for user {0}"), _OD.UserId))
                    ALOG.Log("ChangePassword", "Pasword has been reset", "", Nothing)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
