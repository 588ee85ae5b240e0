' Imports rows into a business type or a user data table, taking them from the caller or from an
' uploaded Excel or XML file, showing them in a grid and saving them once the user confirms. For a
' business type, RefreshUIPart turns _data into unsaved objects in _list, and those objects are
' later handed to RefDataImporter.TransferIn. For a user data table, _data is passed whole to
' RefDataImporter.Import. The steps run in order: Import (upload, ReadFile, RefreshUIPart), then
' TransferIn (confirm dialog), then TransferIn_Confirmed, which DialogClosed raises when the user
' answers OK. The mode string decides which rows are taken and whether auto numbering runs.
Imports System.Data
Imports System.IO
Imports System.ComponentModel
Imports System.Transactions

Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.DM
Imports Csla

Imports Gizmox.WebGUI.Forms

Imports DevExpress.Data
Imports DevExpress.Utils
Imports System.Xml

Partial Public Class TransferInUI
    Inherits UIPart


    ''' <summary>
    ''' Wraps DataGridView1 (set in the constructor) and raises MenuItemSelected, handled near the
    ''' end of the class. Load uses it to restore the saved grid layout, so it must exist before
    ''' Load.
    ''' </summary>
    Private WithEvents cmsDataGridView1 As cmsDataGridView

    ''' <summary>The type (or user data table) the rows go into.</summary>
    Private _dataName As String = String.Empty
    ''' <summary>The rows to import: handed in by the caller or read from an uploaded file.</summary>
    Private _data As DataTable
    ''' <summary>The objects the rows stand for, not yet saved.</summary>
    Private _list As List(Of Object)
    ''' <summary>
    ''' True when no BO type is registered for the name but a user data table code matches it,
    ''' ignoring case. It switches the load, refresh and transfer paths.
    ''' </summary>
    Private _isUserTableData As Boolean
    ''' <summary>
    ''' When True, the TransferIn command stops with a message and never asks for confirmation.
    ''' </summary>
    Private _isPreviewOnly As Boolean
    ''' <summary>
    ''' Full path, inside the user folder, of the last uploaded file, which ReadFile reads.
    ''' Cancelling the upload resets it to empty.
    ''' </summary>
    Private _IFileName As String = String.Empty
    ''' <summary>Which rows are taken: i for new keys, u for stored ones ("mode" of the related data).</summary>
    Private _mode As String = "iu"
    ''' <summary>A column numbered from _start by _seed for rows without a number.</summary>
    Private _autoIndexColumn As String = String.Empty
    ''' <summary>
    ''' _start is the first number FillAutoIndex gives and _seed is the step added after each
    ''' numbered row.
    ''' </summary>
    Private _start As Integer = 1
    Private _seed As Integer = 1

    ''' <summary>
    ''' The ID names the type (or user data table); the BO, where there is one, is the table to
    ''' import; the related data carries the calling form's action (pfaction...) and the mode.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        cmsDataGridView1 = New cmsDataGridView With {.TargetDGV = DataGridView1}
        ActionBar1.Cmds = {"Import", "View", "TransferIn"}
        ' Without args the part keeps an empty name and the default mode "iu".
        If args Is Nothing Then Return
        _dataName = args.ID
        ' TryCast leaves _data as Nothing when the BO is not a DataTable, so the part then waits
        ' for an uploaded file.
        _data = TryCast(args._bo, DataTable)
        _dic = TryCast(args._RelatedData, Dictionary(Of String, String))
        If _dic IsNot Nothing AndAlso _dic.ContainsKey("mode") Then _mode = _dic("mode")
        ' A name with a registered BO type is never treated as a user table, even when a table
        ' code with that name also exists.
        _isUserTableData = BOFactory.GetBOType(_dataName) Is Nothing AndAlso TBDInfoList.GetTBDInfoList.Any(Function(t) t.Code.Equals(_dataName, StringComparison.OrdinalIgnoreCase))
    End Sub

#Region "Part "
    ''' <summary>
    ''' Upper-casing makes the part's identity independent of how the caller spelled the name.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return _dataName.ToUpper
    End Function
    Public Overrides ReadOnly Property PartTitle() As String

        Get
            If _isUserTableData Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("TransferIn"), TBDInfoList.GetDescription(_dataName))
            Else
                ' Uses the last segment of the type name (Leaf) as the resource key for the title,
                ' and Nz turns a null name into an empty key.
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("TransferIn"), SatResourceProxy.ResStr(StrUtilities.Nz(_dataName, String.Empty).Leaf()))
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return _dataName
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True

    End Function

#End Region

#Region "Events"


    Private Sub TransferInUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A user table shows the handed-in rows directly. A business type shows one sample object,
        ' so the grid gets the type's columns before any file is read.
        If _isUserTableData Then
            Me.DataGridView1.DataSource = _data
        Else
            Dim o As Object = BOFactory.CreateSampleObj(_dataName)
            If Not o Is Nothing Then
                _list = New List(Of Object)
                _list.Add(o)
            End If
            Me.DataGridView1.DataSource = _list
        End If
        ' A layout that fails to load is only logged, and the rest of the load still runs.
        Try
            Me.cmsDataGridView1.LoadLayout(Me.SecurityKey)
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try

        Me.DataGridView1.DecorateColumnCaption(True)
        Me.DataGridView1.DecorateCurrencyColumnFormat
        Me.DataGridView1.RemoveAllFilters
        UIFieldAuthorizator.Apply(Me.DataGridView1)
    End Sub
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        SendCmd(Shortcommand)
    End Sub
    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Escape takes focus out of the action box. Every other key goes to the base handler.
        If e.KeyChar = ChrW(Keys.Escape) Then
            ActionBar1.FocusActionBox(False)
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub
    Public Overrides Sub RefreshUIPart()
        Try
            ' User-table rows are not turned into objects; they stay in _data exactly as bound at
            ' load.
            If _isUserTableData Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim imp As New RefDataImporter(_dataName)
            ' Numbering happens before conversion so that the objects built from _data carry the
            ' filled numbers.
            FillAutoIndex(_data)
            imp._insert = Me.CanInsert
            imp._update = Me.CanUpdate
            ' When _data is Nothing, _list keeps the sample object from load.
            If Not _data Is Nothing Then
                _list = imp.ReadDataTable(_data)
            End If
            Me.DataGridView1.DataSource = _list
            Me.DataGridView1.DecorateColumnCaption(True)

            'Set different back color for keys
            Dim keyColumns As List(Of String) = BOFactory.GetKeys(_dataName)
            ' Key columns of the type are tinted light yellow so the user can tell which values
            ' decide between insert and update.
            If keyColumns.Count > 0 Then
                For Each col As DataGridViewColumn In Me.DataGridView1.Columns
                    If keyColumns.Contains(col.Name) Then
                        col.DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
                    End If
                Next
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Placed after the Try so the cursor is restored even when the refresh fails.
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Only a ConfirmDialog named "TransferIn" answered with OK starts the import. Other
        ' senders are passed to the base, while other ConfirmDialogs end here.
        If Not Sender Is Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
            Dim dlg As ConfirmDialog = Sender
            If dlg.Name = "TransferIn" Then
                If dlg.DialogResult = DialogResult.OK Then
                    RouteCommand("TransferIn_Confirmed")
                End If
            End If
        Else
            MyBase.DialogClosed(Sender, e)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Import"
                    ' Only one file can be picked. Saving and reading the file happen in the
                    ' FileOk handler, UploadDataFileConfirmed.
                    Using dlg As New OpenFileDialog
                        With dlg
                            .Multiselect = False
                            .Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                            .CheckFileExists = True
                            .SupportMultiDottedExtensions = True
                            .ValidateNames = True
                            .Title = SatResourceProxy.ResStr("Select data file for uploading")
                            AddHandler .FileOk, AddressOf UploadDataFileConfirmed
                            .ShowDialog()
                        End With
                    End Using
                Case "View"
                    ' Previews the raw rows in _data, not the converted objects in _list.
                    Using v As New PreviewList(_data, _dataName & "Preview", "")
                        v.ShowDialog()
                    End Using
                Case "Print"
                Case "Report"
                Case "TransferIn"
                    ' Asks for confirmation with the object count first and falls back to the row
                    ' count. When both are empty, nothing happens.
                    If _isPreviewOnly Then
                        SendMsg("Preview only")
                        Exit Sub
                    End If
                    If Not _list Is Nothing AndAlso _list.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, Nothing, Me, "Do you want to import {0} records from the list?", _list.Count)
                        Exit Sub
                    End If
                    If Not _data Is Nothing AndAlso _data.Rows.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, Nothing, Me, "Do you want to import {0} records from the data table?", _data.Rows.Count)
                        Exit Sub
                    End If

                Case "TransferIn_Confirmed"
                    Dim _rowsInserted As Integer
                    ' A user table is imported whole, together with the related data. Form
                    ' flagging then runs and the part closes.
                    If Me._isUserTableData Then
                        _rowsInserted = RefDataImporter.Import(_dataName, _data, _dic)
                        RunFormFlaggingAfterPosting()
                        SendMsg(SatResourceProxy.ResStr("Result_Transfer_In"), _rowsInserted, _dataName)
                        Me.Close()
                        Exit Sub
                    End If
                    Dim imp As New RefDataImporter(_dataName)
                    ' The result message reports the count returned by TransferIn. The part stays
                    ' open while _list still holds items afterwards and closes when it is empty.
                    Dim tmp As Integer = imp.TransferIn(Me._list)
                    Dim msg = String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), tmp, SatResourceProxy.ResStr("Dashboard"))
                    ConfirmDialog.Confirm(msg)
                    SendMsg(msg)
                    Me.DataGridView1.DataSource = _list
                    If _list.Count > 0 Then
                        Me.DataGridView1.Update()    'without update grid view would not refresh!?
                    Else
                        Me.Close()
                    End If
                    ' The cached reference data for this name is invalidated after every object
                    ' transfer that reaches this line.
                    RefDataImporter.InvalidateCache(_dataName)

                Case "cmnSaveLayout"
                    DGVExtension.SaveLayoutToFile(Me.DataGridView1, Me.SecurityKey)
                Case "cmnResetLayout"
                    DGVExtension.ResetLayout(Me.DataGridView1, Me.SecurityKey)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub
    Public Function CanInsert() As Boolean
        ' True when the mode contains "i". The default "iu" allows both insert and update, while
        ' "u" alone allows update only.
        Return _mode.MatchesRegExp("i", True)
    End Function
    Public Function CanUpdate() As Boolean
        Return _mode.MatchesRegExp("u", True)
    End Function

    ''' <summary>
    ''' Does nothing unless a column name is set, the table has that column, and the mode allows
    ''' insert. With insert only, every row is renumbered: with _start 1 and _seed 1, three rows get
    ''' 1, 2 and 3. With insert and update, only rows whose value reads as zero are numbered, and
    ''' the counter advances only on those rows: values 0, 7, 0 become 1, 7, 2.
    ''' </summary>
    Private Sub FillAutoIndex(ByVal pTable As DataTable)
        If pTable Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(_autoIndexColumn) Then Exit Sub
        Dim _cols As Dictionary(Of String, Integer) = pTable.MyColumns
        If Not _cols.ContainsKey(_autoIndexColumn) Then Exit Sub

        Dim idx As Integer = _start
        If Me.CanInsert Then
            If Not Me.CanUpdate Then
                For Each row As DataRow In pTable.Rows
                    row(_autoIndexColumn) = idx
                    idx = idx + _seed
                Next
            Else
                For Each row As DataRow In pTable.Rows
                    ' A row that already has a number is treated as a stored record and keeps its
                    ' number.
                    If StrUtilities.DNz(row(_autoIndexColumn).ToString, 0).Trim = 0 Then
                        row(_autoIndexColumn) = idx
                        idx = idx + _seed
                    End If
                Next
            End If

        End If
    End Sub

#End Region
    ''' <summary>
    ''' Layout commands are handled by this part. Every other menu command is sent on with the
    ''' sender's text.
    ''' </summary>
    Private Sub CmsDataGridView1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles cmsDataGridView1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                Me.RouteCommand(cmd)
            Case Else
                SendCmd(cmd, sender.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Invalid business objects are shown in red and valid changed ones in blue. Valid unchanged
    ''' rows keep whatever style they have, because the color is never reset.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If e.RowIndex < 0 Then Exit Sub
        Dim o As Object = Me.DataGridView1.Rows(e.RowIndex).DataBoundItem
        If o Is Nothing Then Exit Sub
        ' Rows bound to DataRow items (user tables) get no coloring.
        If TypeOf (o) Is Csla.Core.BusinessBase Then
            Dim biz As Csla.Core.BusinessBase = o
            If biz.IsValid Then
                If biz.IsDirty Then
                    Me.DataGridView1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Else
                Me.DataGridView1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Me.DataGridView1.Update()
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ConfirmDialog.ShowError(e.Exception)
    End Sub
    Private Sub UploadDataFileConfirmed(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' DirectCast of Nothing yields Nothing, so the null check after the cast still catches a
        ' missing sender.
        Dim dlg As OpenFileDialog = DirectCast(sender, OpenFileDialog)
        If sender Is Nothing OrElse dlg.Files Is Nothing OrElse dlg.Files.Count = 0 Then
            'user canceled
            _IFileName = String.Empty
            SendMsg("Cancel Upload")

            Exit Sub
        End If


        'if the internal file path exists already, we rename it
        Dim i As Integer = 0
        For i = 0 To dlg.Files.Count - 1
            Try
                ' The upload is saved under the user folder with its original file name. An
                ' existing file with that name is first renamed with a time stamp and ".old" so it
                ' is not overwritten.
                Me._IFileName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, dlg.Files(i).OriginalFileName.FileName)
                If My.Computer.FileSystem.FileExists(_IFileName) Then
                    My.Computer.FileSystem.RenameFile(_IFileName, _IFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                End If
                dlg.Files(i).SaveAs(_IFileName)

                ' Each file is read right after it is saved. An error is shown and logged for that
                ' file, and the loop goes on.
                ReadFile()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex.Message)
                TextLogger.Log(ex)
                TextLogger.Flush()
            End Try

        Next
    End Sub
    Private Sub ReadFile()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The extension chooses the reader. Any other extension leaves _data unchanged, but
            ' the part is still refreshed.
            If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                Me.SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                Dim reader As New ExcelReader(_IFileName)
                TextLogger.Log("Start reading excel file {0}", _IFileName)
                Me._data = reader.ReadMappingRanges("")
                TextLogger.Log("File {0} read to datatable . Total rows: {1}", _IFileName, _data.Rows.Count)
            ElseIf _IFileName.MatchesRegExp("xml$", True) Then
                Me.SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                Dim sampleObj = BOFactory.CreateSampleObj(_dataName)
                ' Builds the columns from the type's sample object, clears the row that Fill
                ' added, and drops the CSLA state columns so only data properties remain.
                Dim odt = New Csla.Data.ObjectAdapter
                Me._data = New DataTable(_dataName)
                odt.Fill(Me._data, sampleObj)
                Me._data.Clear()
                Me._data.Columns.Remove("IsNew")
                Me._data.Columns.Remove("IsValid")
                Me._data.Columns.Remove("IsSavable")
                Me._data.Columns.Remove("IsDeleted")
                Me._data.Columns.Remove("IsDirty")
                Me._data.Columns.Remove("BrokenRulesCollection")
                ' The file's schema may add further columns. All columns are then mapped as
                ' attributes, so values are read from XML attributes rather than from child
                ' elements.
                Me._data.ReadXmlSchema(_IFileName)
                For Each col As DataColumn In _data.Columns
                    col.ColumnMapping = MappingType.Attribute
                Next
                Me._data.ReadXml(_IFileName)
            End If
            ' Converts the freshly read rows into objects and rebinds the grid.
            Me.RefreshUIPart()
        Catch ex As Exception
            SendMsg(ex)
            TextLogger.Log("Error when reading file : {0}", _IFileName)
            TextLogger.Log(ex)
            TextLogger.Flush()
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Submits an uploaded file to document storage and, when Refs is given and an id comes back,
    ''' links it through a DOL record with the given type. An empty name or a missing file does
    ''' nothing, and errors are only logged, never thrown.
    ''' </summary>
    Public Shared Sub AttacheImportFileAfterSaving(ByVal UploadedFileName As String, ByVal DocType As String, ByVal Refs As String)
        Dim _id As Integer
        Try
            If Not String.IsNullOrEmpty(UploadedFileName) Then
                With My.Computer.FileSystem
                    If .FileExists(UploadedFileName) Then

                        _id = DOC.SubmitFile(UploadedFileName, True, False)
                        Try
                            ' An id greater than zero marks a successful submission. Both the log
                            ' line and the link depend on it.
                            If _id > 0 Then
                                TextLogger.Log(SatResourceProxy.ResStr("File {0} has been submitted to storage location"), UploadedFileName)
                            End If
                            ' The document is linked only when Refs is given and submission returned
                            ' an id. Otherwise it is just submitted.
                            If Not String.IsNullOrEmpty(Refs) AndAlso _id > 0 Then
                                Dim _dol As DOL = DOL.NewDOL(True)
                                _dol.Reference = Refs
                                _dol.TransType = DocType
                                _dol.DocId = _id

                                ' ApplyEdit commits the pending edit before Save writes the link.
                                _dol.ApplyEdit()
                                _dol.Save()
                                TextLogger.Log(SatResourceProxy.ResStr("File {0} has been linked to {1}"), UploadedFileName, Refs)
                            End If

                        Catch ex As Exception
                            ' Errors while logging or linking are caught here, so they do not undo
                            ' the submission that already happened.
                            TextLogger.Log(SatResourceProxy.ResStr("Submittion file {0} failed. Renaming file instead"), UploadedFileName)
                            TextLogger.Log(ex)

                        End Try
                    End If
                End With
            End If


        Catch ex As Exception
            TextLogger.Log(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Runs only when the related data holds all three keys: pfaction, pbformcode and pfdataid. The
    ''' form code and action pick a PFAInfo entry, which then marks the data id after it is
    ''' converted to an integer.
    ''' </summary>
    Private Sub RunFormFlaggingAfterPosting()
        If _dic Is Nothing Then Exit Sub
        'If we need form flagging after submission from formflagui, then use new convention
        Dim t As String = Nothing
        Dim code As String = Nothing
        Dim dataId As String = Nothing
        If _dic.ContainsKey("pfaction") Then
            t = _dic("pfaction")
            If _dic.ContainsKey("pbformcode") Then
                code = _dic("pbformcode")
                If _dic.ContainsKey("pfdataid") Then
                    dataId = _dic("pfdataid")
                    Dim pfai As PFAInfo = Nothing
                    If PFAInfoList.ContainsCode(code, t, pfai) Then
                        pfai.MarkingPFD(dataId.ToInteger)
                    End If
                End If
            End If
        End If
    End Sub
End Class
