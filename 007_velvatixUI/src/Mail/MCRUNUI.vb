' Lists the recipients of one mailing definition in a grid, and lets the user preview a document
' for the current row or run the mailing for the checked rows. The constructor only records which
' definition to use and its parameters. On first show, RefreshUIPart either opens a value selector
' or loads the recipients through LoadExtData. A code picked in the selector returns through
' DialogClosed, which swaps the code and reloads, putting the old code back if loading fails. The
' definition object is cached in _info, and CurrentMCDInfo fetches it again whenever it no longer
' matches _currentMCDCode.
Imports velvatix.BO.Mail
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper

Namespace Mail
Partial Class MCRUNUI
    Inherits velvatix.UI.UISheetDGV
    ''' <summary>
    ''' Holds "#_NA_#" while no definition is chosen; RefreshUIPart and Refresh test for it to open
    ''' the selector instead of loading. It also names the saved grid layout.
    ''' </summary>
    Private _currentMCDCode As String

    Private _info As MCDInfo
    Private _params As Dictionary(Of String, String)
    ''' <summary>
    ''' Stays True until the first full load, so grid structure and layout are built once and later
    ''' refreshes only rebind.
    ''' </summary>
    Private _firstLoad As Boolean = True

    ''' <summary>
    ''' Lists the recipients of the mailing definition handed on (the mail generation's profile,
    ''' with the filters set there) or of the one the id names; without either the screen asks for
    ''' one. The arguments' data are the query's parameters.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Access rights for the screen follow those of the MCD type.
        SecurityKey = GetType(MCD).ToString
        _List = New MaillingList
        _currentMCDCode = "#_NA_#"
        ' Without arguments the code keeps the sentinel and _params stays Nothing, which is later
        ' passed to GetReceipients as is.
        If args Is Nothing Then Return
        ' A passed MCDInfo takes precedence over the ID, and an ID is trimmed, so " NEWS " becomes
        ' "NEWS".
        If TypeOf args.BO Is MCDInfo Then
            _info = CType(args.BO, MCDInfo)
            _currentMCDCode = _info.Code
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            _currentMCDCode = args.ID.Trim
        End If
        _params = args.GetDictionary()
    End Sub

    Private Function CurrentMCDInfo() As MCDInfo
        ' Fetches again when nothing is cached or the cached info does not equal the current code,
        ' as happens after DialogClosed or Refresh changes the state.
        If _info Is Nothing OrElse Not _info.Equals(_currentMCDCode) Then
            _info = MCDInfoList.GetMCDInfo(_currentMCDCode)
        End If
        Return _info
    End Function

    Public Overrides Function GetIdValue() As Object
        Return "MCRRUNUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Run Mailing List")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("Mail", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Each definition code gets its own layout file, so column layouts are kept per definition.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return _currentMCDCode
        End Get
    End Property

    Private Sub MailingListUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return
        _specButtons.btnQuery.Visible = True
        _specButtons.btnNavPosition.Visible = True

    End Sub

    Private Sub LoadExtData()
        If Me.DesignMode Then Return
        ' Recipients must be bound before RetrieveStructure and LoadLayout, because those work on
        ' the bound columns. If the layout fails, global grid properties are applied instead, and
        ' a failure there is ignored.
        _List = CurrentMCDInfo.GetReceipients(_params)
        BindBO()
        DGVExtension.RetrieveStructure(GridEX1)
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
            Catch ex2 As Exception
            End Try
        End Try
        DGVExtension.DecorateColumnCaption(GridEX1, True)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        DGVExtension.ShowSelectColumn(GridEX1)
    End Sub


    Public Overrides Sub RefreshUIPart()
        ' On first show there are three cases: no definition (ask for one), first load (full
        ' load), or a later call (rebind only).
        If _currentMCDCode = "#_NA_#" Then
            RouteCommand("Query")
        ElseIf _firstLoad Then
            _firstLoad = False
            LoadExtData()
        Else
            BindBO()
        End If
    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        DGVExtension.ShowSelectColumn(GridEX1)
    End Sub


    Protected Overrides Sub BindBO()
        Try
            _specButtons.ExtendedDesc.Text = ExtendedDescriptn
            ' Binding is suspended and the source cleared before _List is set, so the grid drops
            ' the old binding even when the list is replaced wholesale.
            QueryWorkSheetBindingSource.SuspendBinding()
            QueryWorkSheetBindingSource.DataSource = Nothing
            QueryWorkSheetBindingSource.DataSource = _List
            QueryWorkSheetBindingSource.ResumeBinding()
            ' If reading the definition fails here, the ExtendedDescriptn text set above stays and
            ' the error is reported instead.
            _specButtons.ExtendedDesc.Text = String.Format("{0}-{1}", CurrentMCDInfo.Code, CurrentMCDInfo.Descriptn)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select" ' Override Default setting because this needs to happen before LoadLayout
                    DGVExtension.ShowSelectColumn(GridEX1)
                Case "Query", "NavPosition"
                    ValueSelector.SelectValue("MCD", Me, SatResourceProxy.ResStr("Select External Data Sources"), cmd, Nothing, Nothing, "")

                Case "Refresh"
                    Me.Cursor = Cursors.WaitCursor
                    ' Invalidating the cache and clearing _info makes CurrentMCDInfo reread the
                    ' definition before the recipients are fetched again.
                    MCDInfoList.InvalidateCache()
                    If _currentMCDCode = "#_NA_#" Then
                        RouteCommand("Query")
                    Else
                        _info = Nothing
                        _List = CurrentMCDInfo.GetReceipients(_params)
                        BindBO()
                    End If
                    Me.Cursor = Cursors.Arrow
                Case "Preview"
                    MCDInfoList.InvalidateCache()
                    Me.Cursor = Cursors.WaitCursor
                    Dim receipient = GetCurrentReceipient()
                    ' Preview runs for the current row only. A result is shown, and downloaded
                    ' unless it starts with "Error", only when exactly one result comes back.
                    Dim res = CurrentMCDInfo.Run(receipient, True)
                    If res.Count = 1 Then
                        SendMsg(res(0).FileName)
                        If Not res(0).StartsWith("Error") Then
                            DownloadGateway.Start(res(0), Me)
                        End If
                    End If
                    Me.Cursor = Cursors.Arrow
                Case "Run"
                    MCDInfoList.InvalidateCache()
                    Me.Cursor = Cursors.WaitCursor
                    ' Checked rows are used, or the current row when none are checked.
                    Dim recipients = GetCheckedReceipients()
                    Dim res = CurrentMCDInfo.Run(recipients, False)
                    ' Reloads the recipient list after the run, and resets the cursor itself.
                    RouteCommand("Refresh")
                    Me.Cursor = Cursors.Arrow
                    If res.Count > 0 Then
                        ' The message gives the result count and then one result per line; three
                        ' results yield the count 3 followed by three lines.
                        Dim resMsg As String = String.Format(SatResourceProxy.ResStr("'{0}' file has been created.{1}"), res.Count, Environment.NewLine)
                        resMsg += String.Join(Environment.NewLine, res.ToArray)
                        ConfirmDialog.Confirm(resMsg)
                        SendMsg(resMsg)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' The cursor is reset on every path, including after a caught exception.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function GetCurrentReceipient() As List(Of Receipient)
        Dim ls As New List(Of Receipient)
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            ls.Add(DGVExtension.DataRow(GridEX1.CurrentRow))
        Else
            ExceptionThower.BusinessRuleStop("Please select a receipient(s) for processing")
        End If
        Return ls
    End Function

    Private Function GetCheckedReceipients() As List(Of Receipient)
        Dim ls As New List(Of Receipient)
        For Each r As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If DGVExtension.DataRow(r) IsNot Nothing Then
                ls.Add(DGVExtension.DataRow(r))
            End If
        Next
        ' The current row is used only when no checked row carries data.
        If ls.Count = 0 AndAlso GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            ls.Add(DGVExtension.DataRow(GridEX1.CurrentRow))
        End If
        If ls.Count = 0 Then
            ExceptionThower.BusinessRuleStop("Please select a receipient(s) for processing")
        End If
        Return ls
    End Function

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Try
            If Not Sender Is Nothing Then
                If TypeOf Sender Is ValueSelector Then
                    Dim vs As ValueSelector = TryCast(Sender, ValueSelector)
                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim newCode As String = vs.ReturnID
                        ' An empty ID or the already current code is ignored. The old code is kept
                        ' so that a failed load leaves the screen on its previous definition.
                        If Not String.IsNullOrEmpty(newCode) AndAlso Not newCode.Equals(_currentMCDCode) Then
                            Dim oldCode As String = _currentMCDCode
                            _currentMCDCode = newCode
                            Try
                                LoadExtData()
                            Catch loadEx As Exception
                                _currentMCDCode = oldCode
                                SendMsg(loadEx)
                            End Try
                        End If
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        Catch ex As Exception
            ' Errors here are only logged, not shown to the user.
            TextLogger.Log(ex)
        End Try
    End Sub

End Class
End Namespace
