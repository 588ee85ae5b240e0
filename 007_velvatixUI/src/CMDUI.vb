' Edits one CMD business object on top of the shared UIGenPart screen flow, which calls the
' overridden hooks here to look up, create, copy, delete, save and bind the record. The
' constructor starts from a blank CMD and loads the record named by args.ID. Load then fills the
' context, connection and calling-point pickers before binding. The trimmed CmdId and CmdSequence
' boxes form the key passed to every lookup, create, copy, delete and duplicate check. The
' dictionary button opens a ValueSelector, and DialogClosed appends the chosen variable to the
' command text.
Imports velvatix.BO
Imports velvatix.Helper

Public Class CMDUI
    Inherits UIGenPart
#Region "Controls and Binding"
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return ResStr("CMD")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj, so assigning it replaces the object the base flow
    ''' works on. BindBO must follow any assignment for the bound controls to show the new object.
    ''' </summary>
    Private Property _CMD As velvatix.BO.CMD
        Get
            Return DirectCast(_obj, velvatix.BO.CMD)
        End Get
        Set(value As velvatix.BO.CMD)
            _obj = value
        End Set
    End Property

#End Region

#Region "UI Events - Load form"
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _CMD = velvatix.BO.CMD.BlankCMD
        ' GetBO is called on the blank CMD through _obj. With no args or an empty ID, the form
        ' keeps the blank CMD.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub CMDUI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LinkSCRContext.LinkSource = velvatix.BO.CLSInfoList.GetCLSInfoList
        Dim lst As velvatix.Helper.Connections = velvatix.Helper.Connections.GetConnectionList
        Dim odbcs As velvatix.Helper.CONInfo
        ' Adds an ODBC DSN only when Connections.ContainsConKey does not already find its ConKey,
        ' so a source known both ways is listed once.
        For Each odbcs In velvatix.Helper.ODBCs.GetDsn()
            Dim ndsn As String = odbcs.ConKey
            Dim itm As CONInfo = Nothing
            If (Not velvatix.Helper.Connections.ContainsConKey(ndsn, itm)) Then lst.Add(odbcs)
        Next
        lnkConn.LinkSource = lst
        lnkCallingPoint.LinkSource = velvatix.BO.CallingPoint.GetCallingPoints()
        BindBO()
        UIReset()
    End Sub
#End Region

#Region "UI commit command"
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' WP.Tag carries the name of the command being committed.
        Dim cmd = WP.Tag

        ' In DataAccept the commit means save, and Complete runs only when SaveCMD reports
        ' success. A failed save therefore leaves the form where it was. Any other state runs the
        ' tagged command.
        If _state = State.DataAccept Then
            If SaveCMD() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        ' Only commands that change the set of CMD records drop the cached CMDInfoList.
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                CMDInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Dim pathReportName As String

        Try
            Select Case cmd
                Case "Template", "Design"
                    ' Nothing happens when no template is set. Otherwise the resolved path is
                    ' downloaded if the file exists, or a message names the missing template.
                    If _CMD IsNot Nothing AndAlso Not String.IsNullOrEmpty(_CMD.Template) Then
                        pathReportName = velvatix.BO.FlexcelRepository.GetTemplateName(_CMD.GetTemplateName)
                        If My.Computer.FileSystem.FileExists(pathReportName) Then
                            DownloadGateway.Start(pathReportName, Me)
                        Else
                            SendMsg(ResStr("Template {0} doesn't exists"), _CMD.GetTemplateName)
                        End If
                    End If
                Case "SaveTemplate"
                    SendMsg("Save Template to DB. Not implemented yet")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after every routed command, including one whose exception was caught above.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

#End Region

#Region "BO Interaction"
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.CMD.KeyDuplicated(CmdIdKryptonTextBox.Text.Trim, CmdSequenceKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Clones the current object under the key typed in the key boxes, rebinds it and
            ' switches the screen to amend mode.
            Dim bo = _CMD.CloneCMD(CmdIdKryptonTextBox.Text.Trim, CmdSequenceKryptonTextBox.Text.Trim)
            _CMD = bo
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            ' _CMD is replaced only if NewCMD returns. On an exception the old object stays bound
            ' and the method returns False.
            _CMD = velvatix.BO.CMD.NewCMD(CmdIdKryptonTextBox.Text.Trim, CmdSequenceKryptonTextBox.Text.Trim)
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
            _CMD = velvatix.BO.CMD.GetCMD(CmdIdKryptonTextBox.Text.Trim, CmdSequenceKryptonTextBox.Text.Trim)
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
            velvatix.BO.CMD.DeleteCMD(CmdIdKryptonTextBox.Text.Trim, CmdSequenceKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveCMD() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits pending edits from the bound controls before Save, and BindBO then
            ' rebinds the form.
            _CMD.ApplyEdit()
            _CMD.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        CMDBindingSource.DataSource = _CMD
    End Sub

#End Region

#Region "UI"

    Protected Overrides Sub FocusFirstKey()
        CmdIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Reverts the bound object's uncommitted edits.
        _CMD.CancelEdit()
    End Sub

#End Region

#Region "reporting"
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return CMDInfoList.GetMyReportDataset()
    End Function
#End Region

#Region "TIDL"
    Protected Overrides Sub TransferIn()
        Try
            ' The TIDL dialog is given the two key property names, a blank CMD and the prompt
            ' text.
            Dim tidl As New TIDL(Of velvatix.BO.CMD)("CmdId", "CmdSequence", velvatix.BO.CMD.BlankCMD, ResStr("TransferInPrompt"))
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

    Private Sub btnBuild_Click(sender As System.Object, e As System.EventArgs) Handles btnDictionary.Click
        ' The variables offered come from the current object's CmdContext.
        Dim l As List(Of SimpleInfo) = BOFactory.GetVariables(_CMD.CmdContext)
        ' btnDictionary.Name is passed as the dialog name so DialogClosed can tell this selector's
        ' result apart.
        ValueSelector.SelectValue(l, Me, ResStr("Select object variable from the list"), btnDictionary.Name, Nothing, Nothing, "")
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' A Nothing sender is ignored, and senders other than this selector go to the base
            ' handler.
            If Sender IsNot Nothing Then
                If TypeOf (Sender) Is ValueSelector Then
                    Dim cvs As ValueSelector = DirectCast(Sender, ValueSelector)
                    Select Case cvs.Name
                        Case btnDictionary.Name
                            If cvs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim mark As String = cvs.ReturnID
                                ' For command text matching ^Amend, a selected id such as Qty is
                                ' appended bare as Qty. Otherwise it is wrapped as [Qty]. An empty
                                ' id is appended nothing in the first case but becomes [] in the
                                ' second.
                                If _CMD.CmdText.MatchesRegExp("^Amend", True) Then
                                    mark = String.Format("{0}", mark)
                                Else
                                    mark = String.Format("[{0}]", mark)
                                End If
                                If Not String.IsNullOrEmpty(mark) Then
                                    Me.CmdTextKryptonTextBox.Select()
                                    CmdTextKryptonTextBox.Text &= mark
                                End If
                            End If
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
