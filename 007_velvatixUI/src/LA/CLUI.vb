' Provides the setup screen for a single CL record on top of the shared UIGenPart form behaviour.
' The current record is kept in _CL, bound to CLBindingSource, and replaced by the create, copy,
' get and save paths, each of which rebinds afterwards. Commands pass through RouteCommand, which
' records the command name in WP.Tag. CommitCommand later reads it back to either save and
' complete or simply execute it. The CL info-list cache is cleared after list-changing commands
' and before reports or transfers read the list.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper
Namespace LA
Public Class CLUI
    Inherits UIGenPart
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Client Setup")
        End Get
    End Property

    ''' <summary>
    ''' Starts from a blank record, so the form always has something to bind even when no id is
    ''' passed or the lookup throws; the error is only logged.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _CL = velvatix.BO.LA.CL.BlankCL()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _CL = _CL.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes _obj rather than a field of its own, exposing the same object as a CL.
    ''' </summary>
    Private Property _CL As CL
        Get
            Return _obj
        End Get
        Set(value As CL)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Binding happens before UIReset so the reset works on the loaded record.
    ''' </summary>
    Private Sub CLUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        BindBO()
        UIReset()
    End Sub

    ''' <summary>
    ''' In DataAccept state the pending command is only completed when the save succeeds; a failed
    ''' save leaves the form in that state for correction.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            If SaveCL() Then
                Complete(cmd)
            End If
            Exit Sub
        End If
        Execute(cmd)
    End Sub

    ''' <summary>
    ''' Only commands that add or remove records clear the cached list; any other command leaves it
    ''' as is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy"
                CLInfoList.InvalidateCache()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' A Create selector answered with OK starts a new record for the chosen code; other senders
    ''' and other selectors fall through to the base handling.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim s As ValueSelector = Sender
                If s.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If s.Name = "Create" Then
                        Dim code = s.Code
                        ' An empty choice falls back to the base Create flow, where the code is
                        ' typed instead.
                        If String.IsNullOrEmpty(code) Then
                            MyBase.RouteCommand("Create")
                        Else
                            _CL = CL.NewCL(code)
                            BindBO()
                            UIAmend()
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The command is stored in WP.Tag first so CommitCommand can finish it later.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Create"
                    Dim sl = CLInfoList.GetCLInfoList_NotCreatedYet()
                    ' With no pending addresses there is nothing to pick, so the normal Create
                    ' flow runs.
                    If sl.Count = 0 Then
                        MyBase.RouteCommand(cmd)
                    Else
                        ValueSelector.SelectValue(sl, Me, "Select Address", cmd, Nothing, Nothing, "")
                    End If
                Case "Print", "ExcelF"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after the catch as well, so the wait cursor set for output is cleared even when
        ' output fails.
        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    Private Sub FlexcelOuput(cmd As String)
        Dim ReportName = "ClientInfo"

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim dtlist = _CL.GetMyReportDataset
        FlexcelOuput_WithData(dtlist, cmd, ReportName, Nothing)
    End Sub
    ''' <summary>
    ''' Existence is checked on the trimmed key text, the same text NewBO and GetBO use.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return CL.Exists(ADBCodeTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The copy key is upper-cased, unlike NewBO and GetBO. For example, " ab1 " becomes
            ' "AB1" here but "ab1" there.
            Dim s = _CL.CloneCL(ADBCodeTextBox.Text.Trim.ToUpper)
            _CL = s
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        NewBO = False
        Try
            _CL = CL.NewCL(ADBCodeTextBox.Text.Trim)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _CL = CL.GetCL(ADBCodeTextBox.Text.Trim)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            CL.DeleteCL(Trim(ADBCodeTextBox.Text.Trim))
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    ''' <summary>
    ''' ApplyEdit commits pending edits before Save. On any exception the method returns False and
    ''' the form is not rebound.
    ''' </summary>
    Private Function SaveCL() As Boolean
        SaveCL = False
        Try
            _CL.ApplyEdit()
            _CL.Save()
            SaveCL = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        CLBindingSource.DataSource = _CL
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ADBCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Address1TextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _CL.CancelEdit()
    End Sub
    ''' <summary>
    ''' The cache is cleared first so the report reflects the current records; the result holds one
    ''' table shredded from the whole list.
    ''' </summary>
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        CLInfoList.InvalidateCache()
        Dim tblCL = CLInfoList.GetCLInfoList.ToList
        Dim shredder = New ObjectShredder(Of CLInfo)()
        GetMyReportDataset = New System.Collections.Generic.List(Of System.Data.DataTable)
        GetMyReportDataset.Add(shredder.Shred(tblCL, Nothing, LoadOption.OverwriteChanges))

    End Function
    ''' <summary>
    ''' Clears the cached list before the transfer dialog, keyed on "AdbCode", so it works from
    ''' fresh data.
    ''' </summary>
    Protected Overrides Sub TransferIn()
        Try
            CLInfoList.InvalidateCache()
            Dim tidl1 As TIDL(Of CL) = New TIDL(Of CL)("AdbCode", _
                                                            CL.BlankCL, _
                                                            SatResourceProxy.ResStr("TransferInPrompt"))
            tidl1.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
