' Imports one spreadsheet or XML file into business objects of type T and saves them. The form's
' fields are built from a sample object, and the user must choose Insert and/or Update. Uploading
' a file stores it in the user's folder, reads it into a table and turns each row into a new or
' fetched object, which is listed in the grid. The import button then saves the valid, changed
' objects. The key column names, the sample object and the auto-index settings decide how each row
' is matched to a stored record.
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.Reflection

Public Class TIDL(Of T As Csla.BusinessBase(Of T))
    Inherits Gizmox.WebGUI.Forms.Form
    ''' <summary>
    ''' Name of a column that rows are numbered in, from _start in steps of _seed. When empty, rows
    ''' are not renumbered and lookup goes by key only.
    ''' </summary>
    Public _autoIndexColumn As String = String.Empty
    Public _start As Integer = 1
    Public _seed As Integer = 1
    Dim _key1 As String = String.Empty
    Dim _key2 As String = String.Empty
    Dim _key3 As String = String.Empty
    ''' <summary>
    ''' Column names whose values, joined with ":", form the key passed to the sample object's
    ''' NewBO, Exists and GetBO methods.
    ''' </summary>
    Dim _keys As New List(Of String)
    Dim _sampleObj As T 'Do cai back up da dung toan bo cai list de hoi bo nho, nen: Moi lan doc file add tung updated BO vao BindingList
    ''' <summary>
    ''' Holds the objects built from the last file read. Import removes each one once it is saved.
    ''' </summary>
    Dim _list As New ComponentModel.BindingList(Of T)
    ''' <summary>
    ''' Filled first with the sample object's columns to lay out the grid, then replaced by whatever
    ''' the uploaded file holds.
    ''' </summary>
    Dim _dt As New DataTable(GetType(T).ToString)
    Dim bindingsource1 As New BindingSource
    Dim _fileOnServer As String = String.Empty
    ''' <summary>
    ''' A null Keys array leaves the key list empty, so every row gets an empty key string.
    ''' </summary>
    Public Sub New(Keys() As String, sampleObj As T, Optional prompt As String = "")
        'use key1,key2,key3, to construct primary key
        InitializeComponent()
        If Keys IsNot Nothing Then
            _keys = Keys.ToList
        End If
        ' The sample object is needed later for its type, its properties and the methods called by
        ' name on it, so building without one fails at once.
        If sampleObj Is Nothing Then Throw New Exception("TIUI - No Sample Object when create")
        _sampleObj = sampleObj
        Me.GridEX1.DataSource = bindingsource1
        AddHandler btnImport.Click, AddressOf btnImport_Click
    End Sub
    ''' <summary>
    ''' Each of the three keys is added even if it is empty, so every one must exist as a column in
    ''' the file.
    ''' </summary>
    Public Sub New(Key1 As String, Key2 As String, Key3 As String, sampleObj As T, Optional prompt As String = "")
        'use key1,key2,key3, to construct primary key
        InitializeComponent()
        _key1 = Key1
        _key2 = Key2
        _key3 = Key3
        _keys.Add(Key1)
        _keys.Add(Key2)
        _keys.Add(Key3)
        If sampleObj Is Nothing Then Throw New Exception("TIUI - No Sample Object when create")
        _sampleObj = sampleObj
        Me.GridEX1.DataSource = bindingsource1
        AddHandler btnImport.Click, AddressOf btnImport_Click
    End Sub
    Public Sub New(Key1 As String, Key2 As String, sampleObj As T, Optional prompt As String = "")
        'use key1,key2, to construct primary key
        InitializeComponent()
        _key1 = Key1
        _key2 = Key2
        _keys.Add(Key1)
        _keys.Add(Key2)
        If sampleObj Is Nothing Then Throw New Exception("TIUI - No Sample Object when create")
        _sampleObj = sampleObj
        Me.GridEX1.DataSource = bindingsource1
        AddHandler btnImport.Click, AddressOf btnImport_Click
    End Sub
    Public Sub New(Key1 As String, sampleObj As T, Optional prompt As String = "")
        'use key1, to construct primary key
        InitializeComponent()
        _key1 = Key1
        _keys.Add(Key1)
        If sampleObj Is Nothing Then Throw New Exception("TIUI - No Sample Object when create")
        _sampleObj = sampleObj
        Me.GridEX1.DataSource = bindingsource1
        AddHandler btnImport.Click, AddressOf btnImport_Click
    End Sub
    Private Sub CloseMe()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The grid is bound to the column-only table first so its columns exist before the saved
    ''' layout, localization and display order are applied. Only then is it switched to the object
    ''' list.
    ''' </summary>
    Private Sub TIUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            Me.StatusStrip1.Text = SatResourceProxy.ResStr("TIUI") ' Chi tiet hang
            Me.GridEX1.RowHeadersVisible = True

            Dim ao As New ObjectAdapter
            ao.Fill(_dt, CType(_sampleObj, Object))
            'bind list rong ban dau
            _dt.Columns.Remove("IsNew")
            _dt.Columns.Remove("IsValid")
            _dt.Columns.Remove("IsSavable")
            _dt.Columns.Remove("IsDeleted")
            _dt.Columns.Remove("IsDirty")
            _dt.Columns.Remove("BrokenRulesCollection")
            Me.StatusStrip1.Text = "" ' xoa show yellow
            Me.GridEX1.DataSource = _dt ' First time bind empty list, but ensure to create datasource columns
            Try
                Me.CmsGridEx1.LoadLayout(String.Format("{0}.{1}", _sampleObj.GetType, "TransferIn"))
            Catch ex As Exception
            End Try

            Dim c As Gizmox.WebGUI.Forms.Control
            c = Me
            Localization.Localize(c)
            ' Puts the grid columns in the table's column order. A table column the grid lacks
            ' makes the lookup fail, and the catch then shows the message in the status bar.
            For dcc As Integer = 0 To _dt.Columns.Count - 1
                Dim cname As String = _dt.Columns(dcc).ColumnName
                Me.GridEX1.Columns(cname).DisplayIndex = dcc
            Next
            BindBO()
            Me.Icon = velvatixRes.ResImg("TransferIn", False, Nothing)
            UIFieldAuthorizator.Apply(GridEX1)
            GridEX1.BackgroundColor = Drawing.Color.White
        Catch ex As Exception
            StatusStrip1.Text = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Detaching and reattaching the list makes the grid drop any stale current row and rebuild
    ''' from the list's present contents.
    ''' </summary>
    Private Sub BindBO()
        bindingsource1.SuspendBinding()
        bindingsource1.DataSource = Nothing 'reset current
        bindingsource1.DataSource = _list
        Me.GridEX1.DataSource = bindingsource1
        bindingsource1.ResumeBinding()
    End Sub
    ''' <summary>
    ''' Only runs when Insert is checked. With Insert alone, every row is renumbered. With Update
    ''' too, only rows whose index is zero get a number. For example, with _start 1, _seed 1 and
    ''' values 0, 5, 0, the result is 1, 5, 2.
    ''' </summary>
    Private Sub FillAutoIndex(pTable As DataTable)
        If pTable Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(_autoIndexColumn) Then Exit Sub
        Dim cls As Dictionary(Of String, Integer) = pTable.MyColumns()
        If Not cls.ContainsKey(_autoIndexColumn) Then Exit Sub
        Dim nextNo As Integer = _start 'start at 1
        If chkInsert.Checked Then
            If Not chkUpdate.Checked Then
                For Each rw As DataRow In pTable.Rows
                    rw.Item(_autoIndexColumn) = nextNo
                    nextNo += _seed
                Next
            Else
                For Each rw As DataRow In pTable.Rows
                    If CDbl(StrUtilities.DNz(rw.Item(_autoIndexColumn).ToString, 0).Trim) = 0 Then
                        rw.Item(_autoIndexColumn) = nextNo
                        nextNo += _seed
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Esc anywhere on the form closes it.
    ''' </summary>
    Private Sub velvatixKeyDownHandler(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ChrW(27) ' esc
                CloseMe()
        End Select
    End Sub
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnUploadFile.Click
        If _sampleObj Is Nothing Then Exit Sub
        ' The stored file name starts with the type name, dots made underscores, and a time stamp.
        ' The dialog carries it in its Tag to the FileOk handler.
        _fileOnServer = String.Format("{0}_ImportAt{1}", _sampleObj.GetType.ToString.Replace(".", "_"), Now.ToDateTimeString)
        Using openFile As New OpenFileDialog
            openFile.Multiselect = False
            openFile.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
            openFile.CheckFileExists = True
            openFile.SupportMultiDottedExtensions = True
            openFile.ValidateNames = True
            openFile.Title = SatResourceProxy.ResStr("Select data file for uploading")
            openFile.Tag = _fileOnServer
            AddHandler openFile.FileOk, AddressOf UploadDataFileConfirmed
            openFile.ShowDialog()
        End Using

    End Sub
    ''' <summary>
    ''' Each read starts from an empty table and list. On failure, only the first line of the error
    ''' is shown and the full exception is logged.
    ''' </summary>
    Private Sub ReadFile()
        Try
            Me.Cursor = Cursors.WaitCursor
            _dt.Clear()
            _list.Clear()
            ' The extension decides the reader. Anything not ending in xls or xlsx is read as XML.
            If _fileOnServer.MatchesRegExp("xls$|xlsx$", True) Then
                Dim exReader As New ExcelReader(_fileOnServer)
                _dt = exReader.ReadMappingRanges(String.Empty)
            Else
                ' DTDs and external resolution are turned off for both passes over the XML file.
                Dim xmlSettings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
                Using schemaReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_fileOnServer, xmlSettings)
                    ' The schema is read on its own first so the column mapping can be set to
                    ' attributes before the data pass. The data is then read from a fresh reader,
                    ' since the first one is spent.
                    _dt.ReadXmlSchema(schemaReader)
                End Using
                For Each cdt As DataColumn In _dt.Columns
                    cdt.ColumnMapping = MappingType.Attribute
                Next
                Using dataReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_fileOnServer, xmlSettings)
                    _dt.ReadXml(dataReader)
                End Using
            End If
            Me.ReadDataTable(_dt)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            StatusStrip1.Text = String.Format(".:|{0}|:.", Regex.Match(ex.Message, "[^\n\r]+").Value)
            TextLogger.Log(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Saves the records read from the file whose rules hold and that carry a change; they leave
    ''' the list. A record its rules refuse stays listed (red), and one whose save fails stays with
    ''' the error in the status bar. The status bar then tells how many were saved.
    ''' </summary>
    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs)
        Dim saved As Integer = 0
        ' The loop runs over a copy because saved objects are removed from _list inside it.
        For Each bo As T In _list.ToList
            Try
                If bo.IsValid AndAlso bo.IsDirty Then
                    bo.Save()
                    _list.Remove(bo)
                    saved += 1
                End If
            Catch ex As Exception
                TextLogger.Log(ex)
                ' A failed save leaves the object in the list. Only the last failure's first line
                ' stays in the status bar.
                StatusStrip1.Text = String.Format(".:|{0}|:.", Regex.Match(ex.Message, "[^\n\r]+").Value)
            End Try
        Next
        BindBO()
        ' The count replaces any error text when something was saved or nothing is left. If every
        ' save failed, the last error stays visible.
        If saved > 0 OrElse _list.Count = 0 Then StatusStrip1.Text = String.Format(SatResourceProxy.ResStr("{0} record(s) imported"), saved)
    End Sub
    Private Sub btnReadClipboard_Click(sender As System.Object, e As System.EventArgs)
        'Disable due to uncompatibility with GWEBUI v4
        Return

    End Sub
    ''' <summary>
    ''' Turns each table row into a business object. A failure on one row is logged and shown, and
    ''' only that row is skipped.
    ''' </summary>
    Private Sub ReadDataTable(pTable As DataTable)
        ' dung ApplyToUIData thi no chi co apply cho cot ChiNho
        BO.PS.FieldAuthorizatorInfo.ApplyToDataTableBeforeWrite(pTable, GetType(T).ToString)
        If Not chkUpdate.Checked AndAlso Not chkInsert.Checked Then
            ConfirmDialog.ShowError(SatResourceProxy.ResStr("You must select Insert or/and Update option"))
            Return
        End If
        Me.FillAutoIndex(pTable)
        _list.Clear()
        ' Maps column names to their positions, and property names of T to their reflection info,
        ' for the lookups below.
        Dim dic As Dictionary(Of String, Integer) = pTable.MyColumns
        Dim pi() As PropertyInfo = _sampleObj.GetType.GetProperties
        Dim dicpi As New Dictionary(Of String, PropertyInfo)
        For Each p As PropertyInfo In pi
            dicpi.Add(p.Name, p)
        Next
        For Each rw As DataRow In pTable.Rows
            Try
                Dim key As String = String.Empty
                For Each k As String In _keys
                    ' A missing key column stops every row with the same message. Example: keys A
                    ' and B with values X and 7 build ":X:7", which becomes "X:7" once the leading
                    ' colon is removed.
                    If Not dic.ContainsKey(k) Then ExceptionThower.BusinessRuleStop("Key column {0} is not found in clipboard", k) Else key &= ":" & StrUtilities.DNz(rw.Item(dic(k)), String.Empty)
                Next
                key = Regex.Replace(key, "^:", String.Empty)
                Dim bo As T = Nothing
                'update
                If dic.ContainsKey(_autoIndexColumn) AndAlso CInt(StrUtilities.DNz(rw.Item(dic(_autoIndexColumn)), 0)) <= 0 Then
                    If chkInsert.Checked Then
                        bo = CType(velvatixMethodCaller.CallMethod(_sampleObj, "NewBO", key), T)
                    End If
                ElseIf CBool(velvatixMethodCaller.CallMethod(_sampleObj, "Exists", key)) Then
                    If chkUpdate.Checked Then
                        bo = CType(velvatixMethodCaller.CallMethod(_sampleObj, "GetBO", key), T)
                    End If
                Else : If chkInsert.Checked Then
                        bo = CType(velvatixMethodCaller.CallMethod(_sampleObj, "NewBO", key), T)
                    End If
                End If
                If bo IsNot Nothing Then
                    ' Locked objects are never changed or listed.
                    If Not TypeOf bo Is ILockable OrElse Not CType(bo, ILockable).isLocked Then
                        For Each col As DataColumn In pTable.Columns
                            Dim colname As String = col.ColumnName.Trim
                            If _keys.Contains(colname) Then
                                'Do nothing we don't update Keys
                            ElseIf colname.MatchesRegExp("^BrokenRulesCollection$|^IsNew$|^IsValid$|^IsDirty$|^IsSavable$|^IsDeleted$|^Updated$", True) Then
                                'Do nothing these is not input
                            Else
                                Try
                                    If Not dicpi.ContainsKey(colname) Then
                                        ' When no property matches the column name as written, a
                                        ' PascalConv form of the name is tried instead.
                                        colname = colname.PascalConv
                                    End If
                                    If dicpi.ContainsKey(colname) AndAlso dicpi(colname).CanWrite Then
                                        ' Values are converted by the property's type. Strings
                                        ' lose trailing spaces, numbers default to 0 when empty,
                                        ' booleans default to False, and any other type gets the
                                        ' raw value.
                                        If dicpi(colname).PropertyType Is GetType(String) Then
                                            DataMapper.SetPropertyValue(bo, colname, StrUtilities.DNz(rw.Item(dic(colname)), String.Empty).TrimEnd())
                                        ElseIf dicpi(colname).PropertyType Is GetType(Boolean) Then
                                            DataMapper.SetPropertyValue(bo, colname, CBool(StrUtilities.DNz(rw.Item(dic(colname)), False)))
                                        ElseIf dicpi(colname).PropertyType Is GetType(Decimal) OrElse dicpi(colname).PropertyType Is GetType(Integer) Then
                                            DataMapper.SetPropertyValue(bo, colname, StrUtilities.Nz(StrUtilities.DNz(rw.Item(dic(colname)), 0).Trim, 0))
                                        Else
                                            DataMapper.SetPropertyValue(bo, colname, StrUtilities.DNz(rw.Item(dic(colname)), ""))
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Rethrown, so an error on any cell leaves the whole row out
                                    ' of the list.
                                    Throw
                                End Try
                            End If
                        Next
                        ' A fetched object that several rows resolve to is listed only once, with
                        ' the values of the last of those rows.
                        If Not _list.Contains(bo) Then
                            _list.Add(bo)
                        End If
                    End If
                End If
            Catch ex As Exception
                TextLogger.Log(ex)
                StatusStrip1.Text = ex.Message
            End Try
        Next
        BindBO()
    End Sub
    ''' <summary>
    ''' Data errors are shown in a dialog, and the grid's own error handling is cancelled.
    ''' </summary>
    Private Sub GridEX1_Error(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GridEX1.DataError
        ConfirmDialog.ShowError(e.Exception)
        e.Cancel = True
    End Sub
    Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String) Handles CmsGridEx1.MenuItemSelected
        Try
            Select Case cmd
                Case "cmnSaveLayout"
                    ' The layout is stored under the type name plus ".TransferIn", the same name
                    ' the load step reads from.
                    GridEX1.SaveLayoutToFile(String.Format("{0}.{1}", _sampleObj.GetType, "TransferIn"))
                Case "cmnResetLayout"
                    GridEX1.ResetLayout(String.Format("{0}.{1}", _sampleObj.GetType, "TransferIn"))
            End Select
        Catch ex As Exception
            StatusStrip1.Text = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Each chosen file is saved under the Tag's prefix plus its own leaf name and then read. An
    ''' earlier file with that name is first renamed with a time stamp and ".old".
    ''' </summary>
    Private Sub UploadDataFileConfirmed(sender As Object, e As CancelEventArgs)
        Dim openfile = CType(sender, OpenFileDialog)
        If sender Is Nothing OrElse openfile.Files Is Nothing Then Return
        If openfile.Files.Count() = 0 Then Return
        Dim tgtFileKey As String = openfile.Tag.ToString
        For iFile As Integer = 0 To openfile.Files.Count() - 1
            Try
                _fileOnServer = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, String.Format("{0}.{1}", tgtFileKey, Leaf(openfile.Files.Item(iFile).OriginalFileName)))
                If My.Computer.FileSystem.FileExists(_fileOnServer) Then
                    My.Computer.FileSystem.RenameFile(_fileOnServer, _fileOnServer.ShortFileName(True) & Now.ToDateTimeString & ".old")
                End If
                openfile.Files.Item(iFile).SaveAs(_fileOnServer)
                ReadFile()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex.Message)
            End Try
        Next
    End Sub
    Protected Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "View"
                    ' The preview shows the raw table from the last file read, not the objects
                    ' built from it.
                    Using fPreviewList As New PreviewList(_dt, _fileOnServer.ShortFileName(True) & "Preview", "")
                        fPreviewList.ShowDialog()
                    End Using
                Case "cmnSaveLayout"
                    ' This layout name is the bare type name, unlike the ".TransferIn" name used
                    ' by the grid's menu.
                    GridEX1.SaveLayoutToFile(_sampleObj.GetType.ToString)
                Case "cmnResetLayout"
                    GridEX1.ResetLayout(_sampleObj.GetType.ToString)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Valid changed objects are drawn in blue and invalid ones in red, so the user can see which
    ''' rows import will skip.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridEX1.CellFormatting
        If e.RowIndex < 0 Then Return
        Dim item As Object = GridEX1.Rows(e.RowIndex).DataBoundItem
        If item Is Nothing Then Return
        If TypeOf item Is Csla.Core.BusinessBase Then
            Dim bo As Csla.Core.BusinessBase = CType(item, Csla.Core.BusinessBase)
            If bo.IsValid Then
                If bo.IsDirty Then
                    GridEX1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Drawing.Color.Blue
                End If
            Else
                GridEX1.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Drawing.Color.Red
            End If
        End If
    End Sub

End Class
