Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports FlexCel.Core
Imports Csla
Imports velvatix.UsrMan
Imports System.Text.RegularExpressions

''' <summary>
''' UISheet that use a datagridview
''' </summary>
''' <remarks></remarks>
Public Class UISheetDGV
    Inherits cmdUIPart

    Private WithEvents cmsDGV As cmsDataGridView

    ''' <summary>The query the sheet shows, which the filter dialog edits.</summary>
    Protected _qd As BO.SQLBuilder.QD
    ''' <summary>The layout key where it is not the list's own.</summary>
    Protected _layoutCode As String = String.Empty
    ''' <summary>The document reference of the current row, told once as it changes.</summary>
    Private _currentReference As String = String.Empty
    Private _EnableDocLinkTracker As Boolean
    Private _commandInitialized As Boolean
    ''' <summary>Whether closing keeps the grid's layout; a reset or clear-down drops it.</summary>
    Private _SaveLayoutOnClose As Boolean = True

#Region "vars"
    '---------------------------------------------------

    Protected WithEvents miniQueryEditor As New Button

#End Region
    '---------------------------------------------------
    Protected WithEvents _List As BO.IQueryWorkSheet

#Region "Overrides"
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' The title and image are both keyed by the leaf of the list's full name.
            Return SatResourceProxy.ResStr(_List.myFullName.Leaf)
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg(_List.myFullName.Leaf, False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Layout key precedence is the explicit layout code, then the list's own file name, then the
    ''' list's type name.
    ''' </summary>
    Public Overridable ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_layoutCode) Then Return _layoutCode
            If String.IsNullOrEmpty(_List.IsolatedFileName) Then Return _List.GetType().ToString
            Return _List.IsolatedFileName
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return Permission.isPermited(SecurityKey)
    End Function

#End Region

#Region "Events"
    '-----------------------------------------
    '
    '-----------------------------------------
    Private Sub UISheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then

            ' A non-empty SecurityKey replaces the list's full name as the action bar's identity.
            If String.IsNullOrEmpty(SecurityKey) AndAlso _List IsNot Nothing Then
                ActionBar1.BOFullName = _List.myFullName()
            Else
                ActionBar1.BOFullName = SecurityKey
            End If
            GridEX1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2

            _EnableDocLinkTracker = Helper.Context.velvatixContext.EnableDocLinkTracker

            '----------------------------------------------
            ' dgv context menu
            '----------------------------------------------
            cmsDGV = New cmsDataGridView
            cmsDGV.TargetDGV = GridEX1

#Region "/// miscs"
            GridEX1.BorderStyle = BorderStyle.None
            Panel1.BackColor = Color.White
            Panel1.Padding = New Padding(0)
            ActionBar1.BackColor = Color.Transparent
#End Region

            If _List Is Nothing Then
                SendMsg(SatResourceProxy.ResStr("NoDataFound"))
            Else

                QueryWorkSheetBindingSource.DataSource = _List

                DGVExtension.RetrieveStructure(GridEX1)

                SetGridGlobalProperties(GridEX1)

                'everything should be crystal clear now ...
                ActionBar1.Cmds = _List.myCommands
                ActionBar1.MakeupMyButtons()
            End If
            ' The grid is forced read-only after every load; only Amend makes it editable.
            GridEX1.ReadOnly = True
            Localization.Localize(ActionBar1)
            Localization.Localize(GridEX1)

        End If

        With miniQueryEditor
            .Name = "QueryEditor"
            .Visible = False
            miniQueryEditor.Image = velvatixRes.ResImg("miniSettings", False, Nothing)
            .ImageAlign = ContentAlignment.MiddleLeft
            .TextImageRelation = TextImageRelation.ImageBeforeText
            .TextAlign = ContentAlignment.MiddleLeft
        End With
        ' Inserted at position 0 so it is the first special button. It is shown only when a query
        ' definition exists.
        _specButtons.insert(0, miniQueryEditor)
        If _qd IsNot Nothing Then
            miniQueryEditor.Visible = True
        End If
        ' Record navigation and query buttons are hidden for this sheet.
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnQuery.Visible = False
    End Sub

    ''' <summary>
    ''' Route Commands
    ''' </summary>
    ''' <param name="cmd">Command Name</param>
    ''' <remarks></remarks>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        If DesignMode Then Return

        Try

            '-----------------------------------------------------------------------------------------------
            ' User Defined Commands 
            '-----------------------------------------------------------------------------------------------

            If cmd.StartsWith("cmd_") Then
                ' User Defined command 
                ' 1. get checked rows
                Dim ObjectsList As New List(Of Object)
                ' Checked rows take precedence; the current row is used only when nothing is
                ' checked. Commands are looked up by the type of the first collected object, so a
                ' mixed selection gets the commands of the first row's type.
                For Each r As DataGridViewRow In GridEX1.GetCheckedRows
                    If r.DataRow IsNot Nothing Then
                        ObjectsList.Add(r.DataRow)
                    End If
                Next
                ' Maybe User does not use the Check box 
                ' So we check whether Object list is empty or not, and if it is empty, add the current row
                If ObjectsList.Count = 0 AndAlso GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
                    ObjectsList.Add(GridEX1.CurrentRow.DataRow)
                End If
                ' If we manage to add at least 1 record then 
                If ObjectsList.Count > 0 Then
                    ' Get the list of all user defined commands for this type 
                    Dim cl As List(Of CMDInfo) = CMDInfoList.GetCMDInfoListByObjType(CType(ObjectsList.Item(0), Object).GetType().ToClassSchemaName()) _
                                                 .Where(Function(_cmd As CMDInfo) Not _cmd.IsSuspended).ToList
                    ' if there are user defined commands defined for this type 
                    If cl.Count > 0 Then
                        ' Then, get command name by remove prefix "cmd_"
                        Dim SCmd As String = Regex.Replace(cmd, "^cmd_", String.Empty)
                        ' If there is no command, quit
                        If String.IsNullOrEmpty(SCmd) Then Exit Try
                        ' Search for corresponding command 
                        For Each ci As CMDInfo In cl
                            ' if found 
                            If ci.ButtonName = SCmd Then
                                'by default , the command will raise an error if it is Closed or Suspended
                                If ci.Status = CMDInfoStatus.Closed Then
                                    SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                                    Exit For
                                End If
                                ' Suspended commands were already filtered out of cl by
                                ' IsSuspended; this is a second gate on Status. Either Exit For
                                ' stops the search without running anything.
                                If ci.Status = CMDInfoStatus.Suspended Then
                                    SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                                    Exit For
                                End If

                                '----------------------------------------------------
                                ' Then launch running 
                                '----------------------------------------------------
                                RunUserDefinedCommand(ci, ObjectsList)
                                '---------------------------
                                ' Do you need to refresh ?
                                '---------------------------
                                If ci.RefreshAfterRunning Then
                                    RefreshUIPart()
                                End If
                                Exit For    ' and quit loop 
                            End If
                        Next
                    Else
                        ' Reached only when the type has no non-suspended command. A button name
                        ' that matches none of the listed commands ends the loop with no message.
                        SendMsg(SatResourceProxy.ResStr("No command defined for selected record"))
                    End If
                Else
                    SendMsg(SatResourceProxy.ResStr("Please select row before launching the command"))
                End If

                ' Exit Try skips the standard commands below but still reaches the cursor reset
                ' after the Try.
                Exit Try ' That's it, do not continue ...
            End If

            '-----------------------------------------------------------------------------------------------
            ' System defined standard commands 
            '-----------------------------------------------------------------------------------------------
            Select Case cmd

                Case "Command"
                    ' Put a list of commands to be filtered upon and pass it 
                    ' to a value selector 
                    ' Only the row with the info is necessary, but we enable the use to select multiple rows
                    ' so that common commands can be launched onto many objects at once ...
                    Dim ObjectsList As New List(Of Object)
                    For Each r As DataGridViewRow In GridEX1.GetCheckedRows
                        If r.DataRow IsNot Nothing Then
                            ObjectsList.Add(r.DataRow)
                        End If
                    Next
                    ' Maybe User does not use the Check box 
                    ' So we check whether Object list is empty or not, and if it is empty, add the current row
                    If ObjectsList.Count = 0 AndAlso GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
                        ObjectsList.Add(GridEX1.CurrentRow.DataRow)
                    End If
                    ' If we manage to add at least 1 record then 
                    If ObjectsList.Count > 0 Then
                        ' Unlike the cmd_ path, suspended commands are not filtered here.
                        ' DialogClosed checks the status after the user picks one.
                        Dim cl As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(CType(ObjectsList.Item(0), Object).GetType().ToClassSchemaName())
                        ' The selector is named after cmd ("Command"), which DialogClosed matches
                        ' on, and carries ObjectsList back as its attached data.
                        If cl.Count > 0 Then
                            ' open dialog to allow user to select command 
                            ValueSelector.SelectValue(cl, Me, SatResourceProxy.ResStr("Please select command"), cmd, ObjectsList, Nothing, "")
                        Else
                            SendMsg(SatResourceProxy.ResStr("No command defined for selected record"))
                        End If
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please select row before launching the command"))
                    End If


                Case "ReportAudit"
                    Dim myDSs As List(Of DataTable) = Nothing
                    Dim OutputRep As String = String.Empty
                    If TypeOf _List Is IList AndAlso DirectCast(_List, IList).Count > 0 Then
                        Dim o = DirectCast(_List, IList)(0)
                        OutputRep = String.Format("AuditReport_{0}", o.GetType().ToString)
                        ' The wait cursor is cleared by the Arrow reset at the end of
                        ' RouteCommand, including when an exception is caught.
                        Me.Cursor = Cursors.WaitCursor
                        myDSs = ALOGInfoList.GetLogForCategory(o.GetType().ToString).GetMyReportDataset()
                        ' More than one table is required; a single table is reported as no audit
                        ' data. An empty list or a list that is not an IList does nothing at all.
                        If myDSs.Count > 1 Then
                            Dim File As String = FlexelReporter.CreateReport(myDSs, OutputRep, Nothing)
                            Process_Start(File)
                            SendMsg(SatResourceProxy.ResStr("Audit data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), OutputRep)
                        Else
                            SendMsg(SatResourceProxy.ResStr("No audit data found"))
                        End If
                    End If

                ' Empty cases consume these commands so they never reach MyBase.RouteCommand.
                Case "Reset"

                Case "ClearDown"
                    ' Added to ensure that Reset layout works properly 
                    ' You need to add the ClearDown button to X(*)Card ...

                Case "Exit", "Close"
                    Me.Close()
                    '----------------------------------------------------------------------
                    ' Unlocking worksheet to ensure nobody else can get a lock after that
                    '----------------------------------------------------------------------
                    _List.UnlockAll()

                Case "NoFilter"

                Case "cmnSaveLayout"
                    DGVExtension.SaveLayout(GridEX1, IsolatedFileName)

                Case "cmnResetLayout"
                    DGVExtension.ResetLayout(GridEX1, IsolatedFileName)
                    ' Clears the save-on-close flag after the reset.
                    _SaveLayoutOnClose = False

                Case "Print"

                Case "Refresh"
                    RefreshUIPart()

                Case "Amend", "AmendDetails"
                    ' delay for Amend_Details
                    GridEX1.UISheetDGV_Amend()
                    ' The stage is set after the grid switches to amend mode.
                    _uiStage = PartStages.Amend

                Case "Document"
                    If _List Is Nothing Then Exit Select
                    If GridEX1.CurrentRow Is Nothing Then Exit Select
                    If GridEX1.CurrentRow.DataBoundItem Is Nothing Then Exit Select
                    Dim obbi = GridEX1.CurrentRow.DataBoundItem
                    If TypeOf obbi Is IDocLink Then
                        Dim pa As DM.DQ_ParamsBag = New DM.DQ_ParamsBag With {.Reference = DirectCast(obbi, IDocLink).Get_DOL_Reference(), .TransType = DirectCast(obbi, IDocLink).Get_TransType()}
                        ' An empty reference produces a message instead of a DQUI command.
                        If Not String.IsNullOrEmpty(pa.Reference) Then
                            SendCmd("DQUI", pa)
                        Else
                            SendMsg(SatResourceProxy.ResStr("Document Link Reference is empty"))
                        End If
                    End If

                Case "Select"

                Case "PostRevision", "Post"
                    Try
                        WaitMsg(SatResourceProxy.ResStr("PROCESS_POSTING"))
                        ' The inner Try shows a posting error and skips the refresh. Execution
                        ' then continues to the cursor reset.
                        Dim ExCount As Integer = CInt(_List.PostRevision(False))
                        SendMsg(SatResourceProxy.ResStr("Result_PostRevision") & CStr(ExCount) & "- records")
                        RefreshUIPart()
                    Catch ex As Exception
                        SendMsg(ex)
                    End Try

                Case "Escape"
                    ' CancelEdit applies only when the list is a CSLA BusinessBase; UIReset runs
                    ' either way.
                    If TypeOf _List Is CSLA.Core.BusinessBase Then
                        CType(_List, CSLA.Core.BusinessBase).CancelEdit()
                    End If
                    UIReset()

                ' miniQueryEditor.Name is set to "QueryEditor" at load, so the button click and
                ' "DesignQuery" share this path. DesignQuery runs before the dialog is built, so
                ' overrides can change _qd first.
                Case miniQueryEditor.Name, "DesignQuery"
                    If _qd Is Nothing Then Exit Sub
                    DesignQuery()
                    Dim fDialog As New QueryFilterDialog(_qd)
                    fDialog._securityKey = SecurityKey
                    AddHandler fDialog.FormClosing, AddressOf DialogClosed
                    fDialog.ShowDialog()

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' This runs after every path that reaches the end of the method, including caught
        ' exceptions.
        Me.Cursor = Cursors.Arrow

    End Sub

#Region "INIT"
    ''' <summary>
    ''' Bind BO to UI
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub BindBO()

        Try

            _specButtons.ExtendedDesc.Text = ExtendedDescriptn

            With QueryWorkSheetBindingSource
                ' Binding stays suspended until the new list, with any total line, is attached.
                .SuspendBinding()   ' Refresh UI from BO is much faster than bindings
                _List.UnlockAll()
                ' AutoGenerateColumns is turned off only when columns already exist. The first
                ' bind still generates them.
                If GridEX1.Columns.Count > 0 Then
                    '-------------------------------------------------------------------------------------------------
                    '
                    ' Datasource rebinding forces the application to re-create ALL columns (and later on cells)
                    ' That's perfectly normal and should work but there are several occasions where you would prefer
                    ' To keep rows and columns defined already (front-end optimisation, selection preservation, ... )
                    '
                    '   1) set AutoGenerateColumns:=False
                    '   2) Rebind Datasource to DGV => now, GridEX1.Rows.Count is zero
                    '   3) Check whether columns are already there and re-bind cell by cell using Statndard front-end technique:
                    '       = Datasource manipulation in your UI class
                    '       = cells population using SendCmd and SendParam (avoid dealing directly with cells in DGV)
                    '       = front-end processing using RouteCommand and cell processing (UpdateCMD)
                    '
                    '--------------------------------------------------------------------------------------------------
                    GridEX1.AutoGenerateColumns = False
                End If
                '-------------------------------------------------------------------------------------------

                .DataSource = Nothing

                ' manage total lines
                _List = AddTotal(_List)

                ' AddTotal has already appended the total line, so it is bound as an ordinary row.
                .DataSource = _List
                .ResumeBinding()

                ' This must follow binding because it reads the first item of the new _List.
                Me.AddUserDefinedCommands()

            End With

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This Sub will Add User defined commands 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddUserDefinedCommands()
        ' The flag is set only after a non-empty list has been seen, so binding an empty list
        ' leaves this to be retried on the next bind.
        If _commandInitialized Then Exit Sub
        '----------------------------------------------------------------
        ' 1. get user defined commands for first Object of the list
        ' I must scan the whole list to prevent the case when the first object does not have defined commands 
        '  
        '----------------------------------------------------------------
        If Not _List Is Nothing AndAlso TypeOf _List Is IList AndAlso DirectCast(_List, IList).Count > 0 Then
            Dim o = DirectCast(_List, IList)(0)
            ' Commands are looked up by the type of the first item only, so every row is assumed
            ' to share that type.
            Dim AllCommands As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(CType(o, Object).GetType().ToClassSchemaName)
            Dim clcmd As List(Of CMDInfo) = AllCommands.Where(Function(cmd As CMDInfo) Not String.IsNullOrEmpty(cmd.ButtonName)).ToList()
            Dim ExistingCommands = ActionBar1.Cmds.ToList()
            '---------------------------------------------------------------------------------------
            ' 2. add user defined commands to the list of commands to be additionally created 
            '---------------------------------------------------------------------------------------
            If clcmd.Count > 0 Then
                For Each c As CMDInfo In clcmd
                    Dim s As String = String.Format("cmd_{0}", c.ButtonName)
                    ' Duplicate button names collapse to one cmd_ entry, and names already in Cmds
                    ' are not added again.
                    If Not ExistingCommands.Contains(s) Then ExistingCommands.Add(s)
                Next
            End If
            '---------------------------------------------------------------------------------------------------------------
            ' if the object has not underfined command, add the usual "Command" button 
            '---------------------------------------------------------------------------------------------------------------
            If clcmd.Count < AllCommands.Count Then
                ' The generic Command button is added only when at least one command for the type
                ' has no ButtonName, since those commands are reachable only through the selector.
                ' For example, 5 commands with 3 button names give 3 cmd_ buttons plus Command.
                ExistingCommands.Add("Command")
            End If
            '---------------------------------------------------------------------------------------
            ' 3. Re-create action bar 
            '---------------------------------------------------------------------------------------
            ActionBar1.Cmds = ExistingCommands.ToArray
            ActionBar1.MakeupMyButtons()

            _commandInitialized = True  ' I want to perform this stuffs only one single time 
        End If

    End Sub


    ''' <summary>
    ''' This one add a specific line to summerize totals 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function AddTotal(ByVal thelist As IQueryWorkSheet) As IQueryWorkSheet

        ' Only LQList and IAList get a total line. The same instance is returned after it is
        ' changed in place.
        If TypeOf thelist Is BO.LA.LQList Then
            Dim lql As BO.LA.LQList = thelist
            lql.AddTotalLine()
            Return lql

        ElseIf TypeOf thelist Is BO.PI.IAList Then
            Dim lql As BO.PI.IAList = thelist
            lql.AddTotalLine()
            Return lql

        Else
            Return thelist
        End If

    End Function

    ''' <summary>
    ''' Reset
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub UIReset()

        GridEX1.UISheetDGV_Reset()
        _uiStage = PartStages.Reset

        ' The query editor button comes back after a reset whenever a query definition exists.
        If _qd IsNot Nothing Then miniQueryEditor.Visible = True

        ActionBar1.FocusActionBox(False)
        ' The user vocabulary is keyed by this sheet's id.
        Localization.ApplyUserVocabulary(GridEX1, GetIdValue().ToString)

    End Sub

#End Region

#End Region

#Region "Generic UI Procedures"

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case e.KeyChar
            ' These are codes 38 and 40, the Up and Down arrow keys. When the action box has focus
            ' they move focus to the grid instead of the base handling.
            Case "&"c, "("c
                If ActionBar1.ActionBoxInFocus() Then
                    GridEX1.Focus()
                End If
            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

#End Region

#Region "UI Stuffs"
    '----------------------------------------------------------------
    ' Procedure works in association with F5 Processing 
    '----------------------------------------------------------------
    Protected Overridable Sub GridEX1_KeyDown(ByVal sender As Object _
                                              , ByVal e As KeyPressEventArgs _
                                              ) Handles GridEX1.KeyPress
        Try
            ' The F5 value picker works only on an editable grid. A read-only grid only maps F2 to
            ' the extended description.
            If Not GridEX1.ReadOnly Then
                Select Case e.KeyChar
                    ' KeyChar carries the key code here: 't' is 116 (F5) and 'q' is 113 (F2).
                    Case "t"c   'F5
#Region "// Selects a value for a given column. This can only happen when the BO is in memory ... way beyond DB filters ..."
                        If GridEX1.CurrentCell Is Nothing Then Exit Sub
                        If GridEX1.Columns(GridEX1.CurrentCell.ColumnIndex).ReadOnly Then Exit Sub
                        If GridEX1.CurrentRow Is Nothing Then Exit Sub
                        If GridEX1.CurrentRow.DataBoundItem Is Nothing Then Exit Sub
                        Dim ColumnName As String
                        Dim onCell As DataGridViewCell
                        ColumnName = GridEX1.Columns(GridEX1.CurrentCell.ColumnIndex).Name
                        onCell = GridEX1.CurrentCell
                        ' The match is a case-insensitive substring of the column name, and DATE
                        ' is tested before DESCRIPTN.
                        If ColumnName.ToUpper.Contains("DATE") Then
                            DateSelector.SelectValue(onCell)
                        ElseIf ColumnName.ToUpper.Contains("DESCRIPTN") Then
                            RouteCommand("ExtendedDescriptn")
                        Else
                            ' The selector is named "GridF5" and carries the cell. DialogClosed
                            ' writes the chosen Code into that cell on OK.
                            ValueSelector.SelectValue(LinkSources.GetSourceCodeByKey(ColumnName), _
                            Me, _
                            SatResourceProxy.ResStr("Please select") & SatResourceProxy.ResStr(ColumnName), "GridF5", onCell, Nothing, "")
                        End If
                        Exit Sub
#End Region
                End Select
            Else
                Select Case e.KeyChar
                    Case "q"c   'F2
                        'issue 7054 : we do not read a description by cell in a sheet 
                        RouteCommand("ExtendedDescriptn")
                        Exit Sub
                End Select
            End If

        Catch ex As Exception
            ' Key-handling errors are only logged, never shown to the user.
            TextLogger.Log(ex)
        End Try

    End Sub


    Private Sub GridEX1_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles GridEX1.CellFormatting
        Me.CellFormatting(sender, e)
    End Sub

    Protected Overridable Sub CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)

    End Sub

    Protected Overridable Sub RowCheckHandler(ByVal r As DataGridViewRow)

    End Sub

    ' issue 10395 ==> New implementation of doc link 
    Protected Overridable Sub GridEX1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.SelectionChanged
        If _EnableDocLinkTracker AndAlso Not GridEX1 Is Nothing Then

            If GridEX1.CurrentRow Is Nothing Then Exit Sub
            If GridEX1.CurrentRow.DataBoundItem Is Nothing Then Exit Sub
            Dim ob = GridEX1.CurrentRow.DataBoundItem
            Dim DocLinkReference As String = String.Empty
            If TypeOf ob Is IDocLink Then
                DocLinkReference = DirectCast(ob, IDocLink).Get_DOL_Reference
            End If
            ' The count is queried and the message sent only when the reference changes.
            ' Consecutive rows without IDocLink share the empty reference, so only the first one
            ' reports.
            If Not _currentReference.Equals(DocLinkReference) Then
                _currentReference = DocLinkReference
                Dim Ndol As Integer = BO.DM.DOLs.GetNumberOfDOLs_ByReference(_currentReference)
                If Ndol = 0 Then
                    SendMsg(String.Format(SatResourceProxy.ResStr("{0} has no document attached yet"), _currentReference))
                Else
                    SendMsg(String.Format(SatResourceProxy.ResStr("There are {0} document(s) attached to {1}"), Ndol, _currentReference))
                End If
            End If
        End If
    End Sub

    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        Dim sfull As String = String.Empty
        If Not _List Is Nothing Then
            ' A short command that the list maps to a full command is routed here. Anything
            ' unmapped is sent on as it was typed.
            sfull = _List.CommandOf(Shortcommand)
        End If
        If String.IsNullOrEmpty(sfull) Then
            SendCmd(Shortcommand)
        Else
            RouteCommand(sfull)
        End If
    End Sub

    Private Sub ActionBar1_ActionBarCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        RouteCommand(cmd)
    End Sub

    Private Sub GridEX1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.DoubleClick
        If Not _List Is Nothing Then
            If GridEX1.CurrentRow Is Nothing Then Exit Sub
            ' "Select" is an empty case in this class's RouteCommand, so a double-click does
            ' nothing unless a derived class handles it.
            RouteCommand("Select")
        End If
    End Sub


    Private Sub CmsGridEx1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String)
        ' RouteCommand manipulates _listSendChange ...
        ' So I make this 4 "context-menu-selected" events not to see _listSendChange
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
            Case Else
                SendCmd(cmd, sender.ToString)
        End Select
    End Sub

    Private Sub cmsDGV_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles cmsDGV.MenuItemSelected
        RouteCommand(cmd)
    End Sub

    Private Sub GridEX1_DataError(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles GridEX1.DataError
        ConfirmDialog.ShowError(e.Exception)
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub

        Try

            If TypeOf Sender Is QueryFilterDialog Then
                Dim qfd As QueryFilterDialog = Sender
                ' On OK the edited query replaces _qd and the sheet refreshes. Cancel leaves _qd
                ' unchanged and does not call the base.
                If qfd.DialogResult = DialogResult.OK Then
                    _qd = qfd._QD
                    RefreshUIPart()
                    Exit Sub
                End If

            ElseIf TypeOf Sender Is ValueSelector Then

                Dim vs As ValueSelector = Sender
                Select Case vs.Name
                    Case "GridF5"

                        ' Cancel leaves the cell untouched.
                        If vs.DialogResult = DialogResult.OK Then
                            Dim s As String = vs.Code
                            Dim onCell As DataGridViewCell = vs.GetAttachedData
                            onCell.Value = s
                            Exit Sub
                        End If

                    Case "Command"
                        If vs.DialogResult = DialogResult.OK Then

                            Dim ccmd As String = vs.ReturnID
                            ' This is the ObjectsList attached by the "Command" case of
                            ' RouteCommand.
                            Dim objl As List(Of Object) = vs.GetAttachedData()
                            If Not String.IsNullOrEmpty(ccmd) Then
                                Dim cmdinfo As CMDInfo = CMDInfoList.GetCMDInfoByID(ccmd)
                                'by default , the command will raise an error if it is Closed or Suspended
                                If cmdinfo.Status = CMDInfoStatus.Closed Then
                                    SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                                ElseIf cmdinfo.Status = CMDInfoStatus.Suspended Then
                                    SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                                Else
                                    ' then, launch running
                                    RunUserDefinedCommand(cmdinfo, objl)
                                    If cmdinfo.RefreshAfterRunning Then
                                        RefreshUIPart()
                                    End If
                                End If
                            End If
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                ' Named selectors handled above do not fall through to the base handler.
                Exit Sub
            Else : MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub GridEX1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.Validated

    End Sub

    Private Sub ShowSelectionChangeStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.SelectionChanged
        ShowSelectionMsg()
    End Sub

    ''' <summary>
    ''' Typed numeric values are converted directly, and anything else is summed only if its text
    ''' parses as a Decimal. For example, cells 10.5, "abc" and 4 give 14.5. The format shows at
    ''' most two decimals with group separators, so 1234.567 shows as "1,234.57".
    ''' </summary>
    Protected Overridable Sub ShowSelectionMsg()
        '
        ' should be overridden by descendant classes 
        ' to customize features and make messages useful 
        '

        Dim SumOfSelection As Decimal
        For Each dgvrc As DataGridViewCell In GridEX1.SelectedCells
            If dgvrc.Value IsNot Nothing Then
                If dgvrc.ValueType.ToString.MatchesRegExp("Decimal|Float|Integer", True) Then
                    SumOfSelection += CDec(dgvrc.Value)
                Else
                    Dim v As Decimal = Nothing
                    If Decimal.TryParse(dgvrc.Value.ToString, v) Then
                        SumOfSelection += v
                    End If
                End If
            End If
        Next
        SendMsg("Total of selected cells : {0:#,##0.##}", SumOfSelection)
    End Sub

#End Region

#Region "Design Query Options etc. -----"

    Protected Overridable Sub DesignQuery()

    End Sub

    Protected Overridable Function Get_Key_Of_Saved_QD() As String
        ' The key is the user code and the id joined by an underscore, for example "U01_42". It is
        ' per user and per sheet.
        Return String.Format("{0}_{1}", Helper.Context.velvatixContext.CurrentUserCode, GetIdValue.ToString)
    End Function

    ''' <summary>
    ''' Ssitch between critical and non critical filters 
    ''' in order to correctly re-load the filter 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub SwapNonCriticalFilter()
        ' Nothing changes unless both a saved query and a current query exist.
        Dim _sqd As SQLBuilder.QD = SQLBuilder.QDFactory.Load_Query(Get_Key_Of_Saved_QD)
        If Not _sqd Is Nothing AndAlso Not _qd Is Nothing Then
            '
            ' Remove all non-critical filters 
            ' Actually, that's what I do NOT want to do almost all times 
            '
            _qd.RemoveNoncriticalFilters()
            '
            ' then put back filters which are saved by user 
            ' and nom-critical 
            '
            Dim lf As List(Of SQLBuilder.Field) = _sqd.Filters.Where(Function(_f As SQLBuilder.Field) _f._IsFixFilter = False AndAlso _f._forcedAND = False).ToList
            ' Saved filters that are fixed or forced-AND are not copied back; only the user's
            ' non-critical filters return.
            For Each f As SQLBuilder.Field In lf
                _qd.AddFilter(f)
            Next
        End If
    End Sub

    Protected Overridable Sub SaveUserQuery()
        ' The query is stored as compressed XML under the same key that SwapNonCriticalFilter
        ' loads with. Nothing is saved when there is no query or the id is empty.
        If Not _qd Is Nothing AndAlso Not String.IsNullOrEmpty(GetIdValue().ToString) Then
            ' Save user query 
            Dim skey As String = Get_Key_Of_Saved_QD()

            Dim repo As New BO.RFMSCRepository
            repo.SaveToRepository(skey, Compressor.Compress(_qd.ToXElement("", "").ToString), False)
        End If
    End Sub


#End Region


    ''' <summary>
    ''' With no current row this raises the business-rule stop. The Nothing return is reached only
    ''' if that call returns.
    ''' </summary>
    Protected Overridable Function GetCurrentDataItem(Of T)() As T
        If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
            Return CType(GridEX1.CurrentRow.DataRow, T)
        Else
            ExceptionThower.BusinessRuleStop("Please select a line to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Checked rows come first and the current row is the fallback, so when this returns the list
    ''' is never empty.
    ''' </summary>
    Protected Function GetSelectedDataItems(Of T)() As List(Of T)
        Dim res As New List(Of T)
        For Each r As DataGridViewRow In GridEX1.GetCheckedRows
            If r IsNot Nothing AndAlso r.DataRow IsNot Nothing Then
                res.Add(CType(r.DataRow, T))
            End If
        Next
        If res.Count = 0 Then
            res.Add(Me.GetCurrentDataItem(Of T)())
        End If
        Return res
    End Function

End Class   ' - End of Class UISheetDGV --------------------------------------------------------
