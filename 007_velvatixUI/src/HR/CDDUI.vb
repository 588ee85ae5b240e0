' Edits one candidate record held in _obj as a CDD, binding it to CDDBindingSource and keying
' fetch, create, copy, delete and existence checks on the trimmed code text box. A commit either
' saves the bound candidate when the part is in the DataAccept state, or runs the command name
' stored in WP.Tag. Hire and Reject first run CheckStatus and then open an ApprovalDlg. The
' dialog's Name carries the chosen action to DialogClosed, which marks the candidate and refreshes
' the part.
Imports velvatix.BO.HR

Namespace HR
Public Class CDDUI

#Region "Property"
    ''' <summary>
    ''' Typed view over _obj, so the setter and any code that uses _obj directly share the same
    ''' candidate instance.
    ''' </summary>
    Private Property _CDD() As BO.HR.CDD
        Get
            Return CType(_obj, BO.HR.CDD)
        End Get
        Set(ByVal value As BO.HR.CDD)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the candidate the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _CDD = velvatix.BO.HR.CDD.BlankCDD
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("CDD")
        End Get
    End Property

#End Region

#Region "Part Code"
    Private Sub CDDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding runs before UIReset, so the reset works against the current candidate; the
        ' General page is then shown first.
        BindBO()
        UIReset()
        TabControlExtension.SetNavBehaviours(cddNavigator)
        cddNavigator.SelectedItem = navGeneral

    End Sub
#End Region

#Region "CRUD"
    'Save Command 
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' The pending command name, for example "Create" or "Amend", comes from the Tag of WP.
        Dim SaveCmd As String = CStr(Me.WP.Tag)

        ' In DataAccept the user has finished entering data, so the candidate is saved and the
        ' command completes only if the save succeeded.
        If _state = State.DataAccept Then
            If SaveCDD() Then Complete(SaveCmd)
        Else
            Execute(SaveCmd)
            If SaveCmd = "Create" _
                OrElse SaveCmd = "Delete" _
                OrElse SaveCmd = "Copy" _
                OrElse SaveCmd = "Amend" Then
                ' These four commands can change the candidate list, so the cached info list is
                ' cleared to force a reload.
                CDDInfoList.InvalidateCache()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Exceptions are reported through SendMsg rather than rethrown, and the cursor is reset to
    ''' Arrow whichever branch ran.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Hired"
                    CheckStatus()
                    ' The Name "Hire" is what DialogClosed matches on; the notes box is prefilled
                    ' with the same word as a default note.
                    Using Dlg As New ApprovalDlg(Me)
                        Dlg.Name = "Hire"
                        Dlg.NotesTextBox.Text = "Hire"
                        Dlg.ShowDialog()
                    End Using
                Case "Reject"
                    CheckStatus()
                    Using Dlg As New ApprovalDlg(Me)
                        Dlg.Name = "Reject"
                        Dlg.NotesTextBox.Text = "Reject"
                        Dlg.ShowDialog()
                    End Using

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Called before either dialog opens; a non-empty EmplCode and a set Hired flag each stop with
    ''' the same message.
    ''' </summary>
    Private Sub CheckStatus()
        If Not String.IsNullOrEmpty(_CDD.EmplCode) Then _
            Helper.ExceptionThower.BusinessRuleStop("Candidate has been hired")
        If _CDD.Hired Then _
            Helper.ExceptionThower.BusinessRuleStop("Candidate has been hired")
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return BO.HR.CDD.Exists(CddCodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Clones the current candidate under the code typed in the key box, then rebinds and
            ' switches the UI to amend mode.
            Dim source As CDD = _CDD.CloneCDD(CddCodeKryptonTextBox.Text.Trim)
            _CDD = source
            BindBO()
            UIAmend()
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _CDD = CDD.NewCDD(CddCodeKryptonTextBox.Text.Trim)
            ' ret is set before BindBO, so if binding fails the message is shown but True is still
            ' returned.
            ret = True
            BindBO()
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _CDD = CDD.GetCDD(CddCodeKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Deletes by key only; nothing is rebound here.
            CDD.DeleteCDD(CddCodeKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveCDD() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending field edits to the object before Save; on success the
            ' object is rebound.
            _CDD.ApplyEdit()
            _CDD.Save()
            ret = True
            BindBO()
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Sub BindBO()
        CDDBindingSource.DataSource = _CDD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CddCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        FirstNameKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _CDD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return CDDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Transfer dialog keyed on the CddCode property, with a blank candidate as its
            ' template.
            Dim SBDLG As New TIDL(Of BO.HR.CDD)("CddCode", CDD.BlankCDD, Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            SBDLG.ShowDialog()
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region


    Private Sub MarketKryptonTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagsKryptonTextBox.Enter, AgentKryptonTextBox.Enter
        ' Only during data entry does focusing the Tags or Agent box switch to the tab page that
        ' holds it.
        If _uiStage = PartStages.DataEntry Then TabControlExtension.ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only an ApprovalDlg closed with OK is handled here, and Return then skips the base
            ' handler. A non-OK ApprovalDlg reaches neither branch, while any other sender goes to
            ' the base.
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ApprovalDlg Then
                Dim CDDDlg As ApprovalDlg = CType(Sender, ApprovalDlg)
                If CDDDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If CDDDlg.Name = "Hire" Then
                        ' The dialog's notes text is stored with the hire mark before the part is
                        ' refreshed.
                        _CDD.MarkedAsHired(CDDDlg.NotesTextBox.Text)
                        SendMsg(Helper.SatResourceProxy.ResStr("Candidate {0} has been marked for hiring.{1}"), _CDD.CddName, Environment.NewLine)
                        RefreshUIPart()
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    ElseIf CDDDlg.Name = "Reject" Then
                        ' The wait cursor stays up while the reject mark is applied, and is set
                        ' back to Arrow after the refresh.
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        _CDD.MarkedAsReject(CDDDlg.NotesTextBox.Text)
                        SendMsg(Helper.SatResourceProxy.ResStr("Candidate {0} has been rejected.{1}"), _CDD.CddName, Environment.NewLine)
                        RefreshUIPart()
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
