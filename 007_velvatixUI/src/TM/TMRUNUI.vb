' Runs a ledger transfer definition over external data. It loads the definition's interfaceable
' rows into a grid, builds a ledger journal from the checked rows' keys, and lets the user
' preview, hold or post that journal or mark and unmark rows as interfaced. RouteCommand opens
' dialogs, and each result comes back through DialogClosed, matched by the dialog's type and Name.
' All of this shares the current definition code, its cached info, the loaded table and the query
' parameters. Holding or posting always runs the ledger check, the cache invalidation, key
' collection and journal build, then a confirming dialog, then the marking steps.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Imports velvatix.UI.LA
Imports velvatix.BO.TM
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.UI.Helper

Namespace TM
''' <summary>
''' Screen part whose grid, title and saved layout all follow the definition code held in
''' _currentTMDCode.
''' </summary>
Public Class TMRUNUI


    ''' <summary>
    ''' Code of the definition being run, or the sentinel "#_NA_#" while none is chosen.
    ''' RefreshUIPart and Refresh test for that sentinel.
    ''' </summary>
    Private _currentTMDCode As String
    ''' <summary>
    ''' Query parameters passed to GetMyInterfaceable on every load. They stay Nothing when the
    ''' screen is built without arguments.
    ''' </summary>
    Private _params As Dictionary(Of String, String)
    ''' <summary>
    ''' Rows last loaded for the current definition. It is shared by the grid binding, key lookup
    ''' and journal generation.
    ''' </summary>
    Private _data As DataTable

    ''' <summary>
    ''' Cached definition info. CurrentTMDInfo replaces it when it no longer matches the code, and
    ''' Refresh clears it to force a reload.
    ''' </summary>
    Private _info As TMDInfo
    ''' <summary>
    ''' Lets only the first RefreshUIPart with a known code do the full load with layout setup.
    ''' Later refreshes only rebind.
    ''' </summary>
    Private _firstLoad As Boolean = True

    ''' <summary>
    ''' Runs the transfer definition handed on (the run selection's profile, with the filters set
    ''' there) or the one the id names; without either the screen asks for one. The arguments'
    ''' data are the query's parameters.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Access to this part is checked against the business object's type name, not the
        ' screen's.
        SecurityKey = GetType(TMD).ToString
        ' The sentinel stays in place when neither a definition object nor a non-empty id is
        ' handed on.
        _currentTMDCode = "#_NA_#"
        If args Is Nothing Then Return
        If TypeOf args.BO Is TMDInfo Then
            _info = CType(args.BO, TMDInfo)
            _currentTMDCode = _info.TmdCode
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            _currentTMDCode = args.ID.Trim
        End If
        ' Filled only when arguments exist. With no arguments the early return leaves the
        ' parameters as Nothing.
        _params = args.GetDictionary()
    End Sub

    ''' <summary>
    ''' Returns the cached info and reloads it from TMDInfoList whenever it is missing or its Equals
    ''' test against the current code string fails. Changing _currentTMDCode is therefore enough to
    ''' make the next call fetch the new definition.
    ''' </summary>
    Private Function CurrentTMDInfo() As TMDInfo
        If _info Is Nothing OrElse Not _info.Equals(_currentTMDCode) Then
            _info = TMDInfoList.GetTMDInfo(_currentTMDCode)
        End If
        Return _info
    End Function

    Public Overrides Function GetIdValue() As Object
        Return "TMRUNUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Run Ledger Transfer")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LI")
        End Get
    End Property

    ''' <summary>
    ''' The definition code also names the saved grid layout and the marked-items list layout, so
    ''' each definition keeps its own column arrangement.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return _currentTMDCode
        End Get
    End Property

    Private Sub TMRUNUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return


        ActionBar1.Cmds = New String() {"Preview", "|", "MarkAsInterfaced", "ShowMarked", "|", "Document", "|", "Hold"}
        ' The ledger's RoughMode picks the posting commands. "1" gives PostRough only, "2" gives
        ' Post and PostRough, and any other value gives Post only.
        Dim raf As String = LDInfo.GetLDInfo().RoughMode
        If raf = "1" Then
            ActionBar1.AddCommand("PostRough")
        ElseIf raf = "2" Then
            ActionBar1.AddCommand("Post")
            ActionBar1.AddCommand("PostRough")
        Else
            ActionBar1.AddCommand("Post")
        End If

        ' Called after the optional commands are added, so the built buttons include them.
        ActionBar1.MakeupMyButtons()

        ' Both buttons route to the definition selector in RouteCommand.
        _specButtons.btnQuery.Visible = True
        _specButtons.btnNavPosition.Visible = True

    End Sub

    ''' <summary>
    ''' Does the full load: fetch, bind, then set up the grid structure and layout. DialogClosed
    ''' also calls it after a new definition is picked.
    ''' </summary>
    Private Sub LoadExtData()
        If DesignMode Then Return
        _data = CurrentTMDInfo.GetMyInterfaceable(_params)
        BindBO()
        DGVExtension.RetrieveStructure(GridEX1)
        ' The saved layout for this definition is tried first. If it fails, the global grid
        ' properties are applied instead, and a second failure is ignored so the grid still shows.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
            Catch ex1 As Exception
                'nothing to do if fails again.
            End Try

        End Try

        DGVExtension.DecorateColumnCaption(GridEX1)

        ' The current cell and the select column are set last, once the layout has settled the
        ' columns.
        DGVExtension.SetFirstCurrentCell(GridEX1)

        DGVExtension.ShowSelectColumn(GridEX1)
    End Sub
    Public Overrides Sub RefreshUIPart()

        ' With no definition yet, the selector opens instead of loading. A definition picked there
        ' loads through DialogClosed without clearing _firstLoad, so the next refresh loads again
        ' in full.
        If _currentTMDCode = "#_NA_#" Then
            RouteCommand("Query")
        ElseIf _firstLoad Then
            _firstLoad = False
            LoadExtData()
        Else
            BindBO()
        End If

        ' Hold stays available only while the current ledger is "A".
        If Not Context.velvatixContext.CurrentLDG.Equals("A") Then
            ActionBar1.DisableCommand("Hold")
        End If

    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        ' The base reset can hide the check column that GetCheckedKeys relies on, so it is shown
        ' again.
        DGVExtension.ShowSelectColumn(GridEX1)
    End Sub


    Protected Overrides Sub BindBO()
        Try
            QueryWorkSheetBindingSource.SuspendBinding()
            ' Clearing the source first makes the grid rebind even when _data is the same table
            ' object as before.
            QueryWorkSheetBindingSource.DataSource = Nothing
            QueryWorkSheetBindingSource.DataSource = _data
            QueryWorkSheetBindingSource.ResumeBinding()

            ' For example, code "T1" with description "Sales" gives the title "T1-Sales".
            Part.Text = String.Format("{0}-{1}", CurrentTMDInfo().Code, CurrentTMDInfo().Description)
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)

        Try
            Select Case cmd
                Case "Select"
                    DGVExtension.ShowSelectColumn(GridEX1)
                Case "Query", "NavPosition"
                    ValueSelector.SelectValue("TMD", Me, SatResourceProxy.ResStr("Select External Data Sources"))

                ' Refresh drops the cached definition list and the cached info, then refetches the
                ' rows and rebinds them. The grid layout is left as it is.
                Case "Refresh"
                    Cursor = Cursors.WaitCursor
                    TMDInfoList.InvalidateCache()
                    If _currentTMDCode = "#_NA_#" Then
                        RouteCommand("Query")
                    Else
                        _info = Nothing
                        _data = CurrentTMDInfo.GetMyInterfaceable(_params)
                        BindBO()
                    End If
                    Cursor = Cursors.Arrow
                Case "MarkAsInterfaced"

                    Dim lstKeys As List(Of String) = GetCheckedKeys()

                    ' The confirmation's result comes back through DialogClosed, which matches the
                    ' ConfirmDialog named "MarkAsInterfaced" and reads the keys attached to it.
                    If lstKeys.Count <= 0 Then Exit Select

                    ConfirmDialog.Confirm1(cmd, lstKeys, Me, SatResourceProxy.ResStr("Mark selected external data as interface-processed ?"))
                Case "ShowMarked"

                    Dim markedRows As DataTable = CurrentTMDInfo().GetMyInterfaced
                    ' Read-only view: the list is disposed on close and has no closing handler, so
                    ' nothing happens after it.
                    Using showm As ListSelector = New ListSelector With {.IconID = "LI", .ListTitle = SatResourceProxy.ResStr("Marked Items"), .LayoutCode = IsolatedFileName, ._theList = markedRows}
                        showm.ShowDialog()
                    End Using
                Case "UnLock"
                    ' Goes through the action bar so the command is handled as
                    ' "UnMarkAsInterfaced" below.
                    ActionBar1.RunCommand("UnMarkAsInterfaced")
                Case "UnMarkAsInterfaced"
                    Dim markedRows As DataTable = CurrentTMDInfo().GetMyInterfaced
                    ' The dialog's Name carries the command, so DialogClosed can tell this list
                    ' apart from the journal lists and unmark the row chosen in it.
                    Dim removeMarking As ListSelector = New ListSelector With {.IconID = "LI", .ListTitle = SatResourceProxy.ResStr("Marked Items"), .LayoutCode = IsolatedFileName, ._theList = markedRows}

                    removeMarking.Name = cmd
                    AddHandler removeMarking.FormClosing, AddressOf DialogClosed

                    removeMarking.ShowDialog()

                ' Preview clears the three cached lists so the journal is built from current data.
                ' Unlike the other journal commands it skips the ledger check, and closing the
                ' list changes nothing.
                Case "Preview"
                    TMRInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMDInfoList.InvalidateCache()
                    Cursor = Cursors.WaitCursor
                    Dim journal As JI = GenerateJournal(GetCheckedKeys())
                    Cursor = Cursors.Arrow
                    If journal IsNot Nothing AndAlso journal.Count > 0 Then
                        Using jell As ListSelector = New ListSelector With {.IconID = "JEUI", .ListTitle = SatResourceProxy.ResStr("Generated Ledger Journal"), .LayoutCode = "JI_PREVIEW", ._theList = journal, .GridExCol_Layout = JQUI.GridExCol_JQ}

                            jell.ShowDialog()
                        End Using
                    Else
                        SendMsg(SatResourceProxy.ResStr("No journal generated"))
                    End If
                Case "Hold"
                    ' The ledger check comes before any journal is built. A mismatch is shown as
                    ' an error and stops the command before keys are collected.
                    ShowLedgerWarning()

                    TMRInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMDInfoList.InvalidateCache()

                    Dim lstKeys As List(Of String) = GetCheckedKeys()

                    Cursor = Cursors.WaitCursor
                    Dim journal As JI = GenerateJournal(lstKeys)
                    Cursor = Cursors.Arrow

                    ' An empty journal ends the command before any dialog opens, so nothing gets
                    ' marked.
                    If journal.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("Ledger Interface return empty journal"))
                        Exit Select
                    End If


                    ' Name and attached keys let DialogClosed hold this very journal object and
                    ' mark the same keys once the user confirms with OK.
                    Dim jell2 As ListSelector = New ListSelector With {.IconID = "JEUI", .ListTitle = SatResourceProxy.ResStr("Hold Ledger Journal?"), .LayoutCode = "JI_PREVIEW", ._theList = journal, .GridExCol_Layout = JQUI.GridExCol_JQ}

                    jell2.Name = cmd
                    jell2._attachedData = lstKeys
                    AddHandler jell2.FormClosing, AddressOf DialogClosed
                    jell2.ShowDialog()

                Case "PostRough"

                    ShowLedgerWarning()


                    TMRInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMDInfoList.InvalidateCache()

                    Dim lstKeys As List(Of String) = GetCheckedKeys()

                    Cursor = Cursors.WaitCursor
                    Dim journal As JI = GenerateJournal(lstKeys)
                    Cursor = Cursors.Arrow

                    If journal.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("Ledger Interface return empty journal"))
                        Exit Select
                    End If

                    ' Same flow as Hold. On OK, DialogClosed calls PostRough instead of Hold.
                    Dim jellred As ListSelector = New ListSelector With {.IconID = "JEUI", .ListTitle = SatResourceProxy.ResStr("Post Rough Ledger Journal?"), .LayoutCode = "JI_PREVIEW", ._theList = journal, .GridExCol_Layout = JQUI.GridExCol_JQ}
                    jellred.Name = cmd
                    jellred._attachedData = lstKeys
                    AddHandler jellred.FormClosing, AddressOf DialogClosed
                    jellred.ShowDialog()
                Case "Post"

                    ShowLedgerWarning()
                    TMRInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMDInfoList.InvalidateCache()
                    Dim lstKeys As List(Of String) = GetCheckedKeys()
                    Cursor = Cursors.WaitCursor
                    Dim journal As JI = GenerateJournal(lstKeys)
                    Cursor = Cursors.Arrow
                    If journal.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("Ledger Interface return empty journal"))
                        Exit Select
                    End If
                    ' Same flow as Hold, except that the list uses the "TMR_PREVIEW" layout. On
                    ' OK, DialogClosed calls Post.
                    Dim jell As ListSelector = New ListSelector With {.IconID = "JEUI", .ListTitle = SatResourceProxy.ResStr("Post Ledger Journal?"), .LayoutCode = "TMR_PREVIEW", ._theList = journal, .GridExCol_Layout = JQUI.GridExCol_JQ}

                    jell.Name = cmd
                    jell._attachedData = lstKeys
                    AddHandler jell.FormClosing, AddressOf DialogClosed
                    jell.ShowDialog()
                Case "ClearDown", "Clear"
                    ' Clears the temporary marks of the current definition and the shared
                    ' allocation temporary table used for ledger posting.
                    TMK.ClearTempMarking(CurrentTMDInfo.TmdCode)
                    LedgerPosting.ClearAllocationTemporaryTable()

                    SendMsg(SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' Runs after the Try as well, so an error thrown mid-command does not leave the wait
        ' cursor showing.
        Cursor = Cursors.Arrow
    End Sub


    Private Sub ShowLedgerWarning()
        ' Every "L" in the posting ledger becomes "A" before the comparison. A definition posting
        ' to "L" passes when the current ledger is "A". Against current ledger "B" it fails, and
        ' the message shows the unchanged "L" and "B". An empty result skips the check.
        Dim tmdLdg As String = CurrentTMDInfo.PostingLedger.Replace("L", "A")

        If String.IsNullOrEmpty(tmdLdg) Then Return
        If tmdLdg <> Context.velvatixContext.CurrentLDG Then
            Dim msg As String = String.Format(SatResourceProxy.ResStr("You are going to create journal for ledger {0}. Current ledger is {1}. Please change currentedger first"), CurrentTMDInfo.PostingLedger, Context.velvatixContext.CurrentLDG)
            ConfirmDialog.ShowError(msg)
            ExceptionThower.BusinessRuleStop(msg)
        End If
    End Sub

    ''' <summary>
    ''' Loads the rows first if none are loaded yet. CreateJI then receives both the selected keys
    ''' and the whole loaded table.
    ''' </summary>
    Private Function GenerateJournal(Keys As IEnumerable(Of String)) As JI
        Cursor = Cursors.WaitCursor

        If _data Is Nothing Then
            _data = CurrentTMDInfo.GetMyInterfaceable(_params)
        End If

        Dim retJI As JI = CurrentTMDInfo.CreateJI(Keys, _data)
        Cursor = Cursors.Arrow
        Return retJI
    End Function

    ''' <summary>
    ''' Collects the trimmed key-column value of each checked row bound to a DataRowView. For
    ''' example, checked rows with keys " 101" and "102 " give "101" and "102".
    ''' </summary>
    Private Function GetCheckedKeys() As List(Of String)
        Dim lstKeys As List(Of String) = New List(Of String)
        For Each r As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If DGVExtension.DataRow(r) IsNot Nothing AndAlso TypeOf (DGVExtension.DataRow(r)) Is DataRowView Then
                lstKeys.Add(DGVExtension.DataRow(r).Row(CurrentTMDInfo().KeyCols).ToString.Trim)
            End If
        Next

        ' With nothing checked, the current row stands in, so a single highlighted row can be
        ' processed without ticking it.
        If lstKeys.Count = 0 AndAlso GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing AndAlso TypeOf (DGVExtension.DataRow(GridEX1.CurrentRow)) Is DataRowView Then
            lstKeys.Add(DGVExtension.DataRow(GridEX1.CurrentRow).Row(CurrentTMDInfo().KeyCols).ToString.Trim)
        End If

        ' With no checked row and no usable current row, the user is stopped with a message
        ' instead of getting an empty list back.
        If lstKeys.Count = 0 Then
            ExceptionThower.BusinessRuleStop("Please select movements for processing")
        End If

        Return lstKeys

    End Function

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender IsNot Nothing Then

                ' Dispatches on the sender's full type name. Within each type, the dialog's Name
                ' and an OK result pick the action, and every other close goes to the base
                ' handler.
                Select Case Sender.GetType.ToString
                    Case GetType(ConfirmDialog).ToString
                        Dim sDial As ConfirmDialog = TryCast(Sender, ConfirmDialog)
                        If sDial.Name = "MarkAsInterfaced" AndAlso sDial.DialogResult = DialogResult.OK Then
                            Dim attachedKeys As List(Of String) = sDial.GetAttachedData
                            ' Existing temporary marks are cleared first, so only these keys get
                            ' today's date before the commit.
                            TMK.ClearTempMarking(CurrentTMDInfo().TmdCode)
                            TMK.MarkKeysAsInterfaced(CurrentTMDInfo().TmdCode, attachedKeys, Today.ToSunDate)
                            TMK.CommitMarking(CurrentTMDInfo.TmdCode, "")

                            ' For example, three keys A, B, C give a count of 3 followed by
                            ' "A,B,C" on a new line.
                            SendMsg(SatResourceProxy.ResStr(" {0} Data listed below are marked as interfaced to Ledger {1} {2} "), attachedKeys.Count, Environment.NewLine, String.Join(",", attachedKeys.ToArray))
                            RouteCommand("Refresh")
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                    Case GetType(ValueSelector).ToString
                        Dim pcc As ValueSelector = TryCast(Sender, ValueSelector)

                        If pcc.Name = "Query" AndAlso pcc.DialogResult = DialogResult.OK Then

                            Dim TMDCode As String = pcc.ReturnID
                            ' An empty return or the same code leaves the screen as it is. A new
                            ' code triggers the full load.
                            If Not String.IsNullOrEmpty(TMDCode) AndAlso Not TMDCode.Equals(_currentTMDCode) Then
                                _currentTMDCode = TMDCode
                                LoadExtData()

                            End If
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                    Case GetType(ListSelector).ToString
                        Dim lst As ListSelector = TryCast(Sender, ListSelector)
                        If lst.Name = "UnMarkAsInterfaced" AndAlso lst.DialogResult = DialogResult.OK Then

                            Dim ret As Object = lst.RetObject
                            If ret IsNot Nothing Then
                                ' The row chosen in the list is read by the definition's key
                                ' column, and that one key is unmarked.
                                Dim key As Object = ret(CurrentTMDInfo.KeyCols)
                                Dim tmd As String = CurrentTMDInfo.TmdCode
                                TMK.UnMarkKeysAsInterfaced(tmd, key)
                                SendMsg("{0}: '{1}' has been unmarked as Interfaced", CurrentTMDInfo.Description, key)
                                RouteCommand("Refresh")
                            End If
                        ElseIf lst.Name = "Hold" AndAlso lst.DialogResult = DialogResult.OK Then
                            Dim jout As JI = lst._theList
                            Dim attachedKeys As List(Of String) = lst._attachedData
                            ' Hold, PostRough and Post share one order: check for a posting in
                            ' progress, clear temporary marks, mark the keys against the journal's
                            ' ledger, act on the journal, then commit.
                            TMK.DetectPostingInProgress(CurrentTMDInfo.TmdCode, attachedKeys)
                            TMK.ClearTempMarking(CurrentTMDInfo.TmdCode)
                            TMK.MarkKeysAsInterfaced(CurrentTMDInfo.TmdCode, attachedKeys, jout.LDG)
                            Dim held As Integer = jout.Hold
                            SendMsg(String.Format(SatResourceProxy.ResStr("JHeld"), held))
                            ' The commit reference joins the ledger and the count. Ledger "A" with
                            ' 12 journals held gives "A12".
                            TMK.CommitMarking(CurrentTMDInfo.TmdCode, String.Format("{0}{1}", jout.LDG, held))
                            RouteCommand("Refresh")
                        ElseIf lst.Name = "PostRough" AndAlso lst.DialogResult = DialogResult.OK Then
                            Dim jout As JI = lst._theList
                            Dim attachedKeys As List(Of String) = lst._attachedData
                            TMK.DetectPostingInProgress(CurrentTMDInfo.TmdCode, attachedKeys)
                            TMK.ClearTempMarking(CurrentTMDInfo.TmdCode)
                            TMK.MarkKeysAsInterfaced(CurrentTMDInfo.TmdCode, attachedKeys, jout.LDG)
                            Dim postedNo As Integer = jout.PostRough()
                            SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), postedNo))
                            ' Here the count comes from PostRough, so 5 posted on ledger "A"
                            ' commits "A5".
                            TMK.CommitMarking(CurrentTMDInfo.TmdCode, String.Format("{0}{1}", jout.LDG, postedNo))
                            RouteCommand("Refresh")
                        ElseIf lst.Name = "Post" AndAlso lst.DialogResult = DialogResult.OK Then
                            Dim jout As JI = lst._theList
                            Dim attachedKeys As List(Of String) = lst._attachedData
                            TMK.DetectPostingInProgress(CurrentTMDInfo.TmdCode, attachedKeys)
                            TMK.ClearTempMarking(CurrentTMDInfo.TmdCode)
                            TMK.MarkKeysAsInterfaced(CurrentTMDInfo.TmdCode, attachedKeys, jout.LDG)
                            ' Post works on the confirmed journal object itself, not on a freshly
                            ' built one.
                            Dim postedNo As Integer = jout.Post()
                            SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), postedNo))
                            TMK.CommitMarking(CurrentTMDInfo.TmdCode, String.Format("{0}{1}", jout.LDG, postedNo))
                            RouteCommand("Refresh")
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            End If

        Catch ex As Exception
            ' Errors from these follow-up steps are logged and shown to the user. A
            ' failure part way through leaves the earlier steps done and skips the commit.
            TextLogger.Log(ex)
            ' The message is shown after the error has been logged.
            SendMsg(ex)
        End Try
    End Sub

End Class

End Namespace
