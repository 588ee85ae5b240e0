' Shows the rows of one user-defined table, picked by its code, in an editable grid and turns
' action-bar, menu, key and dialog events into load, edit, delete, import and export work. The
' constructor stores the code, Load registers commands and calls LoadExtData, which fetches a
' DataTable, binds it and applies a saved or computed grid layout. Grid edits reach the
' DataTable's RowChanged handler, which saves each added or changed row as a UTE object. Every
' dialog opened here returns through DialogClosed, which dispatches on the dialog's type and Name.
' Uploaded files and external data pass through a preview dialog before Import_Asked saves them
' row by row; _utdCode, the cached _info, _data, importingTable and _IFileName are the state these
' steps share.
Imports System.Collections.Generic
Imports velvatix.Helper
Imports velvatix.Helper.SatResourceProxy
Imports velvatix.UI.DGVExtension
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.UsrMan
Imports velvatix.BO.TM
Imports FileDirectory = velvatix.Helper.FileRepository
Imports System.ComponentModel
Imports velvatix.UI.ControlExtensions
Imports Csla
Imports Csla.DataPortalSelect

Namespace TM
Partial Public Class UTEUI
    Inherits velvatix.UI.UIPart

#Region "Suplimenal"

    ''' <summary>
    ''' Code of the table on screen; the literal "_#UTD#_" means no table is chosen yet, and Load
    ''' and RefreshUIPart test for it.
    ''' </summary>
    Private _utdCode As String
    ''' <summary>
    ''' Cached metadata for _utdCode; read it only through CurrentUtdInfo so it is reloaded when the
    ''' code changes.
    ''' </summary>
    Private _info As UTDInfo
    ''' <summary>Whether closing keeps the grid's layout; a layout reset drops it.</summary>
    Private _SaveLayoutOnClose As Boolean = True

    ''' <summary>The entries of the user table the id names; without one the screen asks for a table.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The key is the UTE type's full name; it becomes the action bar's BOFullName and the
        ' prefix of the "<key>.Delete" permission checked in UIAmend.
        SecurityKey = GetType(UTE).ToString
        _utdCode = "_#UTD#_"
        ' Only a non-empty ID replaces the placeholder, trimmed first, so an ID of " ABC " opens
        ' table "ABC".
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _utdCode = args.ID.Trim
    End Sub

    ''' <summary>
    ''' Fetches the metadata again whenever the cache is empty or belongs to another code, e.g.
    ''' after the table picker sets a new _utdCode, so callers never work with the previous table's
    ''' fields.
    ''' </summary>
    Private Function CurrentUtdInfo() As UTDInfo
        If _info Is Nothing OrElse _info.UtdCode <> _utdCode Then
            _info = UTDInfoList.GetUTDInfo(_utdCode)
        End If
        Return _info
    End Function

    ''' <summary>
    ''' Declared WithEvents so _data_RowChanged handles its row changes; assigning a new table in
    ''' LoadExtData or Reload moves the handler to that table.
    ''' </summary>
    Private WithEvents _data As DataTable

    Public Overrides Function GetIdValue() As Object
        Return "UTEUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("User Table Entry")
        End Get
    End Property
    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("Utd", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' One layout file per table, e.g. "UserTable_ABC" for code "ABC"; loading, saving and
    ''' resetting the layout all use this name.
    ''' </summary>
    Public ReadOnly Property IsolatedFileName As String
        Get
            Return "UserTable_" & _utdCode
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Builds one column descriptor per field of the current table, taking the caption from the
    ''' field and shading primary-key columns light yellow; LoadExtData uses it to decorate and, on
    ''' fallback, arrange the grid's columns.
    ''' </summary>
    Private Function GetColSet() As List(Of GridExCol)
        Dim ColSet As New List(Of GridExCol)
        Dim Field As UserTableField
        Dim myCol As GridExCol

        For Each Field In Me.CurrentUtdInfo().GetMyFields
            myCol = New GridExCol(Field._fieldId, Field._lookup, True)
            With myCol
                ._Caption = Field._caption
            End With
            If Field.IsPK Then
                myCol._ColorBG = Drawing.Color.LightYellow
            End If
            ColSet.Add(myCol)
        Next

        Return ColSet
    End Function

    ''' <summary>
    ''' Registers the bar commands, shows only the Query and position buttons among the navigation
    ''' buttons, and loads data only when a table code was given; otherwise the placeholder code
    ''' stays and RefreshUIPart opens the table picker.
    ''' </summary>
    Private Sub UTEUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.ActionBar1.BOFullName = Me.SecurityKey
        Me.ActionBar1.AddCommand("Amend")
        Me.ActionBar1.AddCommand("Delete")
        Me.ActionBar1.AddCommand("Seperator")
        Me.ActionBar1.AddCommand("Download")
        Me.ActionBar1.AddCommand("TransferIn")
        Me.ActionBar1.AddCommand("TransferOut")
        Me.ActionBar1.SpecCmd1 = "Refresh"
        Me.ActionBar1.SpecCmd1 = "Print"
        Me.ActionBar1.MakeupMyButtons()

        Me._SpecButtons.btnQuery.Visible = True
        Me._SpecButtons.btnNext.Visible = False
        Me._SpecButtons.btnLast.Visible = False
        Me._SpecButtons.btnFirst.Visible = False
        Me._SpecButtons.btnPrevious.Visible = False
        Me._SpecButtons.btnNavPosition.Visible = True

        If Not Me._utdCode.Equals("_#UTD#_") Then
            LoadExtData()
        End If

        GridEX1.BackgroundColor = Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Loads the current table into the grid: caption and description first, then the rows, then
    ''' columns and layout, then the Download and Delete commands set by the table's settings.
    ''' </summary>
    Private Sub LoadExtData()
        ' Skipped in the designer, where no data source can be reached.
        If Me.DesignMode Then
            Return
        End If
        ' The position button shows the table code, so the user sees which table is open.
        Me._SpecButtons.btnNavPosition.Text = Me._utdCode
        Me._SpecButtons.ExtendedDesc.Text = Me.CurrentUtdInfo.Description

        _data = velvatix.BO.TM.UTEInfoList.GetDataTable(Me._utdCode)
        Me.BindBO()

        ' Columns are built from the newly bound table before any layout is applied to them.
        GridEX1.RetrieveStructure

        ' The saved layout is tried first; if loading or decorating throws, global grid properties
        ' and a column order from GetColSet are used instead, and a second failure is only logged
        ' so the grid still shows with its default columns.
        Try
            cmsGridEx1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(Me.GetColSet.ToArray)
        Catch ex As Exception
            Try
                SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GetColSet())

                GridEX1.DecorateMeWithLayout(Me.GetColSet.ToArray)
            Catch ex1 As Exception
                Helper.TextLogger.Log(ex1)
            End Try
        End Try
        ' A first current cell is set whichever layout path was taken.
        DGVExtension.SetFirstCurrentCell(GridEX1)

        ' Download only works for tables with an import query id, so it is disabled when that id
        ' is empty.
        If String.IsNullOrEmpty(Me.CurrentUtdInfo().ImportQdId) Then
            Me.ActionBar1.DisableCommand("Download")
        End If

        If Me.CurrentUtdInfo().AllowDelete Then
            Me.ActionBar1.EnableCommand("Delete")
        Else
            Me.ActionBar1.DisableCommand("Delete")
        End If

    End Sub

    ''' <summary>
    ''' Fetches the rows again, rebinds the grid and refreshes the UI. On failure the cursor is
    ''' restored and the exception rethrown; on success the wait cursor stays for the caller to
    ''' reset, as RouteCommand does at its end and Import_Asked does after the call.
    ''' </summary>
    Private Sub Reload()
        Try
            Me.Cursor = Cursors.WaitCursor
            _data = velvatix.BO.TM.UTEInfoList.GetDataTable(Me._utdCode)
            BindBO()
            RefreshUIPart()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Throw
        End Try
    End Sub


#Region "UI Reset"

    ''' <summary>
    ''' With no table chosen the table picker opens; otherwise a pending uploaded table is routed to
    ''' Import before the UI reset.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If Me._utdCode = "_#UTD#_" Then
            Me.RouteCommand("Query")
        ElseIf Not Me.importingTable Is Nothing Then
            Me.RouteCommand("Import")
            ' Cleared after the Import route, which has already read the table, so a later refresh
            ' does not import the same data again.
            Me.importingTable = Nothing
        End If

        Me.UIReset()
    End Sub

    ''' <summary>
    ''' Runs the base reset and then the sheet-style reset of the grid.
    ''' </summary>
    Protected Overrides Sub UIReset()
        MyBase.UIReset()

        UISheetDGV_Reset(Me.GridEX1)

    End Sub

#End Region


#Region "UI Functions"

    ''' <summary>
    ''' Puts the grid into edit mode. Row deletion needs both the table's AllowDelete and the user's
    ''' "&lt;SecurityKey&gt;.Delete" permission; row insertion needs only AllowInsert. Each column's
    ''' DataPropertyName is looked up as a field id, and the field's IsReadonly decides the column;
    ''' editable columns get the "EDIT" tooltip and edit-mode styling.
    ''' </summary>
    Private Sub UIAmend()

        Me.GridEX1.SetToEditable

        If Me.CurrentUtdInfo().AllowDelete AndAlso Permission.isPermited(String.Format("{0}.{1}", Me.SecurityKey, "Delete")) Then
            Me.GridEX1.AllowUserToDeleteRows = True
        Else
            Me.GridEX1.AllowUserToDeleteRows = False
        End If

        If Me.CurrentUtdInfo().AllowInsert Then
            Me.GridEX1.AllowUserToAddRows = True
        Else
            Me.GridEX1.AllowUserToAddRows = False
        End If

        Dim dgvc As DataGridViewColumn
        If (Not Me.GridEX1 Is Nothing) Then
            For Each dgvc In Me.GridEX1.Columns
                If Me.CurrentUtdInfo().GetField(dgvc.DataPropertyName).IsReadonly Then
                    dgvc.ReadOnly = True
                Else
                    dgvc.ReadOnly = False
                    dgvc.HeaderCell.ToolTipText = "EDIT"
                    DGVExtension.MakeUpColumn_EditMode(dgvc)
                End If
            Next
        End If
        ' Focus goes to the grid so editing can start from the keyboard.
        Me.GridEX1.Select()
    End Sub

    ''' <summary>
    ''' Sets the part's caption and binds _data to the grid; a binding failure is reported through
    ''' SendMsg instead of being thrown.
    ''' </summary>
    Protected Overridable Sub BindBO()
        Try
            Me.Part.Text = Me.ExtendedDescriptn
            Me.GridEX1.DataSource = Me._data
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A Nothing table means there is nothing to import, e.g. no external data. The rows are
    ''' attached to a modal preview whose closing is handled by DialogClosed, which calls
    ''' Import_Asked only when the user confirms with OK.
    ''' </summary>
    Private Sub Import(ExtDT As DataTable)
        If ExtDT Is Nothing Then Return
        Using previewDlg As New PreviewList(ExtDT, CurrentUtdInfo().ImportQdId, ResStr("Import data from the list below ?"))
            previewDlg._attachedData = ExtDT
            AddHandler previewDlg.FormClosing, AddressOf DialogClosed
            previewDlg.ShowDialog()
        End Using
    End Sub

    Private Sub Import_Asked(ExtDT As DataTable)
        Me.Cursor = Cursors.WaitCursor

        Dim Result As New List(Of String)

        Dim ResultLine As String

        For i = 0 To ExtDT.Rows.Count - 1
            Dim dr = ExtDT.Rows(i)
            Try
                Dim Utd = UTE.NewUTE(CurrentUtdInfo(), dr)
                Utd.Save()
                Result.Add(String.Format(ResStr("Record {0} has been tranferred in.{1}"), Utd.ToString, Environment.NewLine))
            Catch ex As Exception
                Result.Add(String.Format(ResStr("Can not transfer in line {0}.{1}.{2}"), i, ex.Message, Environment.NewLine))
            End Try
        Next

        ' Must be cleared before Reload, because Reload calls RefreshUIPart, which would route
        ' Import again while this table is still set.
        importingTable = Nothing

        Reload()

        Me.Cursor = Cursors.Arrow

        ' Each entry already ends with a newline, so joining with a newline puts a blank line
        ' between entries; the text goes both to the message area and to a confirmation dialog.
        ResultLine = String.Join(Environment.NewLine, Result.ToArray)
        SendMsg(ResultLine)
        ConfirmDialog.Confirm(ResultLine)

    End Sub


    ''' <summary>
    ''' Exports a copy of the bound table, so later grid edits do not change the report data.
    ''' "Excel" builds a report file named by the table code and starts its download; "Report" sends
    ''' the data and code to the "DGUI" part.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim Reports = New List(Of DataTable)

        Reports.Add(Me._data.Copy)

        Dim rdCode As String
        rdCode = Me.CurrentUtdInfo().UtdCode

        If cmd = "Excel" Then
            Dim pFileName As String = BO.FlexelReporter.CreateReport(Reports, rdCode, Nothing)

            DownloadGateway.Start(pFileName, Me)

            SendMsg(ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rdCode)

        ElseIf cmd = "Report" Then
            Dim pParams = New RD_ParamsBag
            pParams.RdCode = rdCode
            pParams.Data = Reports
            SendCmd("DGUI", pParams)
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Handles every command of this screen. An exception in any case is shown through SendMsg
    ''' instead of propagating, and the cursor is set back to the arrow at the end, which also
    ''' clears a wait cursor left by Reload or Import.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Report", "Excel"
                    ' Exports are ignored until a table has been loaded.
                    If Me._data Is Nothing Then Exit Select
                    Me.FlexcelOuput(cmd)
                Case "Download"
                    Me.Cursor = Cursors.WaitCursor
                    ' The wait cursor covers only the external fetch; a Nothing result makes
                    ' Import return without showing a preview.
                    Dim ExtDT = Me.CurrentUtdInfo.GetExternalDataTable
                    Me.Cursor = Cursors.Arrow
                    Me.Import(ExtDT)
                Case "Import"
                    Me.Cursor = Cursors.WaitCursor
                    Me.Import(Me.importingTable)
                Case "TransferIn"
                    ' Lets the user pick a single Excel or XML file; the FileOk handler saves and
                    ' reads it, which leads to the import preview.
                    Using dlgUploadFile = New OpenFileDialog
                        dlgUploadFile.Multiselect = False
                        dlgUploadFile.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                        dlgUploadFile.CheckFileExists = True
                        dlgUploadFile.SupportMultiDottedExtensions = True
                        dlgUploadFile.ValidateNames = True
                        dlgUploadFile.Title = ResStr("Select data file for uploading")
                        AddHandler dlgUploadFile.FileOk, AddressOf UploadDataFileConfirmed
                        dlgUploadFile.ShowDialog()
                    End Using

                Case "TransferOut"
                    ' The SmartDate default format is switched to "yyyy-MM-dd" for the export, and
                    ' the Finally block puts back the context's format even when the export fails.
                    Dim FormatSave = velvatix.Helper.Context.velvatixContext.FormatStr_Date

                    Try
                        SmartDate.SetDefaultFormatString("yyyy-MM-dd")

                        Dim NameInfos = velvatix.BO.TM.UTEInfoList.GetUTEInfoList(Me._utdCode)

                        ' The output file is named by the table code followed by the current
                        ' date-time string, is placed in the user folder, and is offered for
                        ' download after the result message.
                        Dim sn = Me._utdCode & Now.ToDateTimeString
                        sn = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, sn)
                        Dim RetVal = NameInfos.TransferOut("", "я", sn)

                        SendMsg(String.Format(ResStr("Result_Transfer_Out"), RetVal, sn))

                        DownloadGateway.Start(sn, Me)

                    Catch ex As Exception
                        Throw
                    Finally
                        SmartDate.SetDefaultFormatString(FormatSave)
                    End Try
                Case "Query", "NavPosition"
                    ' The dialog is named after the command, so DialogClosed recognizes "Query" or
                    ' "NavPosition" and loads the chosen table.
                    ValueSelector.SelectValue("UTD", Me, ResStr("Select User Table Type"), cmd, Nothing, Nothing, "")
                Case "Amend"
                    Me.UIAmend()
                    DGVExtension.SetFirstCurrentCell(GridEX1)


                Case "Delete"
                    ' Checked rows, or the current row when none are checked; the rows ride on the
                    ' "DeleteRows" confirmation, and DialogClosed deletes them only after OK.
                    Dim rows As List(Of DataRow) = Me.GetSelectedRow()

                    ConfirmDialog.Confirm1("DeleteRows", rows, Me, ResStr("Delete {0} selected records from table {1}?"), rows.Count, _utdCode)

                Case "Escape"
                    ' Leaving edit mode: the grid returns to read-only, the UI is refreshed and
                    ' focus moves back to the action box.
                    Me.GridEX1.ReadOnlyMode
                    Me.RefreshUIPart()
                    Me.ActionBar1.FocusActionBox(False)

                Case "Refresh"
                    Me.Reload()
                Case "cmnSaveLayout"
                    DGVExtension.SaveLayout(Me.GridEX1, Me.IsolatedFileName)
                ' After a reset the layout must not be saved on close, otherwise closing would
                ' write the current layout back over the reset.
                Case "cmnResetLayout"
                    DGVExtension.ResetLayout(Me.GridEX1, Me.IsolatedFileName)
                    Me._SaveLayoutOnClose = False

                Case "Select"
                    DGVExtension.ShowSelectColumn(Me.GridEX1)
                Case "Exit", "Close"
                    ' The layout is saved on close unless it was reset during this session.
                    If Me._SaveLayoutOnClose Then
                        DGVExtension.SaveLayout(Me.GridEX1, Me.IsolatedFileName)
                    End If
                    Me.Close()
                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#Region "Helpers"

    ''' <summary>
    ''' Returns the DataRow behind the grid's current row; with no current row, or no data behind
    ''' it, BusinessRuleStop is called with a request to select a row.
    ''' </summary>
    Private Function GetCurrentRow() As DataRow
        If Not Me.GridEX1.CurrentRow Is Nothing AndAlso Not DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then
            Return DGVExtension.DataRow(Me.GridEX1.CurrentRow).Row
        Else
            ExceptionThower.BusinessRuleStop(ResStr("Select a row for procesing"))
        End If
    End Function

    ''' <summary>
    ''' Collects the DataRows behind the checked rows, skipping rows with no data behind them; with
    ''' none checked the list falls back to the single current row, so 0 checked rows give [current
    ''' row].
    ''' </summary>
    Private Function GetSelectedRow() As List(Of DataRow)
        Dim dr As New List(Of DataRow)

        For Each row As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If Not row Is Nothing AndAlso Not DGVExtension.DataRow(row) Is Nothing Then
                dr.Add(DGVExtension.DataRow(row).Row)
            End If
        Next

        If dr.Count = 0 Then
            dr.Add(GetCurrentRow)
        End If

        Return dr

    End Function

#End Region


#Region "UI Responding"

    ''' <summary>
    ''' Commands typed in the action box go through SendCmd, while bar buttons are routed directly
    ''' to RouteCommand.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        Me.SendCmd(Shortcommand)
    End Sub

    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        Me.RouteCommand(command)
    End Sub

    ''' <summary>
    ''' Only the layout items are handled by this screen; every other menu item is forwarded through
    ''' SendCmd with the sender's string.
    ''' </summary>
    Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String) Handles cmsGridEx1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                Me.RouteCommand(cmd)
            Case Else
                SendCmd(cmd, sender.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' The grid's own row delete is cancelled; the user is asked to confirm deletion of the row's
    ''' key string, and DialogClosed removes the record and reloads on OK.
    ''' </summary>
    Private Sub GridEX1_DeletingRecord(sender As Object, e As DataGridViewRowCancelEventArgs) Handles GridEX1.UserDeletingRow
        Try
            If Not e.Row Is Nothing AndAlso Not DGVExtension.DataRow(e.Row) Is Nothing Then
                Dim drv = DGVExtension.DataRow(e.Row).Row
                Dim KeyString = CurrentUtdInfo().GetKeys(drv)
                ConfirmDialog.Confirm1("RowDelete", KeyString, Me, ResStr("Delete record {0} from table {1}?"), KeyString, _utdCode)
                ' Cancelling keeps the row in the grid and in _data until the confirmed deletion
                ' and the following Reload.
                e.Cancel = True

            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Data errors are shown to the user and logged, and the event is marked cancelled.
    ''' </summary>
    Private Sub GridEX1_Error(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GridEX1.DataError
        SendMsg(e.Exception.Message)

        TextLogger.Log(e.Exception)
        e.Cancel = True
    End Sub

    Private Sub BindingSource1_CurrentItemChanged(sender As Object, e As EventArgs)
        Dim a = sender
    End Sub

    ''' <summary>
    ''' Writes grid edits straight to storage: an added row becomes a new UTE, a changed row is
    ''' loaded as its UTE and saved, and a rollback refreshes the UI. On failure the error is shown,
    ''' the data reloaded, edit mode applied again by UIAmend after Reload's reset, and the
    ''' exception rethrown.
    ''' </summary>
    Private Sub _data_RowChanged(sender As Object, e As System.Data.DataRowChangeEventArgs) Handles _data.RowChanged
        Try
            If e.Action = System.Data.DataRowAction.Add Then
                Dim Utd = UTE.NewUTE(CurrentUtdInfo(), e.Row)
                Utd.Save()
                SendMsg(String.Format(ResStr("Result_Created"), Utd.Keys))
            ElseIf e.Action = System.Data.DataRowAction.Change Then
                Dim Utd = UTE.GetUTE(CurrentUtdInfo(), e.Row)
                Utd.Save()
                SendMsg(String.Format(ResStr("Result_Saved"), Utd.Keys))
            ElseIf e.Action = System.Data.DataRowAction.Rollback Then
                RefreshUIPart()
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
            Reload()
            UIAmend()
            Me.Cursor = Cursors.Arrow
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Pressing "t" in an editable, non-key cell of an editable grid opens a picker chosen by field
    ''' type: date types get a date selector, period types the period list ("SelectPeriod"), and all
    ''' others the field's lookup ("CellF5"). The cell travels with the dialog, so DialogClosed
    ''' writes the chosen value into it.
    ''' </summary>
    Private Sub GridEX1_KeyDown(sender As Object, e As KeyPressEventArgs) Handles GridEX1.KeyPress
        Try
            If Not GridEX1.ReadOnly AndAlso e.KeyChar = "t"c AndAlso Not DGVExtension.CurrentColumn(Me.GridEX1) Is Nothing AndAlso
                           Not DGVExtension.CurrentColumn(Me.GridEX1).ReadOnly AndAlso Not Me.GridEX1.CurrentRow Is Nothing AndAlso Not DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then
                Dim fieldId = DGVExtension.CurrentColumn(Me.GridEX1).DataPropertyName, cell = GridEX1.CurrentRow.Cells(fieldId)
                Dim UserTableField As UserTableField = CurrentUtdInfo().GetField(fieldId)

                Dim LookupReady As Boolean = True

                If Not DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then
                    ' Primary-key fields get no picker, so key values are typed directly.
                    If UserTableField.IsPK Then LookupReady = False
                End If

                If LookupReady Then
                    ' The patterns are unanchored, so any type text containing "DATE" or "SD"
                    ' takes the date selector before the period test is reached.
                    If UserTableField._fieldType.MatchesRegExp("DATE|SD", True) Then
                        DateSelector.SelectValue(cell)
                    ElseIf UserTableField._fieldType.MatchesRegExp("SP|Period", True) Then
                        ValueSelector.SelectValue("Period", Me, ResStr("Select Period from the list"), "SelectPeriod", cell, Nothing, "")
                    Else
                        ' The prompt joins two resource strings and formats them with the cell's
                        ' current value, which is empty when the value is Nothing.
                        Dim SelectingMsg = String.Format(ResStr("Please select") & ResStr(fieldId), StrUtilities.DNz(cell.Value, String.Empty).ToString)

                        ValueSelector.SelectValue(UserTableField._lookup, Me, SelectingMsg, "CellF5", cell, Nothing, "")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Picker failures are only logged, so a key press never shows an error.
            TextLogger.Log(ex)
        End Try
    End Sub

#Region "After Selected Response"

    ''' <summary>
    ''' Dispatches closed dialogs by type and then by Name. An OK preview starts Import_Asked; an OK
    ''' table picker loads the chosen table; OK value pickers fill their attached cell; OK
    ''' confirmations delete records by key and reload. Unknown names and other dialog types go to
    ''' the base class, and exceptions are shown through SendMsg.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, e As FormClosingEventArgs)
        If Sender Is Nothing Then
            Exit Sub
        End If
        Try
            If TypeOf Sender Is PreviewList Then
                Dim ins As PreviewList = Sender
                If ins.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim DT As DataTable = ins._attachedData
                    Import_Asked(DT)
                End If
                Exit Sub
            ElseIf TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = Sender

                Select Case vs.Name
                    Case "Query", "NavPosition"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim nmrv = vs.ReturnID
                            ' An empty result or the table already open changes nothing, so
                            ' picking the current table again keeps the grid as it is.
                            If Not String.IsNullOrEmpty(nmrv) AndAlso Not nmrv.Equals(_utdCode) Then
                                _utdCode = nmrv
                                Me.LoadExtData()
                            End If
                        End If
                    Case "SelectPeriod"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim nmrv As DataGridViewCell = vs.GetAttachedData
                            nmrv.Value = vs.ReturnID
                            ' The cell value is set directly, and Update redraws the grid to show
                            ' it.
                            Me.GridEX1.Update()
                        End If
                    Case "CellF5"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim nmrv As DataGridViewCell = vs.GetAttachedData
                            nmrv.Value = vs.ReturnID
                            Me.GridEX1.Update()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                Exit Sub
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim msg As ConfirmDialog = Sender
                Select Case msg.Name
                    Case "RowDelete"
                        If msg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim KeyString = msg.GetAttachedDataAsString()
                            velvatix.BO.TM.UTE.DeleteUTE(_utdCode, KeyString)
                            ' A single-row deletion always reports a count of 1.
                            Me.SendMsg(ResStr("{0} records has been deleted"), 1)
                            Me.Reload()
                        End If

                    Case "DeleteRows"
                        If msg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim rows As List(Of DataRow) = msg.GetAttachedData()
                            ' Keys are computed from each attached DataRow and deleted one at a
                            ' time; an exception from any deletion ends the loop and goes to the
                            ' outer Catch.
                            For Each dr In rows
                                Dim KeyString = CurrentUtdInfo().GetKeys(dr)
                                velvatix.BO.TM.UTE.DeleteUTE(_utdCode, KeyString)
                            Next
                            Me.SendMsg(ResStr("{0} records has been deleted"), rows.Count)

                            Me.Reload()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                Exit Sub
            End If
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

#End Region


#Region "File attachment"

    ''' <summary>
    ''' Full path of the last uploaded file in the user folder; set by UploadDataFileConfirmed and
    ''' read by ReadFile and the attachment routines.
    ''' </summary>
    Private _IFileName As String

    ' Small routine to regenerate a unique file name for importing file
    Private Sub RenameImportFileAfterSaving()
        ' Only an existing file is renamed; the new name is built from the short name, the current
        ' date-time string and the original leaf.
        If Not String.IsNullOrEmpty(Me._IFileName) Then
            With My.Computer.FileSystem
                If .FileExists(Me._IFileName) Then
                    .RenameFile(Me._IFileName, String.Format("{0}_Imported_at_{1}.{2}", Me._IFileName.ShortFileName(True), Now.ToDateTimeString, Me._IFileName.Leaf))
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Submits the uploaded file to document storage with the overwrite and clear-source settings
    ''' from DMD, then links the stored document to each non-empty reference with type "UTE". If
    ''' logging or linking fails, the file is renamed instead; a failure inside SubmitFile itself is
    ''' not caught here.
    ''' </summary>
    Private Sub AttacheImportFileAfterSaving(ByVal Refs As List(Of String))
        If Not String.IsNullOrEmpty(Me._IFileName) Then
            With My.Computer.FileSystem
                If .FileExists(Me._IFileName) Then
                    Dim Overwrite = BO.DM.DMD.GetDMDInfo().Overwrite
                    Dim ClearSource = BO.DM.DMD.GetDMDInfo().ClearSource
                    Dim DocId = BO.DM.DOC.SubmitFile(Me._IFileName, Overwrite, ClearSource)
                    Try
                        If DocId > 0 Then
                            TextLogger.Log(ResStr("File {0} has been submitted to storage location"), Me._IFileName)
                        End If

                        For Each Ref As String In Refs
                            If Not String.IsNullOrEmpty(Ref) Then
                                With BO.DM.DOL.NewDOL(True)
                                    .Reference = Ref
                                    .TransType = "UTE"
                                    .DocId = DocId
                                    .ApplyEdit()
                                    .Save()
                                    TextLogger.Log(ResStr("File {0} has been linked to {1}"), Me._IFileName, Ref)
                                End With
                            End If
                        Next
                    Catch ex As Exception
                        TextLogger.Log(ResStr("Submittion file {0} failed. Renaming file instead"), Me._IFileName)
                        TextLogger.Log(ex)
                        RenameImportFileAfterSaving()
                    End Try
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Wraps the attachment step so any failure is only logged.
    ''' </summary>
    Private Sub ProcessFileAfterImporting(ByVal Refs As List(Of String))
        Try
            AttacheImportFileAfterSaving(Refs)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


#Region "Importing Upload Data File"
    ''' <summary>
    ''' Uploaded data waiting for RefreshUIPart to route it to Import; Import_Asked and
    ''' RefreshUIPart clear it.
    ''' </summary>
    Private importingTable As DataTable

    ''' <summary>
    ''' FileOk handler for TransferIn. Without files the stored path is cleared and a cancel message
    ''' sent. Each file is saved in the user folder under its original name, after any existing file
    ''' of that name is renamed with a timestamp and ".old", and is then read; an error on one file
    ''' is shown and the loop moves on.
    ''' </summary>
    Private Sub UploadDataFileConfirmed(ByVal sender As Object, e As CancelEventArgs)
        Dim pData = CType(sender, OpenFileDialog)
        If sender Is Nothing OrElse pData.Files Is Nothing OrElse pData.Files.Count = 0 Then
            Me._IFileName = String.Empty
            Me.SendMsg("Cancel Upload")
            Exit Sub
        End If

        For i As Integer = 0 To pData.Files.Count - 1
            Try
                Me._IFileName = My.Computer.FileSystem.CombinePath(FileDirectory.UserFolder, pData.Files.Item(i).OriginalFileName.FileName)
                If My.Computer.FileSystem.FileExists(Me._IFileName) Then
                    My.Computer.FileSystem.RenameFile(Me._IFileName, Me._IFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                End If
                pData.Files(i).SaveAs(Me._IFileName)

                Me.ReadFile()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex.Message)
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Reads the stored file into a DataTable and hands it to Import. Names ending in "xls" or
    ''' "xlsx" go to the Excel reader; any other name is read as XML. Errors are shown and logged,
    ''' and the cursor is reset in both cases.
    ''' </summary>
    Private Sub ReadFile()
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me._IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                Dim xlTY As New BO.ExcelReader(Me._IFileName)
                ' Mapped fields take priority; without them the workbook must hold exactly one
                ' named range, so two ranges or none only produce a message.
                If xlTY.GetMapFields("").Count > 0 Then
                    Dim RDT = xlTY.ReadMappingRanges("")
                    Me.Import(RDT)
                Else
                    Dim RangeDict = xlTY.GetNameInfos
                    If RangeDict.Count = 1 Then
                        Dim RDT = xlTY.ReadExcelRange(RangeDict(0).Code)
                        Me.SendMsg(ResStr("Importing from range '{0}' of the file '{1}'"), RangeDict(0).Code, Me._IFileName)
                        Me.Import(RDT)
                    ElseIf RangeDict.Count > 1 Then
                        Me.SendMsg(ResStr("Excel file must be mapped or contains only one range"))
                    Else
                        Me.SendMsg(ResStr("Excel file have no import range"))
                    End If
                End If
            Else
                ' The schema is read first and every column set to attribute mapping before the
                ' data is read, so rows are taken from element attributes.
                Dim RDT As New DataTable
                Dim xmlSettings As New System.Xml.XmlReaderSettings()
                ' DTD processing is prohibited and no resolver is set, so reading the file does
                ' not fetch external resources.
                xmlSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                xmlSettings.XmlResolver = Nothing
                Using schemaReader = System.Xml.XmlReader.Create(Me._IFileName, xmlSettings)
                    RDT.ReadXmlSchema(schemaReader)
                End Using

                For Each Col As DataColumn In RDT.Columns
                    Col.ColumnMapping = MappingType.Attribute
                Next
                ' A second reader is opened because the first one has already been consumed by the
                ' schema read.
                Using dataReader = System.Xml.XmlReader.Create(Me._IFileName, xmlSettings)
                    RDT.ReadXml(dataReader)
                End Using
                Me.Import(RDT)

            End If
        Catch ex As Exception
            Me.SendMsg(ex)
            TextLogger.Log(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
End Namespace
