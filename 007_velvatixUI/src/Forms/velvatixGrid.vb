' A data-bound grid builds its columns from a TableRangeInfo, restores its behaviour from an XML
' settings element, and reports edits, new rows and deletions to the enclosing UserForm.
' CreateGrid binds the range's data and adds one column per ColumnInfo. RestoreSettings then
' applies column formats and reads flags, commands, layout and popup sizes. SettingsAfterRestoring
' narrows the add, delete and edit rights by user permissions and decides the grid's editability.
' Cell changes, added rows and DeleteRow are ignored while _isInitializing is True, so
' SettingsAfterRestoring must run after RestoreSettings before user edits reach the form.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.Forms
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.Helper.spcExtensions
Imports velvatix.Helper.StrUtilities
Imports velvatix.UsrMan
Imports velvatix.UI.Extensions
Imports velvatix.UI.Layout

Namespace Forms


    'Simple basic Grid without any layout settings
    Public Class velvatixGrid
        Inherits DataGridView
        Implements ITabularControl
        Implements IpbsEditor
        ''' <summary>
        ''' Starts True so that rows and values produced while binding and restoring are not sent to
        ''' the parent form. RestoreSettings sets it back to True, and only the end of
        ''' SettingsAfterRestoring clears it.
        ''' </summary>
        Private _isInitializing As Boolean = True
        ''' <summary>
        ''' Caches the parent UserForm once it is found; while no parent is found, every call to
        ''' MyUserForm searches again.
        ''' </summary>
        Private _myUserForm As UserForm = Nothing

        Protected Function MyUserForm() As UserForm
            If _myUserForm Is Nothing Then
                _myUserForm = Me.GetParent(Of UserForm)()
            End If
            Return _myUserForm
        End Function

        ''' <summary>
        ''' Supplies the range name, column descriptions, bound data, sheet index and Excel row
        ''' mapping; most members dereference it without a null check.
        ''' </summary>
        Public Property MyGridInfo As TableRangeInfo


        ''' <summary>
        ''' When a grid info is attached, the identifier is its range name; otherwise it is the
        ''' grid's full type name.
        ''' </summary>
        Public Function GetValueID() As String Implements IpbsEditor.GetValueID
            If MyGridInfo IsNot Nothing Then Return MyGridInfo._nameRange
            Return Me.GetType.ToString
        End Function
        ''' <summary>
        ''' Holds popup width, height and layout per column name, filled by RestoreSettings.
        ''' </summary>
        Private columnPopups As New Dictionary(Of String, PopupSetting)
        ''' <summary>
        ''' These flags come from the settings XML and may later be cleared by the permission checks
        ''' in SettingsAfterRestoring before they set AllowUserToAddRows and AllowUserToDeleteRows.
        ''' </summary>
        Friend _AllowsAddRows As Boolean = True 'column does not allow new rows
        Friend _AllowsDeleteRows As Boolean = True
        ''' <summary>
        ''' Has no settings entry; only a failed Amend permission check turns it off.
        ''' </summary>
        Private _AllowsEditRows As Boolean = True

        ''' <summary>
        ''' When True, SettingsAfterRestoring copies back and fore colours from each column's sample
        ''' cell. RestoreSettings resets it to False if the element is absent.
        ''' </summary>
        Friend _useCellColor As Boolean = True

        ''' <summary>
        ''' Returns Nothing for a null info. The name is "grd" plus the range name, or plus
        ''' info.Name when _nameRange is null; for example, range "Orders" gives "grdOrders".
        ''' Columns come from AddCustomEditors rather than from the bound table.
        ''' </summary>
        Public Shared Function CreateGrid(info As TableRangeInfo) As velvatixGrid
            If info Is Nothing Then Return Nothing
            Dim oGrd As New velvatixGrid() With
                    {.Name = String.Format("grd{0}", Nz(info._nameRange, info.Name)),
                    .MyGridInfo = info, .DataSource = info._data}
            With oGrd
                .AddCustomEditors()

                .AllowUserToResizeRows = True
                .AllowUserToResizeColumns = True
                .RowHeadersVisible = True
                .RowHeadersWidth = 30
                .AllowUserToOrderColumns = True
            End With
            Return oGrd
        End Function

        ''' <summary>
        ''' Only columns whose DataPropertyName matches a ColumnInfo are touched. Their alignment is
        ''' cast straight from the sample cell's ContentAlignment, and their format string is
        ''' copied. The ColumnInfo goes into Tag, where GetError reads it back. Sorting is switched
        ''' off for these columns.
        ''' </summary>
        Private Sub InitializeColumns()
            Dim oDic As Dictionary(Of String, ColumnInfo) = MyGridInfo.GetColumnInfoDic
            For Each oGdvColumn As DataGridViewColumn In Columns
                If oDic.ContainsKey(oGdvColumn.DataPropertyName) Then
                    Dim oCellInfo As CellInfo = oDic(oGdvColumn.DataPropertyName).SampleCellInfo
                    If oCellInfo IsNot Nothing Then
                        oGdvColumn.DefaultCellStyle.Alignment = CType(oCellInfo.ContentAlignment, DataGridViewContentAlignment)
                        If oCellInfo.Format IsNot Nothing Then oGdvColumn.DefaultCellStyle.Format = oCellInfo.Format.Format
                    End If
                    oGdvColumn.Tag = oDic(oGdvColumn.DataPropertyName)
                    oGdvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                End If
            Next
        End Sub
        ''' <summary>
        ''' Adds one column per ColumnInfo, in MyGridInfo.Columns order. A column whose creation
        ''' throws is logged and skipped, so the remaining columns are still added. In debug or
        ''' design mode the parent FORMUC also shows the error.
        ''' </summary>
        Private Sub AddCustomEditors()
            AutoGenerateColumns = False
            For Each oColInfo In MyGridInfo.Columns
                TextLogger.Debug("Adding custome editors for column: {0}", oColInfo.ColumnName)
                Try
                    Dim oNewCol = GridColumnFactory.CreateGridColumn(oColInfo)
                    Columns.Add(oNewCol)

                Catch ex As Exception
                    TextLogger.Log(ex)
                    If velvatixContext.DebugMode OrElse velvatixContext.DesignMode Then
                        Dim oParentUserForm As FORMUC = Me.GetParent(Of FORMUC)()
                        If oParentUserForm IsNot Nothing Then oParentUserForm.Alert(ex.CreateVelvatixCmdArg())
                    End If
                End Try
            Next
            ' Writes out the per-column debug lines gathered in the loop.
            TextLogger.Flush()
        End Sub

        ''' <summary>
        ''' Returns an empty string unless the column's Tag holds a ColumnInfo whose sample cell
        ''' carries validation info and a parent UserForm exists. In that case the form's validation
        ''' message for that row is returned.
        ''' </summary>
        Private Function GetError(rowHandle As Integer, col As DataGridViewColumn) As String
            If col.Tag IsNot Nothing Then
                Dim oColId As ColumnInfo = TryCast(col.Tag, ColumnInfo)
                If oColId IsNot Nothing Then
                    Dim oCellinfo As CellInfo = oColId.SampleCellInfo()
                    If oCellinfo IsNot Nothing AndAlso Not oCellinfo._validationInfo Is Nothing Then
                        Dim oForm As UserForm = Me.GetParent(Of UserForm)()
                        If oForm IsNot Nothing Then Return oForm.ValidateCellValue(MyGridInfo, oColId, rowHandle)
                    End If
                End If
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' Tells the parent form that this grid is now the active editor.
        ''' </summary>
        Private Sub velvatixGrid_Enter(sender As Object, e As EventArgs) Handles Me.Enter
            Dim oUserForm As UserForm = Me.GetParent(Of UserForm)()
            If oUserForm IsNot Nothing Then oUserForm.EnterEditor(Me)
        End Sub

        ''' <summary>
        ''' Keyboard shortcuts: "q" focuses a button-edit cell, "." asks the form to delete a row,
        ''' "s" starts a lookup on a button-edit cell, and "-" appends an empty data row.
        ''' </summary>
        Private Sub velvatixGrid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
            If e.KeyChar = "q"c Then

                If CurrentCell IsNot Nothing Then
                    Dim oEdCell As velvatixButtonEditCell = TryCast(CurrentCell, velvatixButtonEditCell)
                    If oEdCell IsNot Nothing Then oEdCell.SetFocus()
                End If

            ElseIf e.KeyChar = "."c Then
                ' Deletion goes through the parent form rather than DeleteRow directly, and only
                ' when the grid currently allows deleting.
                If AllowUserToDeleteRows Then
                    If MyUserForm() IsNot Nothing Then MyUserForm().DeleteRow(MyGridInfo, Me)
                End If
            ElseIf e.KeyChar = "s"c Then
                If CurrentCell IsNot Nothing Then
                    Dim oEdCell As velvatixButtonEditCell = TryCast(CurrentCell, velvatixButtonEditCell)
                    If oEdCell IsNot Nothing Then
                        oEdCell.LookupForValue()
                    Else
                        Dim oCmbCell As velvatixComboCell = TryCast(CurrentCell, velvatixComboCell)

                    End If
                End If

            ElseIf e.KeyChar = "-"c AndAlso AllowUserToAddRows() Then
                If MyUserForm() IsNot Nothing Then
                    ' Saves the column and row before adding, because the current cell can move
                    ' when the table grows; the same position is then selected again.
                    Dim curCellIdx As Integer = CurrentCell.ColumnIndex
                    Dim curRowhandle As Integer = CurrentCell.RowIndex
                    ' Assumes the DataSource is a DataTable. The new row is appended to the table,
                    ' not inserted at the cursor.
                    CType(DataSource, DataTable).Rows.Add()
                    Me.Focus()
                    CurrentCell = Me.Item(curCellIdx, curRowhandle)

                End If
            End If
        End Sub


        ''' <summary>
        ''' Maps inversely onto the grid-wide ReadOnly flag.
        ''' </summary>
        Public Property Editable As Boolean Implements IpbsEditor.Editable
            Get
                Return Not Me.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                Me.ReadOnly = Not value
            End Set
        End Property

        ''' <summary>
        ''' Marks the event as cancelled whenever an exception is attached; the exception itself is
        ''' not inspected or logged.
        ''' </summary>
        Private Sub GridView1_InvalidValueException(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Me.DataError
            If e.Exception IsNot Nothing Then e.Cancel = True ' anything to do with the exception
        End Sub

        Private Sub GridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Me.CellValueChanged
            ' Values set while binding or restoring are not submitted.
            If _isInitializing Then Exit Sub
            Dim oParent As UserForm = Me.GetParent(Of UserForm)()
            If oParent IsNot Nothing Then
                Dim oCell As DataGridViewCell = Nothing
                ' Header events have a negative index, so oCell stays Nothing and an empty string
                ' is submitted as the value.
                If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then oCell = Me.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ' Only submits when the current row is backed by a data item. The check is on
                ' CurrentRow, not on the row that raised the event.
                If Me.CurrentRow IsNot Nothing AndAlso Me.CurrentRow.DataBoundItem IsNot Nothing Then
                    oParent.SubmitCellValue(MyGridInfo, Me, New CellChangedArgs With {.FieldName = Me.Columns(e.ColumnIndex).DataPropertyName, .RowHandle = e.RowIndex, .Value = If(oCell Is Nothing, String.Empty, oCell.Value)})

                End If

            End If

        End Sub

        Private Sub GridView1_NewRowAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Me.RowsAdded

            ' Rows filled by binding during initialisation do not call UserForm.AddRow; only rows
            ' added afterwards do.
            If _isInitializing Then Exit Sub
            Dim oParentUserForm As UserForm = MyUserForm()
            If oParentUserForm IsNot Nothing Then oParentUserForm.AddRow(MyGridInfo, Me)

        End Sub

        Private Sub velvatixGrid_SelectionChanged(sender As Object, e As EventArgs) Handles Me.SelectionChanged
            ' Only the first selected cell is considered. If it is a button-edit cell, its text
            ' box events are hooked.
            If SelectedCells Is Nothing OrElse SelectedCells.Count = 0 Then Exit Sub
            Dim oCell As velvatixButtonEditCell = TryCast(SelectedCells(0), velvatixButtonEditCell)
            If oCell IsNot Nothing Then oCell.HookTextBoxEvent()

        End Sub


        ''' <summary>
        ''' A new value clears the cached key columns, read-only columns and BO dictionary so they
        ''' are reloaded for the new type. Null is stored as an empty string, and setting the same
        ''' value keeps the caches.
        ''' </summary>
        Friend Property ObjectType As String
            Get
                Return _objectType
            End Get
            Set(value As String)
                value = Nz(value, String.Empty)
                If Not value.Equals(_objectType) Then
                    _objectType = value
                    _keyColumns = Nothing
                    _readOnlyColumns = Nothing
                    _boDic = Nothing
                End If
            End Set
        End Property
        Private _objectType As String = String.Empty
        Private _keyColumns As List(Of String) = Nothing
        Private _readOnlyColumns As List(Of String) = Nothing
        ''' <summary>
        ''' Loaded from BOFactory on first use for the current object type and cached until
        ''' ObjectType changes.
        ''' </summary>
        Private Function GetKeyColumns() As List(Of String)
            If _keyColumns Is Nothing Then _keyColumns = BOFactory.GetKeys(_objectType)
            Return _keyColumns
        End Function

        ''' <summary>
        ''' Cached in the same way as the key columns.
        ''' </summary>
        Private Function ReadOnlyColumns() As List(Of String)
            If _readOnlyColumns Is Nothing Then _readOnlyColumns = BOFactory.GetReadonlyProperties(_objectType)
            Return _readOnlyColumns
        End Function

        Public Function SaveSettings() As System.Xml.Linq.XElement Implements IpbsEditor.SaveSettings
            Return Nothing
        End Function

        ''' <summary>
        ''' Element names match the field names. Missing elements fall back to these defaults: cell
        ''' colours off, adding and deleting allowed, empty object type, and commands with no text,
        ''' no confirmation and RunImmediately False.
        ''' </summary>
        Public Sub RestoreSettings(settingXML As System.Xml.Linq.XElement) Implements IpbsEditor.RestoreSettings
            Dim gridLayout As String
            Dim customEditor As String

            'Initialize columns (styleremplate and so on)
            _isInitializing = True

            ' Column formats are applied before the layout string is restored, so a stored layout
            ' is applied over them.
            InitializeColumns() 'reads thing from the classobject, Doesn’t need saving the class names
            ' Assigned through the property so that a changed column name also resets the cached
            ' lock column index.
            LockStatusColumn = Nz(settingXML...<LockStatusColumn>.Value, String.Empty)

            'Load layout settings from XML 
            _useCellColor = CBool(Nz(settingXML...<_useCellColor>.Value, CStr(False)))
            _AllowsAddRows = CBool(Nz(settingXML...<_AllowsAddRows>.Value, CStr(True)))
            _AllowsDeleteRows = CBool(Nz(settingXML...<_AllowsDeleteRows>.Value, CStr(True)))
            ' Written to the field directly, bypassing the ObjectType setter, so the cached key,
            ' read-only and BO lists are not cleared here.
            _objectType = Nz(settingXML...<_objectType>.Value, String.Empty)

            ' Each command is replaced by a fresh URLCommand built from the attributes of its own
            ' element.
            SelectCommand = New URLCommand()
            SelectCommand.CommandText = Nz(settingXML...<SelectCommand>.@CommandText, String.Empty)
            SelectCommand.Confirmation = Nz(settingXML...<SelectCommand>.@Confirmation, String.Empty)
            SelectCommand.RunImmediately = CBool(Nz(settingXML...<SelectCommand>.@RunImmediately, CStr(False)))

            DeleteCommand = New URLCommand()
            DeleteCommand.CommandText = Nz(settingXML...<DeleteCommand>.@CommandText, String.Empty)
            DeleteCommand.Confirmation = Nz(settingXML...<DeleteCommand>.@Confirmation, String.Empty)
            DeleteCommand.RunImmediately = CBool(Nz(settingXML...<DeleteCommand>.@RunImmediately, CStr(False)))

            InsertUpdateCommand = New URLCommand()
            InsertUpdateCommand.CommandText = Nz(settingXML...<InsertUpdateCommand>.@CommandText, String.Empty)
            InsertUpdateCommand.Confirmation = Nz(settingXML...<InsertUpdateCommand>.@Confirmation, String.Empty)
            InsertUpdateCommand.RunImmediately = CBool(Nz(settingXML...<InsertUpdateCommand>.@RunImmediately, CStr(False)))


            ' The grid layout and custom editors are stored compressed; each is decompressed only
            ' when non-empty.
            gridLayout = Nz(settingXML...<GridView>.Value, String.Empty)
            If Not String.IsNullOrEmpty(gridLayout) Then Me.RestoreLayoutFromString(Compressor.Decompress(gridLayout))

            customEditor = Nz(settingXML...<CustomEditors>.Value, String.Empty)
            If Not String.IsNullOrEmpty(customEditor) Then Me.RestoreCustomEditorsFromString(Compressor.Decompress(customEditor))

            'load popup sizes
            For Each popuXML In settingXML...<popup>
                Dim colName As String = Nz(popuXML.@column, String.Empty)
                ' A missing Height or Width attribute becomes 0.
                Dim ihgieght As Integer = Nz(popuXML.@Height, CStr(0)).ToInteger
                Dim iWidth As Integer = Nz(popuXML.@Width, CStr(0)).ToInteger
                Dim strLayout As String = Nz(popuXML.@Layout, String.Empty)
                ' If a column name appears more than once, the first entry wins. Because the
                ' dictionary is never cleared, a later RestoreSettings also leaves existing
                ' entries unchanged.
                If Not columnPopups.ContainsKey(colName) Then
                    columnPopups.Add(colName, New PopupSetting() With {.Width = iWidth, .Height = ihgieght, .Layout = strLayout})
                End If
            Next
        End Sub

        ''' <summary>
        ''' Must follow RestoreSettings and ends initialisation. Permission names are
        ''' "&lt;type&gt;.Delete", "&lt;type&gt;.Create" and "&lt;type&gt;.Amend"; for example, type
        ''' "Invoice" checks "Invoice.Delete". These checks can only clear flags, never set them,
        ''' and they are skipped entirely when no object type is set.
        ''' </summary>
        Public Sub SettingsAfterRestoring() Implements IpbsEditor.SettingsAfterRestoring
            If Not String.IsNullOrEmpty(_objectType) Then
                MyGridInfo.SetPrimaryKeys(_objectType)
                If _AllowsDeleteRows Then
                    If Not Permission.isPermited(String.Format("{0}.Delete", _objectType)) Then
                        _AllowsDeleteRows = False
                        TextLogger.Debug("Security setting disable deletion of '{0}' for user {1}", _objectType, velvatixContext.CurrentUserCode)
                    End If
                End If
                If _AllowsAddRows Then
                    If Not Permission.isPermited(String.Format("{0}.Create", _objectType)) Then
                        _AllowsAddRows = False
                        TextLogger.Debug("Security setting disable create of '{0}' for user {1}", _objectType, velvatixContext.CurrentUserCode)
                    End If
                End If
                ' Unlike the add and delete checks, the Amend check does not depend on a prior
                ' flag, because no settings flag exists for editing.
                If Not Permission.isPermited(String.Format("{0}.Amend", _objectType)) Then
                    _AllowsEditRows = False
                    TextLogger.Debug("Security setting disable amend of '{0}' for user {1}", _objectType, velvatixContext.CurrentUserCode)
                End If
            End If
            AllowUserToResizeColumns = True
            AllowUserToResizeRows = True
            ShowRowErrors = True

            Dim oForm As UserForm = Me.GetParent(Of UserForm)()
            ' Add and delete rights are set only when there is no area list, the list is empty, or
            ' it contains this range name. Adding needs both the add flag and the edit flag.
            ' Outside those areas only Editable is set, and AllowUserToAddRows and
            ' AllowUserToDeleteRows keep their current values.
            If oForm IsNot Nothing Then
                If oForm._editableAreas Is Nothing OrElse _
                        oForm._editableAreas.Count = 0 OrElse
                        oForm._editableAreas.Contains(MyGridInfo._nameRange) Then
                    Me.Editable = _AllowsEditRows
                    If _AllowsAddRows AndAlso _AllowsEditRows Then
                        Me.AllowUserToAddRows = True
                    Else
                        Me.AllowUserToAddRows = False
                    End If
                    If _AllowsDeleteRows Then
                        Me.AllowUserToDeleteRows = True
                    Else
                        Me.AllowUserToDeleteRows = False
                    End If
                Else
                    Me.Editable = _AllowsEditRows

                End If

            End If
            ' Each column's ReadOnly flag follows its ColumnInfo.Editable, sorting stays off, and
            ' colours are taken from the sample cell when _useCellColor is set.
            Dim oDic As Dictionary(Of String, ColumnInfo) = MyGridInfo.GetColumnInfoDic
            For Each oGdvColumn As DataGridViewColumn In Columns
                If oDic.ContainsKey(oGdvColumn.DataPropertyName) Then
                    oGdvColumn.ReadOnly = Not oDic(oGdvColumn.DataPropertyName).Editable
                    oGdvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                    If _useCellColor Then
                        oGdvColumn.DefaultCellStyle.BackColor = oDic(oGdvColumn.DataPropertyName).SampleCellInfo.BackColor
                        oGdvColumn.DefaultCellStyle.ForeColor = oDic(oGdvColumn.DataPropertyName).SampleCellInfo.ForeColor
                    End If
                End If
            Next
            ' From this point, cell changes, added rows and deletions are passed to the form.
            _isInitializing = False
        End Sub


        ''' <summary>
        ''' Exposes the base row count through the interface as a method.
        ''' </summary>
        Public Shadows Function RowCount() As Integer Implements ITabularControl.RowCount
            Return MyBase.RowCount
        End Function

        ''' <summary>
        ''' Copies one Excel row back into the grid row's DataRow. The grid row index is mapped to
        ''' an Excel row, and each named column is read from its ExcelColIdx and parsed by the
        ''' table's parser at the same position in MyGridInfo.Columns.
        ''' </summary>
        Public Sub ReloadRowFromXls(_Xls As FlexCel.XlsAdapter.XlsFile, RowId As Integer) Implements ITabularControl.ReloadRowFromXls
            Dim oSheetIdx As Integer = MyGridInfo.SheetIdx
            Dim ExcelRowId As Integer = MyGridInfo.GetExcelRowIndex(RowId)

            Dim oRow As DataGridViewRow = Me.Rows(RowId)
            ' Rows with no bound data item are left untouched.
            If oRow.DataBoundItem Is Nothing Then Exit Sub
            Dim currentRow As DataRow = CType(CType(oRow.DataBoundItem, DataRowView).Row, DataRow)
            Dim oTable As DataTable = currentRow.Table
            Dim oParser As Dictionary(Of Integer, velvatixParse) = oTable.MyParser()
            Dim changed As Boolean = False
            For colIdx As Integer = 0 To MyGridInfo.Columns.Count - 1
                Dim oColInfo As ColumnInfo = MyGridInfo.Columns(colIdx)
                Dim newvalue As Object
                If Not String.IsNullOrEmpty(oColInfo.ColumnName) Then
                    Dim cellValue As String = _Xls.ReadCell(oSheetIdx, oColInfo.ExcelColIdx, ExcelRowId)
                    newvalue = oParser(colIdx).Parse(cellValue)
                    ' Once one value differs, every later column is assigned without comparing.
                    If changed OrElse Not newvalue.Equals(currentRow(oColInfo.ColumnName)) Then
                        currentRow(oColInfo.ColumnName) = newvalue
                        changed = True
                    End If

                End If
            Next
            ' Only after a real change is the grid refreshed, the parent XlsUserForm's editors
            ' updated, and focus returned to the grid.
            If changed Then
                Update()
                Dim oParetnForm As XlsUserForm = Me.GetParent(Of XlsUserForm)()
                If oParetnForm IsNot Nothing Then oParetnForm.UpdateUserForm_Editors()

                Focus()
            End If
        End Sub

        Friend Sub DeleteRow(pRowHandle As Integer)
            ' Ignored during initialisation. When an object type is set and the user lacks its
            ' Delete permission, an alert is shown and nothing is removed.
            If _isInitializing Then Exit Sub
            If Not String.IsNullOrEmpty(_objectType) AndAlso Not Permission.isPermited(String.Format("{0}.Delete", _objectType)) Then
                Me.AlertError("You need permission in order to delete '{0}'. Contact your Lanletec admin", _objectType)
                Exit Sub
            End If

            Me.Rows.RemoveAt(pRowHandle)

            'Row deleted, try adjust focus somewhere
            If pRowHandle > 0 AndAlso Rows.Count > pRowHandle Then
                Me.CurrentCell = Rows(pRowHandle - 1).Cells(0)
                Focus()
            Else
                If Rows.Count > 0 Then
                    Me.CurrentCell = Rows(Rows.Count - 1).Cells(0)
                    Focus()
                End If

            End If
        End Sub
        ''' <summary>
        ''' Routes the interface call to the Friend DeleteRow, including its initialisation and
        ''' permission checks.
        ''' </summary>
        Private Sub DeleteRow1(pRowHandle As Integer) Implements ITabularControl.DeleteRow
            Me.DeleteRow(pRowHandle)
        End Sub

        'Returns a list of selected row handles in the grid.
        Friend Function GetSelectedIndices() As List(Of Integer)
            ' When no whole rows are selected, the current row alone is returned. With no current
            ' row either, the result is an empty list.
            Dim sc As DataGridViewSelectedRowCollection = Me.SelectedRows
            If sc.Count = 0 AndAlso CurrentRow IsNot Nothing AndAlso CurrentRow.Index >= 0 Then
                Dim oList As New List(Of Integer)
                oList.Add(CurrentRow.Index)
                Return oList
            End If
            Return (From idx As DataGridViewRow In sc.Cast(Of DataGridViewRow)() Select idx.Index).ToList
        End Function

        Private Function GetSelectedIndices1() As List(Of Integer) Implements ITabularControl.GetSelectedIndices
            Return Me.GetSelectedIndices
        End Function


        Public ReadOnly Property IsValid As Boolean Implements ITabularControl.IsValid
            Get
                Return _hasError

            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing for a handle outside 0 to RowCount - 1; otherwise BOFactory converts the
        ''' row to a dictionary.
        ''' </summary>
        Public Function GetRowDictionaryAtIndex(pRowHandle As Integer) As Dictionary(Of String, String) Implements ISupportsDictionaryRows.GetRowDictionaryAtIndex
            If pRowHandle >= 0 AndAlso pRowHandle < Me.RowCount Then
                Dim oRow As DataGridViewRow = Me.Rows(pRowHandle)
                Return BOFactory.Obj2Dictionary(oRow)
            End If
            Return Nothing
        End Function

        Private _hasError As Boolean = True
        Public Property DeleteCommand As New URLCommand Implements ITabularControl.DeleteCommand
        Public Property InsertUpdateCommand As New URLCommand
        Public Property SelectCommand As New URLCommand

        ''' <summary>
        ''' -1 means the lock column has not been resolved yet. It is reset whenever
        ''' LockStatusColumn changes.
        ''' </summary>
        Private _lockColumnIndex As Integer = -1
        Private _lockStatusColumn As String = String.Empty


        Public Property LockStatusColumn As String
            Get
                Return _lockStatusColumn
            End Get
            Set(value As String)
                value = Nz(value, String.Empty)
                If Not value.Equals(_lockStatusColumn) Then
                    _lockColumnIndex = -1
                    _lockStatusColumn = value
                End If
            End Set
        End Property

        Private _boDic As Dictionary(Of String, Object) = Nothing
        ''' <summary>
        ''' Created empty on first use, and dropped when ObjectType changes.
        ''' </summary>
        Private Function GetBODic() As Dictionary(Of String, Object)
            If _boDic Is Nothing Then _boDic = New Dictionary(Of String, Object)
            Return _boDic
        End Function


        Public Property MyCellinfo As CellInfo Implements IpbsEditor.MyCellinfo

        Public Sub UpdateControlValue() Implements IpbsEditor.UpdateControlValue

        End Sub
        ''' <summary>
        ''' Always returns False, so the grid never shows a caption text.
        ''' </summary>
        Public Function TextVisible() As Boolean Implements IAmNotAContainer.TextVisible
            Return False
        End Function


        Public Property Value As String Implements IpbsEditor.Value
            Get
                Return String.Empty
            End Get
            Set(value As String)

            End Set
        End Property


    End Class

End Namespace
