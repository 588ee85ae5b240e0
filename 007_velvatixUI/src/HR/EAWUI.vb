' A form for one EAW record that can narrow its list to a single working location. The constructor
' loads the record named in the arguments and takes any working location passed with them. Load
' adds the working-location button and binds the form. The button or the Select command opens a
' value picker, and DialogClosed applies its result to _wlo. _wlo then drives the button caption,
' the query list and the location given to new records. A commit saves the record in the
' DataAccept state; in any other state it runs the command held in WP.Tag.
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.Helper.Wizard
Imports System.ComponentModel
Imports velvatix.BO.HR

Namespace HR
Public Class EAWUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EAW")
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes the base field _obj, so both names hold the same record; assigning it does
    ''' not rebind the form, so callers follow it with BindBO.
    ''' </summary>
    Private Property _EAW As velvatix.BO.HR.EAW
        Get
            Return _obj
        End Get
        Set(value As velvatix.BO.HR.EAW)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Its Name, "miniWLO", doubles as a command that RouteCommand handles.
    ''' </summary>
    Private WithEvents miniWLO As Button


    ''' <summary>The working location whose assignments the screen lists; none or an empty one lists all.</summary>
    Private _wlo As WLOInfo

    ''' <summary>
    ''' Opens on the assignment the arguments name, else on a blank one, for the working location
    ''' the arguments hand over.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniWLO = New Button With {.Name = "miniWLO"}
        ' The blank record is needed first because the next line calls GetBO on that instance to
        ' load the record named by args.ID.
        _EAW = EAW.BlankEAW
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        ' _wlo is taken only when args.BO is a WLOInfo; otherwise it stays Nothing and the list
        ' shows every working location.
        If args IsNot Nothing AndAlso TypeOf args.BO Is WLOInfo Then _wlo = args.BO
    End Sub
    Private Sub EAWUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Inserting at index 0 puts the working-location button first among the special buttons.
        _specButtons.Insert(0, miniWLO)
        miniWLO.Width = 250
        miniWLO.Text = "Select Working Location"
        BindBO()
        UIReset()
    End Sub


    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' WP.Tag holds the pending command name.
        Dim p = WP.Tag
        Select Case _state
            Case State.DataAccept
                ' Complete runs only after a successful save, so a failed save leaves the user in
                ' data entry with the error already sent.
                If (SaveEAW()) Then Complete(CStr(p))
            Case Else
                Execute(CStr(p))
        End Select
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only commands that change stored records clear the cached info list, so the next
            ' query reloads it.
            Case "Create", "Delete", "Copy", "Amend"
                EAWInfoList.InvalidateCache()
        End Select
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                ' Both commands open a picker named "Select"; its result comes back through
                ' DialogClosed. Any exception falls back to the base routing of the same command.
                Case miniWLO.Name, "Select"
                    ValueSelector.SelectValue("WLO", Me,
                    String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WLO")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            MyBase.RouteCommand(cmd)
        End Try
    End Sub


#Region "BO Overrides"
    Protected Overrides Function BOExists() As Boolean
        Return EAW.Exists(LineIdKryptonTextBox.Text.Trim())
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone is bound and put into amend mode, so it is stored only when the user
            ' commits.
            _EAW = _EAW.CloneEAW(0)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ret = False
        Try
            _EAW = EAW.NewEAW(0)
            ' A new record takes the current filter's location id.
            If (_wlo IsNot Nothing) Then _EAW.WloId = _wlo.WloId
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ret = False
        Try
            ' If loading fails, _EAW keeps the record it held before and False is returned.
            _EAW = EAW.GetEAW(LineIdKryptonTextBox.Text.Trim())
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret = False
        Try
            EAW.DeleteEAW(LineIdKryptonTextBox.Text.Trim())
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Private Function SaveEAW() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending bound edits before Save; rebinding afterwards shows the
            ' saved state.
            _EAW.ApplyEdit()
            _EAW.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Sub BindBO()
        EAWBindingSource.DataSource = _EAW
        UpdateWLO()
    End Sub

    Private Sub UpdateWLO()
        If (_wlo IsNot Nothing AndAlso String.IsNullOrEmpty(_wlo.WloId) = False) Then
            ' For example, description "Stores" and code "S1" give "Stores-(S1)"; no filter, or
            ' one with an empty id, shows the "ALL" text.
            miniWLO.Text = String.Format("{0}-({1})", _wlo.Description, _wlo.Code)
        Else
            miniWLO.Text = SatResourceProxy.ResStr("ALL")
        End If

    End Sub
    Protected Overrides Sub FocusFirstKey()
        EmplCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _EAW.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return EAWInfoList.GetMyReportDataset()
    End Function
    Protected Overrides Function myQueryList() As IList
        ' The same non-empty-id test as UpdateWLO, so the caption and the list always describe the
        ' same filter.
        If (_wlo IsNot Nothing AndAlso String.IsNullOrEmpty(_wlo.WloId) = False) Then
            Return EAWInfoList.GetEAWInfoListByWLO(_wlo.WloId)
        Else
            Return EAWInfoList.GetEAWInfoList
        End If
    End Function
    Protected Overrides Sub TransferIn()
        Try
            Dim dlg = New TIDL(Of EAW)("LineId", EAW.BlankEAW(), SatResourceProxy.ResStr("TransferInPrompt"))
            dlg._autoIndexColumn = "LineId"
            ' Seed and start are both set to -1 for the LineId auto-index column.
            dlg._seed = -1
            dlg._start = -1
            dlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If (Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector) Then
                Dim selector = CType(Sender, ValueSelector)
                If (selector.Name = "Select") Then
                    If selector.DialogResult = DialogResult.OK Then
                        Dim wloNew = selector.Code
                        If (String.IsNullOrEmpty(wloNew) = False) Then
                            ' The location is fetched again only when none was set or the id
                            ' differs, so picking the current one keeps the existing object.
                            If _wlo Is Nothing Then
                                'empty to anything, new wlo
                                _wlo = WLOInfoList.GetWLOInfo(wloNew)
                            Else
                                If _wlo.WloId.Equals(wloNew) = False Then
                                    'wloId changed, new wlo
                                    _wlo = WLOInfoList.GetWLOInfo(wloNew)
                                End If
                            End If
                        End If
                        UpdateWLO()
                    Else
                        ' Cancelling the picker asks whether to show all locations, and the "WLO"
                        ' confirm branch below handles the answer.
                        ConfirmDialog.Confirm1("WLO", Nothing, Me, SatResourceProxy.ResStr("Show all working location ?"))
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf (Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog) Then
                Dim dlg = CType(Sender, ConfirmDialog)
                If (dlg.Name = "WLO") Then
                    If dlg.DialogResult = DialogResult.OK Then
                        ' An empty WLOInfo, rather than Nothing, counts as no filter, so the
                        ' caption reads "ALL" and the list covers every location.
                        _wlo = WLOInfo.EmptyWLOInfo("")
                        UpdateWLO()
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                ' Any other dialog goes to the base handler.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
