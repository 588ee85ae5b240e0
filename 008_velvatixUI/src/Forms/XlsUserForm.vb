Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Csla

Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.Forms
Imports velvatix.BO.BusinessRules
Imports velvatix.BO.Enums
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.UI.Layout
Imports velvatix.UI.Extensions

Namespace Forms
Partial Public Class XlsUserForm
    Inherits UserForm

#Region " Attributes and Properties "
    ''' <summary>
    ''' Workbook behind the form. A constructor supplies it, or GetXLS opens it from the template,
    ''' and every cell read and write in this class goes through it.
    ''' </summary>
    Private _xls As XlsFile = Nothing
    ''' <summary>
    ''' Edited single-cell infos that have not yet been written into the workbook, keyed by
    ''' CellInfo.ToString. Adding a key that is already present replaces the earlier entry, so only
    ''' the latest edit per cell is written.
    ''' </summary>
    Protected _dirtyList As Dictionary(Of String, CellInfo)
    ''' <summary>
    ''' Cached cell infos built by GetXlsCellInfos. UpdateUserForm_Editors sets this back to Nothing
    ''' after each recalculation so that values are read again from the workbook.
    ''' </summary>
    Private _cellInfoList As List(Of CellInfo)
    ''' <summary>
    ''' Cached table ranges whose names start with t_ or grid_. This class builds the list once and
    ''' never clears it.
    ''' </summary>
    Private _gridInfoList As List(Of TableRangeInfo)
    ''' <summary>
    ''' Cached table ranges whose names start with tree_. Like the grid list, it is built once and
    ''' reused.
    ''' </summary>
    Private _treeInfoList As List(Of TableRangeInfo)
#End Region

#Region " Create xls and its corresponding userform "
    ''' <summary>
    ''' Returns the cached workbook. When there is none, or Reload is True, it opens a new XlsFile
    ''' from the report template path returned by FlexcelRepository.CreateTemplateIfNotExists.
    ''' Reloading replaces the cached object, so edits held only in the previous workbook are no
    ''' longer seen by the form.
    ''' </summary>
    Public Function GetXLS(Optional Reload As Boolean = False) As XlsFile
        If _xls Is Nothing OrElse Reload Then
            Dim TemplateFullName = FlexcelRepository.CreateTemplateIfNotExists(_pbfInfo.ReportTemplate)
            ' The True argument lets a later Save overwrite an existing file, which matters for
            ' Output.
            _xls = New XlsFile(True)
            _xls.Open(TemplateFullName)
        End If
        Return _xls
    End Function
    ''' <summary>
    ''' Reads the current workbook into a dictionary of form variables. PrepareCommand uses this
    ''' dictionary to fill command placeholders.
    ''' </summary>
    Public Overrides Function GetFormVariables() As Dictionary(Of String, Object)
        Dim preader As New ExcelReader(GetXLS(False))
        Return preader.ReadToDictionary(True)
    End Function

    ''' <summary>
    ''' Create new xlsuserform with an empty template xls based on a pbf 
    ''' </summary>
    ''' <param name="pXls">Xls as the base of the user form</param>
    ''' <param name="FormInfo">corresponding pbf information</param>
    ''' <param name="ReadOnlyMode">read-only flag as a boolean string</param>
    ''' <remarks>Manually call GetXLS at client side due to the memory limit of call back</remarks>
    Public Sub New(ByVal pXls As XlsFile, ByVal FormInfo As PBFInfo, ByVal ReadOnlyMode As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The workbook passed in is cached directly, so GetXLS only opens the template if it is
        ' later called with Reload.
        _xls = pXls
        _pbfInfo = FormInfo
        ' The prefix removal runs here, before the form reads any cell infos from the workbook.
        _xls.RemoveLanletecXLPrefixInFunctions()
        ' CBool on a string accepts True or False in any letter case, or numeric text. Any other
        ' text throws InvalidCastException, so callers must pass a boolean string.
        _isReadonly = CBool(ReadOnlyMode)
        _isNew = True
    End Sub

    ''' <summary>
    '''  Create an Xls UserForm based on a PFD, reading data from serialized xls data
    ''' </summary>
    ''' <param name="pFormData">PFD obj contains data format, pbfinfo and serialized xls data of the entire form </param>
    ''' <param name="ReadOnlyMode">read-only flag as a boolean string</param>
    ''' <remarks>Manually call GetXLS at client side due to the memory limit of call back</remarks>
    Public Sub New(ByVal pFormData As PFD, ByVal ReadOnlyMode As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The workbook and its PBF information both come from the stored form data rather than
        ' from the template.
        _xls = pFormData.GetXls
        _pbfInfo = pFormData.GetPbfInfo
        _isReadonly = CBool(ReadOnlyMode)
        ' A locked form goes through BurnDownFormulas instead of the prefix removal applied to an
        ' unlocked one.
        If pFormData.IsLocked Then
            BurnDownFormulas()
        Else
            _xls.RemoveLanletecXLPrefixInFunctions()
        End If
        ' The new flag is taken from the stored data, whereas the template constructor always sets
        ' it to True.
        _isNew = pFormData.IsNew
    End Sub

    ''' <summary>
    ''' Builds layout items in a fixed sequence: single-cell editors in tab-group order, then grids,
    ''' then trees. Each item is added both to FLC and to _myLayoutControlItems, so both hold the
    ''' same order.
    ''' </summary>
    Protected Overrides Sub AddFormControl()
        Dim allnames = New List(Of String)
        For Each info In GetXlsCellInfos()
            Dim preditor As LayoutControlItem
            ' A control type registered in _convertedControls under the cell name overrides the
            ' default. Otherwise CtrlType.None leaves the choice to the factory.
            If _convertedControls.ContainsKey(info.Name) Then
                preditor = velvatixEditorFactory.BuildLayoutControlItem(info, _convertedControls(info.Name))
            Else
                preditor = velvatixEditorFactory.BuildLayoutControlItem(info, CtrlType.None)
            End If
            ' Control names are kept unique in the layout. When a control name has already been
            ' seen, the control is renamed to "ctr" plus its layout item's Name. For example, a
            ' second control named txtSum becomes "ctr" & preditor.Name. The new name is not added
            ' to allnames.
            If preditor.Control IsNot Nothing Then
                Dim name = preditor.Control.Name
                If (Not allnames.Contains(name)) Then
                    allnames.Add(name)
                Else
                    preditor.Control.Name = "ctr" & preditor.Name
                End If
            End If

            FLC.AddItem(preditor)
            _myLayoutControlItems.Add(preditor)
        Next

        ' Grid and tree items are added without the duplicate-name check used for cell editors.
        For Each info In GetXlsGridInfos()
            Dim pEditor = velvatixEditorFactory.BuildGridLayoutcontrolItem(info)
            FLC.AddItem(pEditor)
            _myLayoutControlItems.Add(pEditor)
        Next

        For Each info In GetXlsTreeInfos()
            Dim pEditor = velvatixEditorFactory.BuildTreeLayoutControlItem(info)
            FLC.AddItem(pEditor)
            _myLayoutControlItems.Add(pEditor)
        Next
    End Sub

#End Region

#Region " Submit Value from Control to Xls "
    ''' <summary>
    ''' Single-cell editors pass their cell info and their current text. Grid and tree edits arrive
    ''' through SubmitCellValue instead.
    ''' </summary>
    Public Overrides Sub SubmitValue(ByVal pEditor As IpbsEditor)
        SubmitXlsValue(pEditor.MyCellinfo, pEditor.Value)
    End Sub

    ''' <summary>
    ''' write the change of a cell value to xls cell with clientside validation
    ''' </summary>
    ''' <param name="Info">CellInfo of the editor</param>
    ''' <param name="NewValue">new value as string</param>
    Private Sub SubmitXlsValue(ByVal Info As CellInfo, ByVal NewValue As String)
        ' Text matching the Excel error values #NAME? or #VALUE! is ignored before any other
        ' check, so an error shown by an editor is never written back as input.
        If NewValue.MatchesRegExp("\#NAME\?|\#VALUE\!", True) Then Exit Sub
        If Info Is Nothing Then Exit Sub
        ' Validation runs only for cells set to show error messages. On failure the header and
        ' message are shown in a dialog, and every editor is refreshed from the workbook so the
        ' rejected text is replaced by the stored value.
        If Info.ShowErrorMessage Then
            TextLogger.Debug("Check if entered value '{0}' is valid at cell {1}", Info.CellValue, Info.CellAddress)
            If Not Info.CheckCellValidation(GetXLS(False), NewValue) Then
                ConfirmDialog.Confirm("{0}:{1}", Info.GetCellErrorMessageHeader, Info.GetCellErrorMessage)
                NewValue = Info.Text
                UpdateUserForm_Editors()
                Exit Sub
            Else
                TextLogger.Debug("Value '{0}' is valid at cell {1}", Info.CellValue, Info.CellAddress)
            End If
        End If
        Dim nnewValue = NewValue.Trim
        ' Clearing an editor whose template cell holds a formula restores that formula instead of
        ' writing a blank. For example, with template "=B2*2" and displayed text "10", clearing
        ' the field sets the value to "=B2*2", which SetCellValue then writes as a formula. If the
        ' displayed text is already empty, the blank is kept.
        If String.IsNullOrEmpty(nnewValue) AndAlso Info.TemplateFormula.StartsWith("=") AndAlso Not String.IsNullOrEmpty(Info.Text) Then
            nnewValue = Info.TemplateFormula
        End If
        ' The value is compared with the trimmed displayed text. When they are equal, nothing is
        ' written and nothing is recalculated.
        If Not Info.Text.Trim = nnewValue Then
            TextLogger.Debug("Changing cell {2} info value from '{0}' to '{1}'", Info.Value, nnewValue, Info.CellAddress)
            Info.Value = nnewValue
            ' The write happens only when the CellInfo reports itself dirty after the assignment.
            ' In that case the cell is queued, and the queue is written and recalculated at once,
            ' so each accepted edit causes a full Recalc.
            If (Info.IsDirty) Then
                TextLogger.Debug("Changed cell {0} is added to the dirty list", Info.CellAddress)
                AddDirtyCellInfo(Info)
                UpdateAndRecalculateXls(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one value into the workbook. A string starting with "=" is written as a TFormula. If
    ''' the formula cannot be built, the exception message is stored in the cell as text, so the
    ''' edit does not fail. Any other value is written as it is. The -1 format index keeps the
    ''' cell's existing format.
    ''' </summary>
    Private Sub SetCellValue(ByVal CellValue As Object, ByVal sIdx As Integer, ByVal rIdx As Long, ByVal cIdx As Integer)
        If TypeOf (CellValue) Is String AndAlso CellValue.ToString.StartsWith("=") Then
            Try
                _xls.SetCellValue(sIdx, rIdx, cIdx, New TFormula(CStr(CellValue)), -1)
            Catch ex As Exception
                _xls.SetCellValue(sIdx, rIdx, cIdx, ex.Message, -1)
            End Try
        Else
            _xls.SetCellValue(sIdx, rIdx, cIdx, CellValue, -1)
        End If
    End Sub
    ''' <summary>
    ''' Returns an empty string when the cell is valid, or "header:message" when it is not. A
    ''' negative row handle has no workbook row, so it is always treated as valid. Otherwise the
    ''' grid row is mapped to its Excel row, and the sheet and column come from the grid and column
    ''' infos.
    ''' </summary>
    Friend Overrides Function ValidateCellValue(ByVal pGridInfo As TableRangeInfo, ByVal pColinfo As ColumnInfo, ByVal pRowHandle As Integer) As String
        Dim rIndex As Integer = pRowHandle
        If pRowHandle >= 0 Then
            Dim sIndex, cIndex As Integer
            sIndex = pGridInfo.SheetIdx
            cIndex = pColinfo.ExcelColIdx
            rIndex = pGridInfo.GetExcelRowIndex(rIndex)

            Dim xinfo = _xls.ReadCellInfo(sIndex, rIndex, cIndex)
            If Not xinfo.IsValid Then
                Return String.Format("{0}:{1}", xinfo.GetCellErrorMessageHeader, xinfo.GetCellErrorMessage)
            End If
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Puts the sample cell's formula into the target cell by inserting one copied cell with
    ''' ShiftRangeDown in OnlyFormulas mode. A sample with no formula does nothing.
    ''' InsertAndCopyRange works on the active sheet, so the target sheet is made active first and
    ''' the previous one restored afterwards. Exceptions are logged and not rethrown.
    ''' </summary>
    Private Sub CopySampleFormula(ByVal Sample As CellInfo, ByVal sIdx As Integer, ByVal rIdx As Long, ByVal cIdx As Integer)
        Try
            If Sample Is Nothing OrElse String.IsNullOrEmpty(Sample.Formula) Then Exit Sub
            Dim sourceRange As New TXlsCellRange(Sample.Row, Sample.Col, Sample.Row, Sample.Col)
            Dim tmp As Integer = _xls.ActiveSheet
            _xls.ActiveSheet = sIdx
            _xls.InsertAndCopyRange(sourceRange, rIdx, cIdx, 1, TFlxInsertMode.ShiftRangeDown, TRangeCopyMode.OnlyFormulas, _xls, Sample.Sheet)
            _xls.ActiveSheet = tmp
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets a grid cell to its column's sample formula. A negative row handle, such as a pending
    ''' new row, is mapped to the grid's last row. A field with no column info is ignored. The order
    ''' matters: copy, mark dirty, recalculate, then reload the row and the editors, so that both
    ''' show computed values.
    ''' </summary>
    Friend Overrides Sub ResetCellValue(ByVal pGridInfo As TableRangeInfo, ByVal Grid As ITabularControl, ByVal e As CellChangedArgs)
        Dim RowHandle As Integer = e.RowHandle
        If e.RowHandle < 0 Then
            RowHandle = Grid.RowCount - 1
        End If
        Dim ColName As String = e.FieldName
        Dim ColDic = pGridInfo.GetColumnInfoDic
        If Not ColDic.ContainsKey(ColName) Then Exit Sub

        Dim cinfo As ColumnInfo = ColDic(ColName)
        Dim sIndex, cIndex As Integer
        Dim rIndex As Long
        sIndex = pGridInfo.SheetIdx
        cIndex = cinfo.ExcelColIdx
        rIndex = pGridInfo.GetExcelRowIndex(RowHandle)
        CopySampleFormula(cinfo.SampleCellInfo, sIndex, rIndex, cIndex)
        _isDirty = True
        _xls.Recalc(False)
        Grid.ReloadRowFromXls(_xls, RowHandle)
        UpdateUserForm_Editors()
    End Sub

    ''' <summary>
    ''' Write tree view or grid view CellChanged value to Xls 
    ''' </summary>
    ''' <param name="pGridInfo">GridInfo that contains the change</param>
    ''' <param name="Grid">Grid that triggered the Cell Changed event</param>
    ''' <param name="e">Cell Changed argments, contains RowHandle, Coordinate and new value</param>
    Friend Overrides Sub SubmitCellValue(ByVal pGridInfo As TableRangeInfo, ByVal Grid As ITabularControl, ByVal e As CellChangedArgs)
        ' Row handles are resolved the same way as in ResetCellValue, and unknown fields are
        ' ignored in the same way.
        Dim RowHandle As Integer = e.RowHandle
        If e.RowHandle < 0 Then
            RowHandle = Grid.RowCount - 1
        End If
        Dim ColName As String = e.FieldName
        Dim ColDic = pGridInfo.GetColumnInfoDic
        If Not ColDic.ContainsKey(ColName) Then Exit Sub

        Dim cinfo As ColumnInfo = ColDic(ColName)
        Dim sIndex, cIndex As Integer
        Dim rIndex As Long
        sIndex = pGridInfo.SheetIdx
        cIndex = cinfo.ExcelColIdx
        rIndex = pGridInfo.GetExcelRowIndex(RowHandle)

        Dim CellValue As Object = e.Value

        ' An emptied cell in a column whose sample has a formula is not written. The grid row is
        ' reloaded from the workbook, so the cell shows its formula result again. Emptiness is
        ' judged on DNz of the value with an empty default.
        If DNz(CellValue, String.Empty) = String.Empty AndAlso cinfo.SampleCellInfo IsNot Nothing AndAlso Not String.IsNullOrEmpty(cinfo.SampleCellInfo.Formula) Then
            Grid.ReloadRowFromXls(_xls, RowHandle)
            Exit Sub
        End If

        ' Grid edits are written to the workbook immediately instead of going through _dirtyList.
        ' After the recalculation, the reloaded row and the header editors show the dependent
        ' results.
        SetCellValue(CellValue, sIndex, rIndex, cIndex)
        _isDirty = True
        _xls.Recalc(False)
        Grid.ReloadRowFromXls(_xls, RowHandle)
        UpdateUserForm_Editors()
    End Sub

    ''' <summary>
    ''' Queues a cell for the next workbook write. The key is info.ToString, so two infos with the
    ''' same string share one slot and the later one wins. Queuing also marks the form dirty.
    ''' </summary>
    Private Sub AddDirtyCellInfo(ByVal info As CellInfo)
        If _dirtyList Is Nothing Then
            _dirtyList = New Dictionary(Of String, CellInfo)
        End If
        If (_dirtyList.ContainsKey(info.ToString)) Then
            _dirtyList.Remove(info.ToString)
        End If
        _dirtyList.Add(info.ToString, info)
        _isDirty = True
    End Sub

    ''' <summary>
    ''' Writes every queued cell, clears the queue, then recalculates once and refreshes the
    ''' editors. When the queue is empty, recalculation happens only if ForceUpdate is True.
    ''' SubmitXlsValue passes False, but it has always just queued a cell before calling.
    ''' </summary>
    Private Sub UpdateAndRecalculateXls(Optional ByVal ForceUpdate As Boolean = False)
        If _dirtyList IsNot Nothing AndAlso _dirtyList.Count > 0 Then
            TextLogger.Debug("Updating to XLS, the dirty list hase {0} item", _dirtyList.Count)
            For Each entry In _dirtyList
                Dim info = entry.Value
                TextLogger.Debug("Submit value '{0}' to xls cell {1}", info.CellValue, info.CellAddress)
                SetCellValue(info.CellValue, info.Sheet, info.Row, info.Col)
            Next
            _dirtyList.Clear()
            TextLogger.Debug("Done update, clear the dirty list and recalculate excel")
            _xls.Recalc(False)
            UpdateUserForm_Editors()
        Else
            If (ForceUpdate) Then
                _xls.Recalc(False)
                UpdateUserForm_Editors()
            End If
        End If
    End Sub

#End Region

#Region " Copy xls formulas & paste values "
    ''' <summary>
    ''' Insert a row to the xls according to the pGridInfo.
    ''' Actually we don't insert XLS row, we copy and insert from sample row to make row formulas consistent
    ''' </summary>
    Friend Overrides Sub AddRow(ByVal pGridInfo As TableRangeInfo, ByVal gv As ITabularControl)
        ' Read-only forms ignore the request. The target is the Excel row after the last grid row.
        ' The sample row comes from the range info; when that is negative, the row two above the
        ' target is used, and when that is not positive, the target row itself is used. For
        ' example, if the target maps to row 15 and no sample is set, the sample is row 13.
        If _isReadonly Then Exit Sub
        Dim tmpSheetIdx As Integer = _xls.ActiveSheet
        _xls.ActiveSheet = pGridInfo.SheetIdx
        Dim targetRow, sampleRow As Integer
        targetRow = pGridInfo.GetExcelRowIndex(gv.RowCount)
        sampleRow = pGridInfo.GetExcelSampleRowIndex
        If sampleRow < 0 Then sampleRow = targetRow - 2
        If sampleRow <= 0 Then sampleRow = targetRow
        _xls.InsertRows(targetRow - 1, sampleRow)
        _xls.ActiveSheet = tmpSheetIdx
    End Sub

    Friend Overrides Sub DeleteRow(ByVal pGridInfo As velvatix.BO.Forms.TableRangeInfo, gv As ITabularControl)
        If _isReadonly Then Exit Sub
        ' Walks the selection from its last entry to its first. When the indices ascend, lower
        ' rows are removed first, so the handles of rows above stay valid.
        Dim RowHandles = gv.GetSelectedIndices
        Dim tot As Integer = RowHandles.Count()
        If tot <= 0 Then Exit Sub

        _isDirty = True
        Dim tmpKeyName As String = String.Empty
        Dim deleteWithoutConfirm As Boolean = False
        For idx As Integer = 1 To tot
            Dim pos As Integer = RowHandles(tot - idx)
            If pos >= 0 Then
                ' When a delete command is configured, its placeholders are filled from the row's
                ' values. Commands marked RunImmediately run now: custom-scheme URLs go silently
                ' through the parent cmdUIPart, and other commands go to Process_Start. All other
                ' commands wait in _batchCommands until ReadUserForm2PFD.
                If Not String.IsNullOrWhiteSpace(gv.DeleteCommand.CommandText) Then
                    Dim RowDictionary = gv.GetRowDictionaryAtIndex(pos)
                    gv.DeleteCommand.DecoratedCommandText = PrepareCommand(gv.DeleteCommand.CommandText, RowDictionary)
                    If gv.DeleteCommand.RunImmediately Then
                        If gv.DeleteCommand.Command.MatchesRegExp("^lanletec\:\/\/", True) Then
                            Dim mymainform As cmdUIPart = Me.GetParent(Of cmdUIPart)
                            Dim args = gv.DeleteCommand.CreateSilentCmdArgs
                            If mymainform IsNot Nothing Then
                                mymainform.RunURLCommand(args, Nothing)
                            End If
                        Else
                            Process_Start(gv.DeleteCommand.Command)
                        End If
                    Else
                        _batchCommands.Add(gv.DeleteCommand.CreateCmdArgs)
                    End If
                End If
                ' The grid row and its mapped workbook row are removed together, so later row
                ' handles keep matching their Excel rows.
                gv.DeleteRow(pos)
                Dim rIndex As Integer
                rIndex = pGridInfo.GetExcelRowIndex(pos)
                _xls.DeleteRows(rIndex)
            End If
        Next
    End Sub

#End Region

#Region "PFD related operations: IsDirty, Mark old, burn down formulas "

    ''' <summary>
    ''' True once any edit has set _isDirty. Otherwise, a non-empty pending queue also counts and
    ''' sets the flag. For example, with _isDirty False and two queued cells, the property returns
    ''' True and keeps returning True.
    ''' </summary>
    Public Overrides ReadOnly Property FormIsDirty As Boolean
        Get
            If _isDirty Then Return True
            If _dirtyList IsNot Nothing Then
                _isDirty = If((Not _isDirty) AndAlso _dirtyList.Count <= 0, False, True)
            End If
            Return _isDirty
        End Get
    End Property

    ''' <summary>
    ''' Adds nothing to the base behaviour. The pending queue is not cleared here.
    ''' </summary>
    Public Overrides Sub MarkOld()
        MyBase.MarkOld()
    End Sub

#End Region

#Region " Get Info from Xls, used in AddFormControl and Check Rule "

    ''' <summary>
    ''' Built once from the names the ExcelReader lists for form controls. Each name code is
    ''' resolved to a CellInfo, and codes that resolve to Nothing are dropped. Editable marking runs
    ''' again on every call, cached or not. The result is a new list sorted by _tabGroup, and
    ''' OrderBy is stable, so cells in the same group keep their reading order.
    ''' </summary>
    Private Function GetXlsCellInfos() As List(Of CellInfo)
        If _cellInfoList Is Nothing Then
            _cellInfoList = New List(Of CellInfo)
            Dim statReaders = New ExcelReader(GetXLS(False)).GetNameInfos_FormControl
            If statReaders.Count > 0 Then
                Dim pinforeader = New XlsInfoReader(_xls, False)
                For Each oneinfo In statReaders
                    Dim p = pinforeader.ReadCellInfo(oneinfo.Code)
                    If Not p Is Nothing Then
                        _cellInfoList.Add(p)
                    End If
                Next
            End If
        End If
        MarkingEditableCells(_cellInfoList)
        Return _cellInfoList.OrderBy(Function(info) info._tabGroup).ToList
    End Function

    ''' <summary>
    ''' Grid ranges are the table names matching the pattern t_ or grid_ at the start.
    ''' </summary>
    Private Function GetXlsGridInfos() As List(Of TableRangeInfo)
        If _gridInfoList Is Nothing Then
            Dim pinforeader = New XlsInfoReader(GetXLS(False), False)
            _gridInfoList = pinforeader.GetTableInfos("^t_|^grid_")
        End If
        MarkingEditableColumns(_gridInfoList)
        Return _gridInfoList
    End Function

    ''' <summary>
    ''' Tree ranges are the table names starting with tree_. They are marked for editability in the
    ''' same way as grids.
    ''' </summary>
    Private Function GetXlsTreeInfos() As List(Of TableRangeInfo)
        If _treeInfoList Is Nothing Then
            Dim pinforeader = New XlsInfoReader(GetXLS(False), False)
            _treeInfoList = pinforeader.GetTableInfos("^tree_")
        End If
        MarkingEditableColumns(_treeInfoList)
        Return _treeInfoList
    End Function
#End Region

#Region "Update Editor Value After Changed Xls, taking care the BurnDownFormula cells "

    ''' <summary>
    ''' Update the value of each editor
    ''' 1) collect the templateformula of existing controls, if the cellinfo object is new then 
    '''    the BurnDownFormula status may lost, so the status is backup here
    '''
    ''' 2) re-read all cell infos,for the cellinfos that belong to existing control then set the 
    '''    templateformula value that backup previously 
    ''' </summary>
    ''' <remarks>
    '''  be very careful of performance here
    ''' </remarks>
    Private Sub UpdateUserForm_Editors()

        ' Editors are keyed by name. When several editors share a cell name, the first one seen
        ' supplies the saved template formula.
        Dim myContrls = GetMyEditors()
        'Get the templateformulas from existing editor control and save to a dictionary
        Dim TmpCellInfo = New Dictionary(Of String, CellInfo)

        For Each pair In myContrls
            Dim thisCellInfo = pair.Value.MyCellinfo
            'check one more time because in some case an editors may be mapped to Grid_Range, should prevent to duplicate
            If Not thisCellInfo Is Nothing AndAlso Not TmpCellInfo.ContainsKey(thisCellInfo.Name) Then
                TmpCellInfo.Add(thisCellInfo.Name, thisCellInfo)
            End If
        Next

        'reset _cellinfolist to avoid upddate the cellvalue at wronge time
        _cellInfoList = Nothing

        'Get cellinfos from xls again, update editor with the newly get cellinfos 
        Dim infoList = GetXlsCellInfos()
        ' Only the first re-read info per cell name is used, so duplicate names cannot replace
        ' each other.
        Dim newInfoList = New Dictionary(Of String, CellInfo)
        For Each thisinfo In infoList
            'For editors exists before, set the templateformula to the backup value
            If TmpCellInfo.ContainsKey(thisinfo.Name) Then
                thisinfo.TemplateFormula = TmpCellInfo(thisinfo.Name).TemplateFormula
            End If
            If Not newInfoList.ContainsKey(thisinfo.Name) Then
                newInfoList.Add(thisinfo.Name, thisinfo)
            End If
        Next

        'update editor values
        For Each pair In myContrls
            ' Editors whose key is not a re-read cell name, such as grids, are skipped. Each
            ' matched editor gets the new CellInfo object before it redraws, so the next
            ' SubmitValue works on the fresh info.
            Dim myName = pair.Key
            If Not newInfoList.ContainsKey(myName) Then Continue For
            Dim thisctrl = pair.Value
            thisctrl.MyCellinfo = newInfoList(myName)
            thisctrl.UpdateControlValue()
        Next

    End Sub

#End Region

#Region "Finding Editable Areas"
    ''' <summary>
    ''' Marking the editable cellinfos based on the editable areas
    ''' </summary>
    Private Sub MarkingEditableCells(ByVal thelist As IEnumerable(Of CellInfo))
        ' With no areas defined, the editable flags stay as the reader built them. The
        ' "<ReadOnly>" marker makes the whole form read-only and leaves every flag untouched.
        ' Otherwise a cell is editable exactly when its coordinate appears in the expanded area
        ' list.
        If thelist.Count = 0 Then Exit Sub
        If _editableAreas Is Nothing Then Exit Sub
        If _editableAreas.Count = 0 Then Exit Sub
        If _editableAreas.Contains("<ReadOnly>") Then
            _isReadonly = True
            Exit Sub
        End If

        Dim tmplist = GetEditableCoordinate()
        For Each cifo In thelist
            If tmplist.Contains(cifo.CellCoordinate) Then
                cifo.EditableV45 = True
            Else
                cifo.EditableV45 = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Grid and tree columns are judged by their sample cell's coordinate. A column with no sample
    ''' cell is marked non-editable whenever areas are defined.
    ''' </summary>
    Private Sub MarkingEditableColumns(ByVal thelist As IEnumerable(Of TableRangeInfo))
        If thelist.Count = 0 Then Exit Sub
        If _editableAreas Is Nothing Then Exit Sub
        If _editableAreas.Count = 0 Then Exit Sub
        If _editableAreas.Contains("<ReadOnly>") Then
            _isReadonly = True
            Exit Sub
        End If

        Dim tmplist = GetEditableCoordinate()
        For Each ginfo In thelist
            For Each cifo In ginfo.Columns
                If Not cifo.SampleCellInfo Is Nothing AndAlso tmplist.Contains(cifo.SampleCellInfo.CellCoordinate) Then

                    cifo._editableV45 = True
                Else
                    cifo._editableV45 = False
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Keeps the workbook named ranges whose names appear in _editableAreas. Listed names that are
    ''' missing from the workbook add nothing.
    ''' </summary>
    Private Function GetEditableAreas() As List(Of FlexCel.Core.TXlsNamedRange)
        Dim res = New List(Of FlexCel.Core.TXlsNamedRange)
        If _editableAreas Is Nothing Then Return res
        If _editableAreas.Count = 0 Then Return res
        For Each nm In _xls.GetNameRanges
            If _editableAreas.Contains(nm.Name) Then
                res.Add(nm)
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Built on first use and not rebuilt by this class, so later changes to the areas are not
    ''' reflected.
    ''' </summary>
    Private _editableCells As List(Of String) = Nothing
    ''' <summary>
    ''' Expands each editable range into one "S{sheet}_R{row}_C{col}" string per cell. For example,
    ''' sheet 1, rows 2–3, columns 4–5 gives S1_R2_C4, S1_R2_C5, S1_R3_C4 and S1_R3_C5. These
    ''' strings are compared with CellCoordinate, so both must use the same format.
    ''' </summary>
    Private Function GetEditableCoordinate() As List(Of String)
        If _editableCells Is Nothing Then
            _editableCells = New List(Of String)
            For Each r In GetEditableAreas()
                For ridx As Integer = r.Top To r.Bottom
                    For cidx As Integer = r.Left To r.Right
                        _editableCells.Add(String.Format("S{0}_R{1}_C{2}", r.SheetIndex, ridx, cidx))
                    Next
                Next
            Next
        End If
        Return _editableCells
    End Function

#End Region

#Region "Check Business Rules"
    ''' <summary>
    ''' Checking business rules
    ''' </summary>
    Public Overrides Sub CheckBusinessRules()
        ' Reads broken rules from the workbook range named in the PBF info. Error descriptions are
        ' joined with newlines and passed to ExceptionThower.Invalid. Warning descriptions are
        ' handled only if that call returns. They go to the parent's message area, or to an error
        ' dialog when there is no parent. Rules of other severities are ignored.
        If _pbfInfo Is Nothing Then Exit Sub
        Dim blist = GetXLS(False).ReadValidationRange(_pbfInfo.ValidationRange)
        Dim errors = (From row As BrokenRule In blist
                          Where row.Severity = Csla.Validation.RuleSeverity.Error
                          Select row.Description).ToArray
        Dim Therules = (From row As BrokenRule In blist
                       Where row.Severity = Csla.Validation.RuleSeverity.Warning
                       Select row.Description).ToArray
        If errors.Count > 0 Then
            Dim ierrors As String = String.Join(Environment.NewLine, errors)
            ExceptionThower.Invalid(ierrors)
        End If
        If Therules.Count > 0 Then
            Dim irules As String = String.Join(Environment.NewLine, Therules)
            Dim mainUI As cmdUIPart = Me.GetParent(Of cmdUIPart)
            If mainUI Is Nothing Then
                ConfirmDialog.ShowError(irules)
            Else
                mainUI.SendMsg(irules)
            End If
            Exit Sub
        End If
    End Sub
#End Region

#Region "Read Form Variables, Serialize xls to Data field of the PFD"

    ''' <summary>
    ''' Read the form variables and the serialized xls created by UserForm to update the PFD
    ''' </summary>
    ''' <param name="pPFD">PFD to be updated</param>
    ''' <returns>isDirty of the userform</returns>
    ''' <remarks>
    '''  This is the starting point when user saved the data 
    '''  Pending batch commands are run before the PFD is updated
    ''' </remarks>
    Friend Overrides Function ReadUserForm2PFD(ByVal pPFD As PFD) As Boolean
        ' Queued delete commands run first, through the parent cmdUIPart. Without a parent the
        ' queue is kept. Then the data format comes from the PBF list, the workbook is serialized
        ' into Data, and the single named ranges are mapped into the PFD. The result of that
        ' mapping is returned.
        Dim uipart = Me.GetParent(Of cmdUIPart)
        If uipart IsNot Nothing Then
            For Each arg In _batchCommands
                uipart.RunURLCommand(arg, Nothing)
            Next
            _batchCommands.Clear()
        End If
        pPFD._dataFormat = PBFInfoList.GetPBFInfo(pPFD.PbfCode)._formFormat
        pPFD.Data = _xls.SerializeXls()
        Return PFD.ReadMappingRanges2PFD(pPFD, _xls.GetSingleNameRange2Dic)
    End Function

    ''' <summary>
    ''' Converts the workbook's formulas through the reporter. The stored-data constructor calls
    ''' this for locked forms.
    ''' </summary>
    Friend Overrides Sub BurnDownFormulas()
        FlexelReporter.ConvertXLBFormula2Value(_xls)
    End Sub
#End Region

#Region "Prepare and Run Command"

    ''' <summary>
    ''' Prepare the url command and run it, asking for confirmation first when the command has a confirmation text
    ''' </summary>
    ''' <param name="UrlCmd">url command to run</param>
    Friend Overrides Sub PrepareAndRunCommand(ByVal UrlCmd As String, Optional ByVal InitialDictionary As Dictionary(Of String, String) = Nothing)
        ' When the parsed command has confirmation text, a dialog named "PrepareAndRunCommand"
        ' carries the final command, the parsed args and the original URL, and DialogClosed runs
        ' them on OK. Errors are logged and flushed, not shown to the user.
        Try
            Dim FinalCommand As String = PrepareCommand(UrlCmd, InitialDictionary)
            Dim args As velvatixCmdArgs = velvatixCmdArgs.NewArgsFromURLLink(FinalCommand)
            If Not String.IsNullOrWhiteSpace(args.GetConfirmationText) Then
                Dim props = New With {.RealUrl = FinalCommand, .theCmd = args, .UrlCmd = UrlCmd}
                ConfirmDialog.Confirm1("PrepareAndRunCommand", props, Me, args.GetConfirmationText)
            Else
                ' The scheme is tested on the original UrlCmd, not on the decorated command.
                If UrlCmd.MatchesRegExp("^lanletec\:\/\/", True) Then
                    Dim mymainform As cmdUIPart = Me.GetParent(Of cmdUIPart)
                    If mymainform IsNot Nothing Then
                        mymainform.SendCmd(args, Nothing)
                    End If
                Else
                    Process_Start(FinalCommand)
                End If
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
            TextLogger.Flush()
        End Try

    End Sub

    ''' <summary>
    ''' Prepare final command string from url
    ''' </summary>
    ''' <param name="UrlCmd">url command to prepare </param>
    ''' <returns>prepared command that can run as commandargs for process start call</returns>
    Private Function PrepareCommand(ByVal UrlCmd As String, Optional ByVal InitialDictionary As Dictionary(Of String, String) = Nothing) As String
        ' Fills placeholders in two passes. First, values from InitialDictionary, which may be
        ' Nothing. Then, if boxed variables remain, the form variables read from the workbook.
        Dim FinalCommand As String = String.Empty

        FinalCommand = UrlCmd.DecorateWithDictionary(InitialDictionary, False, "")

        Dim varnames As List(Of String) = FinalCommand.GetBoxedVariables(False)

        If varnames.Count > 0 Then
            Dim prdr As New ExcelReader(GetXLS(False))
            Dim preader = prdr.ReadToDictionary_LowerCaseNameRange(varnames)
            FinalCommand = FinalCommand.DecorateWithDictionary(GetFormVariables(), False, "")
        End If

        Return FinalCommand
    End Function

#End Region

#Region "Output XLS"

    ''' <summary>
    ''' Print, report, preview, PDF and Word targets go to OutputXls with the form range. Excel
    ''' targets save the live workbook, including unsaved edits, under a timestamped name, then
    ''' alert the parent with the file or open it directly. Any other target does nothing.
    ''' </summary>
    Friend Overrides Sub Output(ByVal Target As String, ByVal info As PBFInfo)
        Select Case Target
            Case "Print", "Report", "Preview", "Pdf", "SaveAsPdf", "Word"
                Dim xls = GetXLS()
                xls.OutputXls(Me, info.PbfCode, info.FormRange, Target)
            Case "Excel", "ExcelF"
                Dim rptFullFileName As String = FlexcelRepository.GetReportFileNameWithTimeStamp(String.Format("{0}#{1}", info.PbfCode, info.FormRange), False)
                Dim _xls = GetXLS()
                _xls.Save(rptFullFileName)
                Dim uipart = Me.GetParent(Of cmdUIPart)
                If uipart IsNot Nothing Then
                    uipart.Alert(velvatixCmdArgs.NewFileAlert(rptFullFileName))
                Else
                    Process_Start(rptFullFileName)
                End If
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Does nothing without a parent cmdUIPart. The action's arguments are filled from the single
    ''' named ranges, split into a parameter dictionary, and used to read a data table from the
    ''' workbook. "setting" commands run at once, with no confirmation and no PFD marking. Other
    ''' commands ask for confirmation when required; otherwise they run and mark the PFD.
    ''' </summary>
    Friend Overrides Sub PreparedAndRunAction(ByVal pAction As PFAInfo, ByVal pDataFormId As Integer)
        Dim xls = GetXLS()
        Dim uipart = Me.GetParent(Of cmdUIPart)
        If uipart Is Nothing Then Exit Sub
        Dim SingleNameRangeDic = xls.GetSingleNameRange2Dic
        Dim FinalCommand As String = pAction.MyArgs().DecorateWithDictionary(SingleNameRangeDic, False, "")
        Dim InitialDictionary As Dictionary(Of String, String) = FinalCommand.SplitToParaDic(True)
        Dim preader = New ExcelReader(xls)
        Dim dt As Object = preader.ReadToDataTable(InitialDictionary)
        If pAction.MyCommand().MatchesRegExp("setting", True) Then
            InitialDictionary.Merge(SingleNameRangeDic, True)
            FinalCommand = InitialDictionary.ToParametersString
            If Not String.IsNullOrEmpty(FinalCommand) Then FinalCommand = FinalCommand & "&"
            ' The fixed action parameters are appended after the merged ones. An empty parameter
            ' string gets no leading "&". For example, "a=1" becomes "a=1&pfaction=…", while an
            ' empty string starts directly with "pfaction=".
            FinalCommand = FinalCommand & String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, pDataFormId, pAction.Confirmation)
            uipart.RunURLCommand(pAction.MyCommand, FinalCommand, String.Empty, dt, Nothing)
        Else
            If pAction.NeedConfirmation Then
                Dim props = New With {.theAction = pAction, .MyCommand = pAction.MyCommand(), .theArg = FinalCommand, .theDt = dt, .theDataFormId = pDataFormId}
                ConfirmDialog.Confirm1("PreparedAndRunAction", props, Me, pAction.Confirmation)
            Else
                uipart.RunURLCommand(pAction.MyCommand, FinalCommand, String.Empty, dt, Nothing)
                pAction.MarkingPFD(pDataFormId)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles OK results of ConfirmDialogs by dialog name, using the properties attached when each
    ''' dialog was opened. Those properties are read late-bound from an Object. Other results are
    ''' ignored, and senders that are not ConfirmDialogs go to the base class. Exceptions are shown
    ''' through AlertError.
    ''' </summary>
    Protected Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                Dim diag = CType(Sender, ConfirmDialog)
                If diag.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If diag.Name = "PreparedAndRunAction" Then
                        Dim myprops As Object = diag.GetAttachedData
                        Dim uipart = Me.GetParent(Of cmdUIPart)
                        If uipart IsNot Nothing Then
                            ' Runs the action and marks the PFD, as the unconfirmed path in
                            ' PreparedAndRunAction does.
                            uipart.RunURLCommand(myprops.MyCommand, myprops.theArg, String.Empty, myprops.theDt, Nothing)
                            myprops.theAction.MarkingPFD(myprops.theDataFormId)
                        End If
                    ElseIf diag.Name = "PrepareAndRunCommand" Then
                        Dim props As Object = diag.GetAttachedData
                        ' This uses the same scheme test on the original URL as
                        ' PrepareAndRunCommand.
                        If CStr(props.UrlCmd).MatchesRegExp("^lanletec\:\/\/", True) Then
                            Dim mymainform As cmdUIPart = Me.GetParent(Of cmdUIPart)
                            If mymainform IsNot Nothing Then
                                mymainform.SendCmd(props.thecmd)
                            End If
                        Else
                            Process_Start(props.RealUrl)
                        End If
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            Me.AlertError(ex)
        End Try
    End Sub

End Class

End Namespace
