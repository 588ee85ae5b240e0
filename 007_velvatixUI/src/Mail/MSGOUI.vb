' Shows and edits one MSGO record through MSGOBindingSource, with the HTML body copied by hand to
' and from BodyTextBox1. The constructor loads the record and Load binds it, then picks read-only
' or edit mode. The base part's command flow calls the overridden hooks (NewBO, GetBO, DeleteBO,
' Copy, BindBO). Commit saves only in the DataAccept state, and other commands pass to
' RouteCommand. Each data hook reports exceptions through SendMsg and does not rethrow them.
Imports velvatix.BO.Mail
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO

Namespace Mail
Public Class MSGOUI
    Inherits UIGenPart
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("MSGO")
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes _obj, so each record replaced here is the one that code using _obj sees.
    ''' </summary>
    Private Property _MSGO As MSGO
        Get
            Return _obj
        End Get
        Set(value As MSGO)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _MSGO = MSGO.BlankMSGO()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' A non-numeric id makes CInt throw, and that failure is only logged.
                _MSGO = MSGO.GetMSGO(CInt(args.ID.Trim))
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub
    Private Sub MSGOUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        BindBO()
        ' Without _dic the part opens read-only through UIReset; with it, editing starts through
        ' UIAmend.
        If _dic Is Nothing Then
            UIReset()
        Else
            UIAmend()
        End If
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' Complete runs only after a successful save, so a failed save leaves the part open. Exit
        ' Sub keeps the save path from also reaching Execute.
        If _state = State.DataAccept Then
            If SaveMSGO() Then
                Complete(cmd)
            End If
            Exit Sub
        End If
        Execute(cmd)
    End Sub
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only these commands change stored records, so only they drop the cached list.
            Case "Create", "Delete", "Copy", "Amend"
                MSGOInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd

                Case "Send"
                    ' Approves with a note holding the current user code, then closes without a
                    ' separate save here.
                    _MSGO.Approve(String.Format(SatResourceProxy.ResStr("Send directly by {0}"), velvatix.Helper.Context.velvatixContext.CurrentUserCode))
                    Close()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        Me.BodyTextBox1.ReadOnly = True
    End Sub

    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        Me.BodyTextBox1.ReadOnly = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The first call only clears the flag. Later calls refresh through the base.
        If _isFirstLoad Then
            _isFirstLoad = False
            Return
        End If
        MyBase.RefreshUIPart()
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return MSGO.Exists(MsgIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone replaces the current record. It is rebound and opened for editing.
            Dim FromMSGO As MSGO = Me._MSGO.CloneMSGO(0)
            Me._MSGO = FromMSGO

            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _MSGO = MSGO.NewMSGO(0)
            _MSGO.MsgType = "Manual"

            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            ' Non-numeric text throws here. The result stays False and _MSGO keeps its old record.
            _MSGO = MSGO.GetMSGO(CInt(MsgIdKryptonTextBox.Text.Trim))
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            MSGO.DeleteMSGO(CInt(MsgIdKryptonTextBox.Text.Trim))
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveMSGO() As Boolean
        Dim result As Boolean = False
        Try
            ' The binding source does not carry Body, so it is copied from the HTML box before
            ' saving.
            _MSGO.Body = BodyTextBox1.Html

            _MSGO.ApplyEdit()
            ' Save returns the stored object. Rebinding points the controls at it instead of the
            ' old instance.
            _MSGO = _MSGO.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        MSGOBindingSource.DataSource = _MSGO
        ' Set by hand to mirror SaveMSGO, which reads Body back from this box.
        BodyTextBox1.Html = _MSGO.Body
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ReceipientKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ReceipientKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _MSGO.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return MSGOInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Gives the dialog the "MsgId" key name, a blank record and the prompt text, then
            ' shows it modally.
            Dim tidl As New TIDL(Of MSGO)("MsgId", MSGO.BlankMSGO, SatResourceProxy.ResStr("TransferInPrompt"))
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

End Class
End Namespace
