' A grid screen that fills a BO.LA.JI list with journal lines and then holds or posts them. The
' lines come from the command's arguments, from a dashboard DataTable, or from an Excel or XML
' file. The constructor chooses the list and the working mode. Load removes action bar commands
' for that mode and the RoughMode setting, then applies the column layout. RefreshUIPart and
' ReadFile replace _List from dashboard data or _IFileName and rebind it. RouteCommand dispatches
' the commands; posting runs the configured before and after commands, then attaches, renames or
' deletes the source file and closes the screen.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace LA
Partial Public Class JIUI
    Inherits UISheetDGV
#Region "Setting"
    ''' <summary>Where the lines come from, which decides the commands offered (JISource).</summary>
    Private _workingMode As BO.LA.JISource = BO.LA.JISource.External_Data
    ''' <summary>The import's name (the link's caption) in the title and the layout key.</summary>
    Private _customTitle As String = String.Empty
    ''' <summary>The data a dashboard or link command hands over, imported on refresh.</summary>
    Private _dashBoardData As Object
    ''' <summary>
    ''' Built once by the shared constructor and used by Load both to decorate the grid and, on the
    ''' fallback path, to arrange its columns.
    ''' </summary>
    Public Shared GridExCol_JI As GridExCol()

    ''' <summary>
    ''' A journal import made elsewhere comes as the arguments' object, wrapped with its source
    ''' (JIWrapper: depreciation, disposal, a link's import that is not valid) or as the JI itself;
    ''' any other object is data to import (a dashboard's table). Without one, a file is imported
    ''' into an empty journal import.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Assigned before the early return, so _List holds a BO.LA.JI even when no arguments or no
        ' BO object are passed.
        _List = BO.LA.JI.NewJI()
        ' Without arguments the caption stays empty, so IsolatedFileName falls back to
        ' "JournalImport" and the mode stays External_Data.
        If args Is Nothing Then Return
        _customTitle = args.Caption
        ' The wrapper is tested first, then a bare BO.LA.JI, and only then any other non-null
        ' object. That object is cast to DataTable only on refresh, so a non-table object fails
        ' there and is reported through SendMsg.
        If TypeOf args.BO Is JIWrapper Then
            _List = CType(args.BO, JIWrapper)._JI
            _workingMode = CType(args.BO, JIWrapper)._Source
        ElseIf TypeOf args.BO Is BO.LA.JI Then
            ' A bare list brings no source, so the mode stays External_Data and the import
            ' commands remain available.
            _List = args.BO
        ElseIf args.BO IsNot Nothing Then
            _dashBoardData = args.BO
        End If
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "JIUI"
    End Function
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JI")
        End Get
    End Property
    ''' <summary>
    ''' Used as the key for the saved grid layout in Load and for the PreviewList dialog, so each
    ''' caption keeps its own layout.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then Return _customTitle
            Return "JournalImport"
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' With no caption the title is just the localized "Journal Import". With caption X it
            ' becomes "Journal Import-X", with both parts passed through ResStr.
            If String.IsNullOrEmpty(_customTitle) Then Return SatResourceProxy.ResStr("Journal Import")
            Return String.Format("{0}-{1}", SatResourceProxy.ResStr("Journal Import"), SatResourceProxy.ResStr(_customTitle))
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If _List Is Nothing Then Return String.Empty
            Return String.Format(SatResourceProxy.ResStr("Posting to Ledger: {0}"), CType(_List, BO.LA.JI).LDG)
        End Get
    End Property
    ''' <summary>
    ''' Grants access to this screen unconditionally.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Runs once, before the first instance is created or GridExCol_JI is used, so the column list
    ''' is ready when Load applies it. ExtDescriptn1-6 and ExtDesc1-4 are created with _hide set to
    ''' True.
    ''' </summary>
    Shared Sub New()
        GridExCol_JI = {New GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count) _
                        , New GridExCol("Treference") _
                        , New GridExCol("Period") _
                        , New GridExCol("TransDate", String.Empty) _
                        , New GridExCol("DueDate", True) _
                        , New GridExCol("AccntCode", "CA") _
                        , New GridExCol("Descriptn", True) _
                        , New GridExCol("Debit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum) _
                        , New GridExCol("Credit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum) _
                        , New GridExCol("AccntCode", "CA") _
                        , New GridExCol("OtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum) _
                        , New GridExCol("ConvCode") _
                        , New GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None) _
                        , New GridExCol("ReportAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum) _
                        , New GridExCol("AnalT0", "T0", True) _
                        , New GridExCol("AnalT1", "T1", True) _
                        , New GridExCol("AnalT2", "T2", True) _
                        , New GridExCol("AnalT3", "T3", True) _
                        , New GridExCol("AnalT4", "T4", True) _
                        , New GridExCol("AnalT5", "T5", True) _
                        , New GridExCol("AnalT6", "T6", True) _
                        , New GridExCol("AnalT7", "T7", True) _
                        , New GridExCol("AnalT8", "T8", True) _
                        , New GridExCol("AnalT9", "T9", True) _
                        , New GridExCol("ExtDescriptn1", True) With {._hide = True} _
                        , New GridExCol("ExtDescriptn2", True) With {._hide = True} _
                        , New GridExCol("ExtDescriptn3", True) With {._hide = True} _
                        , New GridExCol("ExtDescriptn4", True) With {._hide = True} _
                        , New GridExCol("ExtDescriptn5", True) With {._hide = True} _
                        , New GridExCol("ExtDescriptn6", True) With {._hide = True} _
                        , New GridExCol("ExtDesc1", True) With {._hide = True} _
                        , New GridExCol("ExtDesc2", True) With {._hide = True} _
                        , New GridExCol("ExtDesc3", True) With {._hide = True} _
                        , New GridExCol("ExtDesc4", True) With {._hide = True} _
                        }
    End Sub
#End Region
#Region "Load & Release"
    ''' <summary>
    ''' Skipped in the designer, where no layout or action bar customization should run.
    ''' </summary>
    Private Sub JIUI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If DesignMode Then Return
        Try
            ' CustomizeAdditionalcmdButtons catches its own errors, so only a failure in loading
            ' or applying the saved layout leads to the fallback below.
            CustomizeAdditionalcmdButtons()
            DGVExtension.LoadLayout(Me.GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, JIUI.GridExCol_JI)
        Catch ex As Exception
            ' The fallback rebuilds the grid from GridExCol_JI alone: global properties, cleared
            ' filters, column arrangement, localization and then decoration. If this also fails,
            ' the error is only logged and loading carries on.
            Try
                DGVExtension.SetGridGlobalProperties(Me.GridEX1)
                DGVExtension.RemoveAllFilters(Me.GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, JIUI.GridExCol_JI)
                Localization.Localize(Me.GridEX1)
                DGVExtension.DecorateMeWithLayout(Me.GridEX1, JIUI.GridExCol_JI)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try

        ' Runs on both layout paths. Filters are removed again so that a filter kept in a saved
        ' layout never hides lines when the screen opens.
        DGVExtension.Decorate_LQ_EXT_Labels(Me.GridEX1)
        DGVExtension.RemoveAllFilters(Me.GridEX1)
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Two independent removals are applied: first by working mode, then by the RoughMode setting.
    ''' For example, Dispose_Assets with RoughMode "1" loses Hold, Import and Post, which leaves
    ''' PostRough. External_Data with "0" loses only PostRough.
    ''' </summary>
    Private Sub CustomizeAdditionalcmdButtons()
        Try
            Select Case _workingMode
                Case BO.LA.JISource.External_Data 'Having everything!!!
                Case (BO.LA.JISource.Dispose_Assets)
                    Me.ActionBar1.RemoveCommand("Hold")
                    Me.ActionBar1.RemoveCommand("Import")
                Case BO.LA.JISource.PreviewOnly, BO.LA.JISource.Preview_Allocation_Run
                    Me.ActionBar1.RemoveCommand("Hold")
                    Me.ActionBar1.RemoveCommand("Post")
                    Me.ActionBar1.RemoveCommand("PostRough")
                    Me.ActionBar1.RemoveCommand("Import")
                Case Else
                    Me.ActionBar1.RemoveCommand("Import")
            End Select
            ' The value is trimmed first. "0" or empty keeps only Post, "1" keeps only PostRough,
            ' and "2" or any other value keeps both. Errors go to SendMsg, and Load continues.
            Select Case BO.LA.LD.GetLD.RoughMode.Trim
                Case "0", String.Empty 'Full
                    Me.ActionBar1.RemoveCommand("PostRough")
                Case "1" 'RoughOnly
                    Me.ActionBar1.RemoveCommand("Post")
                Case "2" 'FullWithRough
            End Select
            Me.ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Each hold or post action checks the working mode itself, independent of which buttons Load
    ''' removed.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Lists the lines whose IsValid is False and shows them in a modal PreviewList
                    ' keyed by IsolatedFileName.
                    Dim l = CType(_List, BO.LA.JI).Where(Function(line As BO.LA.JILine) _
                                                        Not line.IsValid).ToList
                    Using frm As New PreviewList(l, IsolatedFileName)
                        frm.ShowDialog()
                    End Using
                Case "Escape"
                    ' Only in PreviewOnly mode does Escape close the screen directly; every other
                    ' mode leaves it to the base handling.
                    If _workingMode = BO.LA.JISource.PreviewOnly Then
                        Me.Close()
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                ' Matched here on purpose, so that Select does nothing and is never passed to the
                ' base handler.
                Case "Select"
                Case "ZView"
                    SendCmd("DTVIEWER", BO.LA.LedgerPosting.GetTemporaryTable)
                Case "ClearDown", "Clear"
                    BO.LA.LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))
                Case "TransferIn", "Import"
                    ' File import is allowed only for External_Data. The chosen file is handled by
                    ' UploadDataFileConfirmed, which is attached to FileOk before the dialog
                    ' opens.
                    If _workingMode <> BO.LA.JISource.External_Data Then Exit Select
                    Using dlg = New OpenFileDialog
                        dlg.Multiselect = False
                        dlg.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                        dlg.CheckFileExists = True
                        dlg.SupportMultiDottedExtensions = True
                        dlg.ValidateNames = True
                        dlg.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler dlg.FileOk, AddressOf UploadDataFileConfirmed
                        dlg.ShowDialog()
                    End Using
                Case "Hold"
                    If _workingMode = BO.LA.JISource.PreviewOnly Then Exit Select
                    Dim ji = CType(_List, BO.LA.JI)
                    ' For sources other than External_Data the target is checked first. An
                    ' exception from that check goes to the outer catch, so nothing is held and
                    ' the screen stays open.
                    If _workingMode <> BO.LA.JISource.External_Data Then ji.CheckTargetBeforeHolding()
                    Me.Cursor = Cursors.WaitCursor
                    SendMsg(String.Format(SatResourceProxy.ResStr("JHeld"), ji.Hold))
                    ' Collects the distinct Treference values of all lines for file handling.
                    ' Lines with A, A and B give ["A","B"]. The screen closes only after the file
                    ' has been handled.
                    Dim fns = (From line As BO.LA.JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(fns)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                ' Order: before-commands, Post, a message with the journal number, after-commands
                ' with that number, file handling, then close. If a before-command or Post throws,
                ' the outer catch shows the error and none of the later steps run.
                Case "Post"
                    If _workingMode = BO.LA.JISource.PreviewOnly Then Exit Select
                    Dim ji = CType(_List, BO.LA.JI)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    Dim joNo = ji.Post
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), joNo))
                    RunCommandAfterPosting(joNo, cmd)
                    Dim fns = (From line As BO.LA.JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(fns)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                ' Same sequence as Post, but calls PostRough and passes "PostRough" as the post
                ' target to the after-commands.
                Case "PostRough"
                    If _workingMode = BO.LA.JISource.PreviewOnly Then Exit Select
                    Dim ji = CType(_List, BO.LA.JI)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    Dim joNo = ji.PostRough
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), joNo))
                    RunCommandAfterPosting(joNo, cmd)
                    Dim fns = (From line As BO.LA.JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(fns)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                ' Same sequence again through zPost. Load never removes this command.
                Case "zPost"
                    If _workingMode = BO.LA.JISource.PreviewOnly Then Exit Select
                    Dim ji = CType(_List, BO.LA.JI)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    Dim joNo = ji.zPost
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), joNo))
                    RunCommandAfterPosting(joNo, cmd)
                    Dim fns = (From line As BO.LA.JILine In ji Select line.Treference).Distinct.ToList
                    ProcessFileAfterImporting(fns)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Resets the cursor on every path, including after an exception has been caught.
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Overrides Sub RefreshUIPart()
        ' Dashboard data takes precedence over a file name. Because _dashBoardData is never
        ' cleared, each refresh imports it again and replaces the current _List.
        If _dashBoardData IsNot Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                _List = BO.LA.JI.Import(CType(_dashBoardData, DataTable))
                Me.BindBO()
                ' The count comes from the freshly imported list, not from the previous one.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.LA.JI).Count, SatResourceProxy.ResStr("DashBoard")))

            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Matches the end of the name, so "a.xlsx" takes the Excel import, while "a.xml"
                ' or any other name goes to Import.
                If _IFileName.MatchesRegExp("xls$|xlsx$") Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.LA.JI.ImportFromExcelFile(_IFileName)
                Else
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.LA.JI.Import(_IFileName)
                End If
                Me.BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If

    End Sub
    ''' <summary>
    ''' Loads the command definitions registered under the JILine type name. Only those with Status
    ''' 0 whose CallingPoint contains "BeforePosting" run. Because the match is on a substring, a
    ''' calling point like "BeforePosting,AfterPosting" fires here and after posting. Errors are not
    ''' caught here and stop the post in RouteCommand.
    ''' </summary>
    Private Sub RunCommandBeforePosting()
        If _List Is Nothing Then Exit Sub

        Dim infoL = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.LA.JILine).ToString)
        For Each info As BO.CMDInfo In infoL
            If info.Status = 0 AndAlso info.CallingPoint.Contains("BeforePosting") Then
                ProcessJI(info)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Passes the lines as a single DataTable, named from the list's type name via Leaf, to
    ''' Validate_UpdateBO together with the list itself. JrnalNo defaults to 0 because no journal
    ''' number exists before posting.
    ''' </summary>
    Private Sub ProcessJI(ByVal info As BO.CMDInfo)
        If _List Is Nothing Then Exit Sub
        Dim t As DataTable = BO.List2Table.CreateTable(CType(_List, BO.LA.JI))
        Dim jno As New DataColumn("JrnalNo")
        jno.DefaultValue = 0
        t.Columns.Add(jno)
        t.TableName = CType(_List, Object).GetType.ToString.Leaf
        Dim tables = New List(Of DataTable)
        tables.Add(t)
        Validate_UpdateBO(info, tables, CType(_List, BO.LA.JI))
    End Sub
    ''' <summary>
    ''' Rebuilds the table for each matching command, with JrnalNo defaulting to the posted number.
    ''' For example, Post returning 1234 gives JrnalNo 1234 and PostTarget "Post". Errors are only
    ''' logged, so a failing after-command never stops the screen from closing after a successful
    ''' post.
    ''' </summary>
    Private Sub RunCommandAfterPosting(ByVal _jno As Integer, ByVal postTarget As String)
        Try
            If _List Is Nothing Then Exit Sub
            Dim infoL = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.LA.JILine).ToString)
            For Each info As BO.CMDInfo In infoL
                If info.Status = 0 AndAlso info.CallingPoint.Contains("AfterPosting") Then
                    Dim t As DataTable = BO.List2Table.CreateTable(CType(_List, BO.LA.JI))
                    Dim jno As New DataColumn("JrnalNo")
                    jno.DefaultValue = _jno
                    t.Columns.Add(jno)
                    t.TableName = CType(_List, Object).GetType.ToString.Leaf
                    Dim tables = New List(Of DataTable)
                    tables.Add(t)
                    Dim pd = New Dictionary(Of String, String)
                    pd.Add("PostTarget", postTarget)
                    RunTemplateBaseCommand(info, tables, pd)
                End If
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Exactly one action is taken, chosen from the BO.LA.LEX settings in order: attach the file
    ''' using the line references, else rename it, else delete it. Errors are only logged.
    ''' </summary>
    Private Sub ProcessFileAfterImporting(ByVal Refs As List(Of String))
        Try
            Dim lex = BO.LA.LEX.GetLEX
            If lex.AttachedToJournal Then
                AttacheImportFileAfterSaving(Refs, "LDG")
            ElseIf lex.RenameFile Then
                RenameImportFileAfterSaving()
            Else
                DeleteImportFileAfterSaving()
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same Excel-or-other choice as RefreshUIPart, but appends the result message, with
    ''' the line count and file name, to the ByRef msg. Exceptions are not caught here.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        If _IFileName.MatchesRegExp("xls$|xlsx$") Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.LA.JI.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.LA.JI.Import(_IFileName)
        End If
        Me.BindBO()
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.LA.JI).Count, _IFileName)
    End Sub
End Class
End Namespace
