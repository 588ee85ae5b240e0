' Shows imported journal lines in a grid and lets the user hold or post them as a journal in one
' of several working modes. RefreshUIPart and ReadFile fill the shared _List with a JI, either
' from dashboard data or from a file, and then bind it to GridEX1. The Load handler removes action
' bar commands based on _workingMode and the ledger's RoughMode, then restores the saved grid
' layout. In RouteCommand, each posting command follows the same order: commands configured for
' "BeforePosting", then the JI posting call, then commands configured for "AfterPosting", then
' handling of the import file, then closing the form.
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.LA

Namespace LA

Partial Public Class JIUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column layout shared by all instances; the format strings come from velvatixContext once,
    ''' when the shared field is initialised. JrnalLine is counted, and Debit, Credit, OtherAmt and
    ''' ReportAmt are summed in the aggregates. AccntCode appears twice, and all ExtDescriptn and
    ''' ExtDesc columns start hidden.
    ''' </summary>
    Private Shared GridExCol_JI As ListViewExtension.GridExCol() = { _
        New ListViewExtension.GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count, False), _
        New ListViewExtension.GridExCol("Treference", False), _
        New ListViewExtension.GridExCol("Period", False), _
        New ListViewExtension.GridExCol("TransDate", String.Empty, False), _
        New ListViewExtension.GridExCol("DueDate", True), _
        New ListViewExtension.GridExCol("AccntCode", "CA", False), _
        New ListViewExtension.GridExCol("Descriptn", True), _
        New ListViewExtension.GridExCol("Debit", String.Empty, velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("Credit", String.Empty, velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("AccntCode", "CA", False), _
        New ListViewExtension.GridExCol("OtherAmt", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("ConvCode", False), _
        New ListViewExtension.GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False), _
        New ListViewExtension.GridExCol("ReportAmt", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("AnalT0", "T0", True), _
        New ListViewExtension.GridExCol("AnalT1", "T1", True), _
        New ListViewExtension.GridExCol("AnalT2", "T2", True), _
        New ListViewExtension.GridExCol("AnalT3", "T3", True), _
        New ListViewExtension.GridExCol("AnalT4", "T4", True), _
        New ListViewExtension.GridExCol("AnalT5", "T5", True), _
        New ListViewExtension.GridExCol("AnalT6", "T6", True), _
        New ListViewExtension.GridExCol("AnalT7", "T7", True), _
        New ListViewExtension.GridExCol("AnalT8", "T8", True), _
        New ListViewExtension.GridExCol("AnalT9", "T9", True), _
        New ListViewExtension.GridExCol("ExtDescriptn1", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDescriptn2", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDescriptn3", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDescriptn4", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDescriptn5", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDescriptn6", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc1", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc2", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc3", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc4", True) With {._hide = True} _
    }

    ''' <summary>
    ''' Fixed identifier, the same for every instance whatever its mode or title.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "JIUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JI", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Name under which GridEX1 saves and loads its layout; PreviewList also receives it. A custom
    ''' title gives that variant its own layout name; otherwise "JournalImport" is used.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If
            Return "JournalImport"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' With _customTitle "X", the title is the localised "Journal Import", a dash, then the
            ' localised "X".
            If String.IsNullOrEmpty(_customTitle) Then
                Return SatResourceProxy.ResStr("Journal Import")
            Else
                Return SatResourceProxy.ResStr("Journal Import") + "-" + SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns empty until a list is loaded; after that, the cast assumes _List holds a JI, and its
    ''' LDG fills the localised template.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If _List Is Nothing Then
                Return String.Empty
            End If
            Dim ji As JI = CType(_List, JI)
            Return String.Format(SatResourceProxy.ResStr("Posting to Ledger: {0}"), ji.LDG)
        End Get

    End Property

#Region "Canought"

    ''' <summary>
    ''' Returns True unconditionally, so this screen performs no permission check of its own.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

#End Region

#Region "Implement Events"
    ''' <summary>
    ''' Layout is restored in two stages. The saved layout is tried first; if anything throws, a
    ''' default layout is built from GridExCol_JI and localised. A failure in that fallback is only
    ''' logged.
    ''' </summary>
    Private Sub JIUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then
            Exit Sub
        End If
        Try
            ' Catches its own exceptions, so a failure here never triggers the layout fallback
            ' below.
            CustomizeAdditionalcmdButtons()
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_JI)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.RemoveAllFilters()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_JI)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_JI)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        ' Runs after both the saved and the fallback path, so labels, cleared filters and the
        ' first current cell are set either way.
        GridEX1.Decorate_LQ_EXT_Labels
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Commands are trimmed in two passes, first by working mode and then by the ledger's
    ''' RoughMode. For example, Dispose_Assets with RoughMode "1" loses Hold, Import and Post, which
    ''' leaves PostRough.
    ''' </summary>
    Private Sub CustomizeAdditionalcmdButtons()
        Try
            Select Case _workingMode
                Case JISource.External_Data
                    'remain transfer in
                Case JISource.Dispose_Assets
                    ActionBar1.RemoveCommand("Hold")
                    ActionBar1.RemoveCommand("Import")
                Case JISource.PreviewOnly, JISource.Preview_Allocation_Run
                    ActionBar1.RemoveCommand("Hold")
                    ActionBar1.RemoveCommand("Post")
                    ActionBar1.RemoveCommand("PostRough")
                    ActionBar1.RemoveCommand("Import")
                Case Else
                    ActionBar1.RemoveCommand("Import")
            End Select

            Dim _ldg As LD = LD.GetLD
            ' "0" or blank hides PostRough, "1" hides Post and "2" keeps both; any other value
            ' removes nothing in this pass.
            Select Case _ldg.RoughMode.Trim
                Case "0", String.Empty
                    ActionBar1.RemoveCommand("PostRough")
                Case "1"
                    ActionBar1.RemoveCommand("Post")
                Case "2"
                    'remain 2 commands
            End Select
            ' Called only after all removals so the buttons are built from the final command set.
            ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Any exception in a case skips the rest of that case, including Close, and is reported
    ''' through SendMsg. The cursor reset at the end restores the arrow that those skipped steps
    ''' would have set.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Lines whose IsValid is False open in a dialog that reuses this screen's
                    ' layout name.
                    Dim marked As List(Of JILine) = CType(_List, JI).Where(Function(line) Not line.IsValid).ToList
                    Using pl As New PreviewList(marked, IsolatedFileName, "")
                        pl.ShowDialog()
                    End Using

                Case "Escape"
                    ' In PreviewOnly mode Escape closes the form directly instead of going to the
                    ' base handling.
                    If _workingMode = JISource.PreviewOnly Then
                        Me.Close()
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                ' Consumed with no action, so it never reaches MyBase.RouteCommand.
                Case "Select"

                Case "ZView"
                    SendCmd("DTVIEWER", LedgerPosting.GetTemporaryTable)

                Case "ClearDown", "Clear"
                    LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))

                ' Acts only in External_Data mode; in any other mode the command does nothing. The
                ' FileOk handler is attached before ShowDialog so it runs when a single Excel or
                ' XML file is confirmed.
                Case "TransferIn", "Import"
                    If _workingMode = JISource.External_Data Then
                        Using dlg As New OpenFileDialog
                            dlg.Multiselect = False
                            dlg.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                            dlg.CheckFileExists = True
                            dlg.SupportMultiDottedExtensions = True
                            dlg.ValidateNames = True
                            dlg.Title = SatResourceProxy.ResStr("Select data file for uploading")
                            AddHandler dlg.FileOk, AddressOf UploadDataFileConfirmed
                            dlg.ShowDialog()
                        End Using
                    End If

                Case "Hold"
                    ' Exits without holding in PreviewOnly, even if the command arrives by another
                    ' route than the button.
                    If _workingMode = JISource.PreviewOnly Then Exit Select
                    Dim ji As JI = CType(_List, JI)
                    'before holding, reset consolidated B process flag to 0 and sharing get bank amount from C account JI line
                    If _workingMode <> JISource.External_Data Then
                        ' External data skips this target check before holding.
                        ji.CheckTargetBeforeHolding()
                    End If
                    Me.Cursor = Cursors.WaitCursor
                    SendMsg(String.Format(SatResourceProxy.ResStr("JHeld"), ji.Hold))
                    'handle file
                    Dim Refs As List(Of String) = (From line As JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(Refs)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow

                ' The before-posting commands are not wrapped in their own catch, so an exception
                ' there stops the case before Post and the journal is not posted.
                Case "Post"
                    If _workingMode = JISource.PreviewOnly Then Exit Select
                    Dim ji As JI = CType(_List, JI)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    ' The returned journal number is used in the message and also passed to the
                    ' after-posting commands.
                    Dim _jno As Integer = ji.Post(False, False)
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), _jno))
                    'process resources after posting
                    RunCommandAfterPosting(_jno, cmd)
                    'handle file
                    Dim Refs As List(Of String) = (From line As JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(Refs)

                    Me.Close()
                    Me.Cursor = Cursors.Arrow

                ' Same sequence as Post, but uses PostRough, so the after-posting commands receive
                ' "PostRough" as PostTarget.
                Case "PostRough"
                    If _workingMode = JISource.PreviewOnly Then Exit Select
                    Dim ji As JI = CType(_List, JI)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    Dim _jno As Integer = ji.PostRough(False, False)
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), _jno))
                    'process resources after posting
                    RunCommandAfterPosting(_jno, cmd)

                    'handle file
                    Dim Refs As List(Of String) = (From line As JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(Refs)

                    Me.Close()
                    Me.Cursor = Cursors.Arrow

                ' Same sequence again with zPost. Neither the working mode nor RoughMode removes
                ' this command.
                Case "zPost"
                    If _workingMode = JISource.PreviewOnly Then Exit Select
                    Dim ji As JI = CType(_List, JI)
                    Me.Cursor = Cursors.WaitCursor

                    RunCommandBeforePosting()
                    Dim _jno As Integer = ji.zPost
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), _jno))
                    'process resources after posting
                    RunCommandAfterPosting(_jno, cmd)

                    'handle file
                    Dim Refs As List(Of String) = (From line As JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(Refs)

                    Me.Close()
                    Me.Cursor = Cursors.Arrow

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Additional Calls"
    ''' <summary>
    ''' Dashboard data takes precedence over a file name; only when neither is set does the base
    ''' refresh run.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        ' este necesar refacut datele la intrarea in editare a unui UI
        ' si DGV
        If _dashBoardData IsNot Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' _dashBoardData must be a DataTable for this cast to succeed.
                _List = JI.Import(CType(_dashBoardData, DataTable), False)
                BindBO()
                ' The result message reports the imported line count with the localised
                ' "DashBoard" as the source.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, JI).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor

                ' A name ending in xls or xlsx, such as "ledger.xlsx", goes to the Excel importer;
                ' any other name, such as "ledger.xml", goes to JI.Import.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = JI.ImportFromExcelFile(_IFileName, False)
                Else
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = JI.Import(_IFileName, False)
                End If
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' Runs only commands registered for the JILine type whose Status is 0 and whose CallingPoint
    ''' contains "BeforePosting", in the list's order.
    ''' </summary>
    Private Sub RunCommandBeforePosting()
        If _List Is Nothing Then Exit Sub
        Dim cmdList As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(GetType(JILine).ToString)
        For Each _cmd As CMDInfo In cmdList
            If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("BeforePosting") Then
                ProcessJI(_cmd)
            End If
        Next
    End Sub

    Private Sub ProcessJI(ByVal info As CMDInfo)
        If _List Is Nothing Then Exit Sub
        ' Converts the current lines into a table with an added JrnalNo column defaulting to 0,
        ' because no journal number exists before posting. The table name is the last segment of
        ' the list's type name.
        Dim table As DataTable = List2Table.CreateTable(CType(CType(_List, JI), IEnumerable), "")
        Dim _jcol As New DataColumn("JrnalNo")
        _jcol.DefaultValue = 0 'normal posting
        table.Columns.Add(_jcol)
        table.TableName = _List.GetType.ToString.Leaf
        Dim _ds As New List(Of DataTable)
        _ds.Add(table)
        Validate_UpdateBO(info, _ds, CType(_List, JI))
    End Sub

    ''' <summary>
    ''' Exceptions are only logged, so a failing follow-up command still lets the caller handle the
    ''' import file and close the form.
    ''' </summary>
    Private Sub RunCommandAfterPosting(ByVal _jno As Integer, ByVal postTarget As String)
        Try
            If _List Is Nothing Then Exit Sub
            Dim cmdList As CMDInfoList
            cmdList = CMDInfoList.GetCMDInfoListByObjType(GetType(JILine).ToString)
            For Each _cmd As CMDInfo In cmdList
                If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("AfterPosting") Then

                    ' The table is rebuilt for each matching command, and this time JrnalNo
                    ' defaults to the journal number just posted.
                    Dim table As DataTable = List2Table.CreateTable(CType(CType(_List, JI), IEnumerable), "")
                    Dim _jcol As New DataColumn("JrnalNo")
                    _jcol.DefaultValue = _jno 'default
                    table.Columns.Add(_jcol)
                    table.TableName = _List.GetType.ToString.Leaf
                    Dim _ds As New List(Of DataTable)
                    _ds.Add(table)

                    Dim parameters As New Dictionary(Of String, String)
                    parameters.Add("PostTarget", postTarget)
                    RunTemplateBaseCommand(_cmd, _ds, parameters, False)
                End If
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' AttachedToJournal is checked before RenameFile, so when both are set the file is attached
    ''' under "LDG" and not renamed. Deletion happens only when neither flag is set, and errors are
    ''' only logged.
    ''' </summary>
    Private Sub ProcessFileAfterImporting(ByVal Refs As List(Of String))
        'handle the file import
        Try
            Dim _lex As LEX = LEX.GetLEX
            If _lex.AttachedToJournal Then
                AttacheImportFileAfterSaving(Refs, "LDG")
            ElseIf _lex.RenameFile Then
                RenameImportFileAfterSaving()
            Else
                DeleteImportFileAfterSaving()
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same extension rule as RefreshUIPart and binds the result to the grid.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = JI.ImportFromExcelFile(_IFileName, False)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = JI.Import(_IFileName, False)
        End If
        BindBO()
        ' Appends to the incoming msg instead of replacing it, so a caller can collect results
        ' from several files. Each addition states the line count and the file name.
        msg = String.Concat(msg, String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, JI).Count, _IFileName))
    End Sub

#End Region
#End Region

End Class

End Namespace
