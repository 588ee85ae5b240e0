' Shows the mail outbox in a grid and lets the user switch between all, sent and pending messages,
' read a message body, and send, delete, approve, amend or create messages. The All, Sent and
' Pending buttons are added to the button bar on load. Pressing one goes through RouteCommand,
' which records the choice in _currentList and calls RefreshUIPart to reload _List and rebind the
' grid. Send, Delete and Approve collect the checked rows, or the current row, and open a dialog
' that carries that list. The actual work runs in DialogClosed once the dialog returns OK, which
' then refreshes the grid and reports what happened. Commands and dialogs this sheet does not
' handle go to the base sheet.
Imports Csla
Imports Csla.Data
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.Assessment
Imports velvatix.BO.Mail
Imports velvatix.BO.Workflow
Imports velvatix.Helper
Imports velvatix.UI.Mail

Namespace Mail
Partial Public Class MSGOUTBOXUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Column layout for the grid, seven columns keyed by bound property name. It is applied both
    ''' after a saved layout loads and when the fallback path has to build the columns itself.
    ''' </summary>
    Shared GridExCol_MSGO() As velvatix.UI.GridExCol = _
        {New velvatix.UI.GridExCol("MsgId", False) _
            , New velvatix.UI.GridExCol("MsgType", False) _
            , New velvatix.UI.GridExCol("Receipient", False) _
            , New velvatix.UI.GridExCol("Title", False) _
            , New velvatix.UI.GridExCol("Notes", False) _
            , New velvatix.UI.GridExCol("MsgStatus", False) _
            , New velvatix.UI.GridExCol("CreateDate", False) _
        }

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("MSGO")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Outbox", False, Nothing)
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        ' A constant, so every outbox instance reports the same id.
        Return "MailOutbox"

    End Function

#Region " UI Designer "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>The outbox as the host opens it: the pending messages.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        ' Runs InitializeComponent first, so the designer controls exist before the list is
        ' assigned.
        Me.New()
        SecurityKey = GetType(MSGO).ToString
        ' _currentList is still empty here, so a later RefreshUIPart falls to its Else branch and
        ' reloads this same pending list.
        _List = MSGOInfoList.GetMSGOInfoList
    End Sub

    ''' <summary>The list shown: the name of the All, Sent or Pending button last pressed.</summary>
    Private _currentList As String = String.Empty

    ' The button bar of the PartPanel
    Private WithEvents btsAll As New Gizmox.WebGUI.Forms.Button
    Private WithEvents btsSent As New Gizmox.WebGUI.Forms.Button
    Private WithEvents btsPending As New Gizmox.WebGUI.Forms.Button

#End Region

#Region "Init"

    ''' <summary>
    ''' The saved layout is tried first. If any step throws, the columns are rebuilt from
    ''' GridExCol_MSGO, localized and decorated. A failure there is only logged, so the sheet still
    ''' opens with whatever grid state results.
    ''' </summary>
    Private Sub MSGOUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load and decorate ME
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_MSGO)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_MSGO)
                Localization.Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_MSGO)
            Catch innerEx As Exception
                TextLogger.Log(innerEx)
            End Try
        End Try

        ' Accept any data kind
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)

        ' Reconfig the Button collection
        With _specButtons
            .btnNavPosition.Visible = False
            .btnNavPosition.Visible = False
            .btnQuery.Visible = False
        End With

        ' Whole-row selection matches GetCurrentMSGO, which works from the current row rather than
        ' a cell.
        GridEX1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DecorateTitleFrame()
    End Sub

#End Region

#Region "Decoration"
    'Refresh w. decoration
    Public Overrides Sub RefreshUIPart()

        velvatix.BO.Mail.MSGOInfoList.InvalidateCache()
        ' The All and Sent button names and the plain "All" and "Sent" commands pick their
        ' lists; any other value loads the pending list.
        Dim mode As String = Me._currentList

        ' Pressing the Sent button routes cmd "miniSent", which is stored in _currentList and
        ' matches btsSent.Name, so the sent list loads. "miniPending" and "Pending" match neither
        ' test and take the Else branch.
        If mode = btsAll.Name OrElse mode = "All" Then
            _List = velvatix.BO.Mail.MSGOInfoList.GetMSGOInfoList_All
        ElseIf mode = btsSent.Name OrElse mode = "Sent" Then
            _List = velvatix.BO.Mail.MSGOInfoList.GetMSGOInfoList_Sent
        Else
            _List = velvatix.BO.Mail.MSGOInfoList.GetMSGOInfoList
        End If

        ' Rebinding replaces the grid rows, so the current cell is set again afterwards.
        BindBO()
        DGVExtension.SetFirstCurrentCell(GridEX1)
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each button is inserted at index 0, so after the three inserts the collection starts
    ''' Pending, Sent, All. The Name values set here are the commands that RouteCommand and
    ''' RefreshUIPart match against. Any failure is only logged, and the sheet loads without the
    ''' buttons.
    ''' </summary>
    Private Sub DecorateTitleFrame()
        Try
            With Me._specButtons
                ' 3 more buttons onto the Quick Bar 
                .insert(0, btsAll)
                btsAll.Image = GetImage_ByStatus("Blue")
                btsAll.Name = "miniAll"
                btsAll.Text = SatResourceProxy.ResStr("All")
                btsAll.Width = "80"

                .insert(0, btsSent)
                btsSent.Image = GetImage_ByStatus("Green")
                btsSent.Name = "miniSent"
                btsSent.Text = SatResourceProxy.ResStr("Sent")
                btsSent.Width = "80"

                .insert(0, btsPending)
                btsPending.Image = GetImage_ByStatus("Red")
                btsPending.Name = "miniPending"
                btsPending.Text = SatResourceProxy.ResStr("Pending")
                btsPending.Width = "80"
            End With

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
    End Sub

#End Region

#Region "RouteCommand"
    ''' <summary>
    ''' The cursor is reset both on entry and on exit. Any exception, including the business-rule
    ''' stop raised by GetCurrentMSGO when no row is selected, is shown to the user through SendMsg.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow
        Dim message As velvatix.BO.Mail.MSGO
        Dim msgoinfo As velvatix.BO.Mail.MSGOInfo
        Try
            Select Case cmd
                ' Show the specific list of mails, refresh
                Case btsAll.Name, btsPending.Name, btsSent.Name, "All", "Pending", "Sent"

                    ' Stored before the refresh because RefreshUIPart picks the list from
                    ' _currentList.
                    _currentList = cmd
                    RefreshUIPart()
                    Exit Select

                    ' Access to the data part from the Top Bar in the PartPanel
                Case "Select", "Examine"
                    msgoinfo = Me.GetCurrentMSGO()

                    ' The grid row supplies the id and title. The body is read from the full
                    ' message fetched by that id.
                    message = velvatix.BO.Mail.MSGO.GetMSGO(msgoinfo.MsgId)
                    HtmlViewer.ShowHtmlText(msgoinfo.Title, message.Body)
                    Exit Select
                Case "Send"
                    Dim list = Me.GetSelectedMSGOs()
                    If list.Count <= 0 Then
                        Exit Select
                    End If

                    ' cmd is passed as the first argument. DialogClosed later distinguishes the
                    ' confirmations by the dialog Name "Send" or "Delete" and reads the same list
                    ' back from the attached data.
                    ConfirmDialog.Confirm1(cmd, list, Me, SatResourceProxy.ResStr("Send {0} selected mails right now?"), list.Count)
                Case "Amend"
                    SendCmd("MSGO", Me.GetCurrentMSGO.MsgId)
                Case "Create"
                    ' Create passes 0 in place of a message id, whereas Amend passes the current
                    ' row's MsgId.
                    SendCmd("MSGO", 0)

                Case "Delete"
                    Dim list = Me.GetSelectedMSGOs()
                    If list.Count <= 0 Then
                        Exit Select
                    End If

                    ConfirmDialog.Confirm1(cmd, list, Me, SatResourceProxy.ResStr("Delete {0} selected mails right now?"), list.Count)
                Case "Approve"
                    Dim list = Me.GetSelectedMSGOs()
                    If list.Count <= 0 Then
                        Exit Select
                    End If
                    ' The approval dialog is recognised in DialogClosed by its type, not its Name.
                    ' The prefilled note can be edited, and its final text is what each Approve
                    ' call receives.
                    Dim dlg As New velvatix.UI.ApprovalDlg(Me)
                        dlg.Name = cmd
                        dlg.NotesTextBox.Text = "Approved for Sending"
                        dlg._attachedData = list
                        dlg.Show()

                ' Anything not listed here, including the shared toolbar commands, is handled by
                ' the base sheet.
                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the MSGOInfo bound to the current row. With no current row, or no bound object, it
    ''' raises a business-rule stop, and Nothing is returned only if that call comes back.
    ''' </summary>
    Private Function GetCurrentMSGO() As velvatix.BO.Mail.MSGOInfo
        If Not GridEX1.CurrentRow Is Nothing AndAlso Not DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then
            Return DirectCast(DGVExtension.DataRow(GridEX1.CurrentRow), velvatix.BO.Mail.MSGOInfo)
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Takes every checked row whose bound object is an MSGOInfo, so three checked rows give three
    ''' items. With nothing checked it falls back to the current row, so a single highlighted mail
    ''' still works for Send, Delete and Approve.
    ''' </summary>
    Private Function GetSelectedMSGOs() As List(Of velvatix.BO.Mail.MSGOInfo)
        Dim arr As New List(Of velvatix.BO.Mail.MSGOInfo)
        For Each row In DGVExtension.GetCheckedRows(GridEX1)
            If Not row Is Nothing AndAlso Not DGVExtension.DataRow(row) Is Nothing AndAlso TypeOf DGVExtension.DataRow(row) Is velvatix.BO.Mail.MSGOInfo Then
                arr.Add(DGVExtension.DataRow(row))
            End If
        Next
        If arr.Count = 0 Then
            arr.Add(GetCurrentMSGO())
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Runs for each formatted cell and colours the whole row by status: Sent is dark green,
    ''' Pending is red, and any other status keeps the existing colour. Errors are ignored, so a row
    ''' whose bound object cannot be cast keeps its default colour.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        Try
            If e.RowIndex >= 0 Then
                Dim row As DataGridViewRow = Me.GridEX1.Rows(e.RowIndex)
                If Not row Is Nothing AndAlso Not DGVExtension.DataRow(row) Is Nothing Then
                    Dim status As String = DirectCast(DGVExtension.DataRow(row), velvatix.BO.Mail.MSGOInfo).MsgStatus
                    Select Case status
                        Case "Sent"
                            row.DefaultCellStyle.ForeColor = Drawing.Color.DarkGreen
                        Case "Pending"
                            row.DefaultCellStyle.ForeColor = Drawing.Color.Red
                    End Select
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on the runtime type name of the closing dialog. Errors are written to the log
    ''' only, not shown to the user.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then
                Return
            End If
            Select Case Sender.GetType.ToString
                Case GetType(velvatix.UI.ConfirmDialog).ToString
                    With TryCast(Sender, velvatix.UI.ConfirmDialog)
                        Select Case .Name
                            Case "Send"
                                If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                    Me.Cursor = Cursors.WaitCursor
                                    ' This is the list that RouteCommand attached when it opened
                                    ' the confirmation.
                                    Dim arr = DirectCast(.GetAttachedData, List(Of velvatix.BO.Mail.MSGOInfo))
                                    Dim error_msg As String = String.Empty
                                    Dim count As Integer = 0
                                    For Each item In arr
                                        ' Each send is tried on its own, so one failure adds its
                                        ' reason to the report and the remaining mails are still
                                        ' sent.
                                        Try
                                            item.Send(False)
                                            count += 1
                                        Catch ex As Exception
                                            error_msg = error_msg & item.MsgId & ": " & ex.Message & Environment.NewLine
                                        End Try
                                    Next

                                    ' The refresh runs before the report, so the grid already
                                    ' shows the new statuses. For example, with five mails
                                    ' selected and one failing, the message reads that 4 mails
                                    ' were sent, followed by one error line for the failed id.
                                    RefreshUIPart()
                                    Me.Cursor = Cursors.Arrow
                                    ' The count covers the messages whose send did not throw.
                                    SendMsg(SatResourceProxy.ResStr("{0} mails has been sent.{1}{2}"), count, Environment.NewLine, error_msg)
                                End If

                            Case "Delete"
                                If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                    Dim arr = DirectCast(.GetAttachedData, List(Of velvatix.BO.Mail.MSGOInfo))
                                    ' Deletion has no per-item Try. The first failure stops the
                                    ' loop and skips the refresh, and the error reaches the outer
                                    ' Catch, where it is only logged.
                                    For Each item In arr
                                        velvatix.BO.Mail.MSGO.DeleteMSGO(item.MsgId)
                                    Next
                                    RefreshUIPart()

                                End If
                            Case Else
                                MyBase.DialogClosed(Sender, e)
                        End Select
                    End With
                Case GetType(velvatix.UI.ApprovalDlg).ToString
                    With TryCast(Sender, velvatix.UI.ApprovalDlg)
                        If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim _result As String = String.Empty

                            For Each item As velvatix.BO.Mail.MSGOInfo In DirectCast(.[_attachedData], List(Of velvatix.BO.Mail.MSGOInfo))
                                Try
                                    ' Messages whose status matches Approved or Sent are skipped
                                    ' and add nothing to the report. If every selected mail is
                                    ' skipped, an empty message is sent.
                                    If Not item.MsgStatus.MatchesRegExp("Approved|Sent", True) Then
                                        item.Approve(.NotesTextBox.Text)
                                        _result = _result & String.Format(SatResourceProxy.ResStr("Mail '{0}' has been approved.{1}"), item.MsgId, Environment.NewLine)
                                    End If
                                Catch ex As Exception
                                    _result = _result & String.Format(SatResourceProxy.ResStr("Cannot approve mail '{0}'.{1}"), item.MsgId, Environment.NewLine)
                                    _result = _result + ex.Message
                                End Try

                            Next
                            ' The refresh runs after all approvals, so every changed status
                            ' appears before the report is shown.
                            RefreshUIPart()
                            Me.SendMsg(_result)

                        End If
                    End With
                Case Else
                    MyBase.DialogClosed(Sender, e)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
#End Region
End Class
End Namespace
