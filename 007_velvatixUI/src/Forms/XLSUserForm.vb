Imports velvatix.BO
Imports FlexCel.XlsAdapter
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules
Imports Csla.Validation
Imports FlexCel.Core
Imports velvatix.BO.Forms
Imports velvatix.UI.Extensions

Namespace Forms
Public Class XlsUserForm
    Inherits UserForm

#Region "Field"
    Private _xls As XlsFile = Nothing

'As a result of addControl, populate _dirtyDic only for non-UserForm style module
'As a result of Dirty-check, populate _dirtyDic only for non-UserForm style module
'=> It should not cause any problem
    Protected _dirtyList As Dictionary(Of String, CellInfo)

    Private _cellInfoList As List(Of CellInfo)
    Private _gridInfoList As List(Of TableRangeInfo)
    Private _treeInfoList As List(Of TableRangeInfo)

    Private _editableCells As List(Of String) = Nothing

#End Region

#Region "Constructor(s)"

    Public Function GetXLS(Optional Reload As Boolean = False) As XlsFile
        If _xls Is Nothing OrElse Reload Then
            Dim xlsFilePath As String = FlexcelRepository.CreateTemplateIfNotExists(_pbfInfo.ReportTemplate)
            _xls = New XlsFile(True)
            _xls.Open(xlsFilePath)
        End If

        Return _xls
    End Function

    'The variable stored here are exclude these made from Lanletec Form Extension Control
    Public Overrides Function GetFormVariables() As Dictionary(Of String, Object)
        Dim reader = New ExcelReader(GetXLS(False))
        Return reader.ReadToDictionary(True)
    End Function

    'Handle New Form Data Entry
    '2 step construction: constructed from default constructor, then using the below method to set the form data
    Public Sub New(ByVal pXls As XlsFile, ByVal FormInfo As PBFInfo, ByVal ReadOnlyMode As String)

        ' The InitializeComponent() call is required for Windows Forms designer support.
        InitializeComponent()

        ' Add any constructor code after InitializeComponent() call.
        _xls = pXls
        _pbfInfo = FormInfo
        _xls.RemoveLanletecXLPrefixInFunctions()
        _isReadonly = ReadOnlyMode
        _isNew = True '2 step construction

    End Sub

    'Handle View or Modify Existing Form Data OR new entry load with default data
    Public Sub New(ByVal pFormData As PFD, ByVal ReadOnlyMode As String)

        ' The InitializeComponent() call is required for Windows Forms designer support.
        InitializeComponent()

        ' Add any constructor code after InitializeComponent() call.
        _xls = pFormData.GetXls()
        _pbfInfo = pFormData.GetPbfInfo()
        _isReadonly = ReadOnlyMode

        If pFormData.IsLocked() Then
            Me.BurnDownFormulas()
        Else
            _xls.RemoveLanletecXLPrefixInFunctions()
        End If

        _isNew = pFormData.IsNew

    End Sub

#End Region

#Region "Form Building"
    Protected Overrides Sub AddFormControl()
        Dim ctrlName As New List(Of String)
        '==Normal Controls==
        For Each item As CellInfo In GetXlsCellInfos()
            Dim item1 As Layout.LayoutControlItem
            If _convertedControls.ContainsKey(item.Name) Then
                item1 = velvatixEditorFactory.BuildLayoutControlItem(item, _convertedControls(item.Name))
            Else
                item1 = velvatixEditorFactory.BuildLayoutControlItem(item)
            End If

            If item1.Control IsNot Nothing Then
                Dim ControlName As String = item1.Control.Name
                If ctrlName.Contains(ControlName) Then
                    item1.Control.Name = "ctr" & item1.Name
                Else
                    ctrlName.Add(ControlName)
                End If
            End If

            FLC.AddItem(item1)
        Next

        For Each tRangeInfo As TableRangeInfo In GetXlsGridInfos
            Dim gridLayout As Layout.LayoutControlItem = velvatixEditorFactory.BuildGridLayoutcontrolItem(tRangeInfo)
            FLC.AddItem(gridLayout)
        Next


        For Each tRangeInfo As TableRangeInfo In GetXlsTreeInfos()
            Dim treeLayout As Layout.LayoutControlItem = velvatixEditorFactory.BuildTreeLayoutControlItem(tRangeInfo)
            FLC.AddItem(treeLayout)
        Next

    End Sub

    'Control Listener Event

    Public Overrides Sub SubmitValue(pEditor As IpbsEditor)
        SubmitXlsValue(pEditor.MyCellinfo, pEditor.Value)
    End Sub


    ''' <summary>
    ''' Update the cell value and recalculate the cell value
    ''' </summary>
    ''' <param name="Info"></param>
    ''' <param name="NewValue"></param>
    ''' <remarks></remarks>
    Private Sub SubmitXlsValue(Info As CellInfo, NewValue As String)

        If NewValue.MatchesRegExp("\#NAME\?|\#VALUE\!", True) Then Exit Sub
        If Info Is Nothing Then Exit Sub

        If Info.ShowErrorMessage() Then
            TextLogger.Debug("Check if entered value '{0}' is valid at cell {1}", Info.CellValue(), Info.CellAddress)
            If Not Info.CheckCellValidation(Me.GetXLS(), NewValue) Then
                ConfirmDialog.Confirm("{0}:{1}", Info.GetCellErrorMessageHeader, Info.GetCellErrorMessage)
                Me.UpdateUserForm_Editors()
                Exit Sub
            End If
            TextLogger.Debug("Value '{0}' is valid at cell {1}", Info.CellValue(), Info.CellAddress)
        End If

        Dim strNewValue As String = NewValue.Trim()  'Bug 195: Use Trim to prevent the popup by accidenly click change editor

        If String.IsNullOrEmpty(strNewValue) Then
            If Info.TemplateFormula.StartsWith("=") AndAlso Not String.IsNullOrEmpty(Info.Text) Then
                strNewValue = Info.TemplateFormula
            End If
        End If


        If Not Info.Text.Trim() = strNewValue Then  'Bug 266: to avoid changing tpye from Number to String
            TextLogger.Debug("Changing cell {2} info value from '{0}' to '{1}'", Info.Value, strNewValue, Info.CellAddress)
            Info.Value = strNewValue
            If Info.IsDirty Then
                TextLogger.Debug("Changed cell {0} is added to the dirty list", Info.CellAddress)
                'Add this cell to the list of dirty cells
                Me.AddDirtyCellInfo(Info)

                Me.UpdateAndRecalculateXls()
            End If
        End If

    End Sub


    Private Sub SetCellValue(CellValue As Object, sIdx As Integer, rIdx As Long, cIdx As Integer)
        'Convert it to formula if this is needed
        If TypeOf CellValue Is String AndAlso CellValue.ToString().StartsWith("=") Then
            Try
                _xls.SetCellValue(sIdx, rIdx, cIdx, New TFormula(CellValue))
            Catch ex As Exception
                _xls.SetCellValue(sIdx, rIdx, cIdx, ex.Message)
            End Try
        Else
            _xls.SetCellValue(sIdx, rIdx, cIdx, CellValue)
        End If
    End Sub

    Friend Overrides Function ValidateCellValue(pGridInfo As TableRangeInfo, pColinfo As ColumnInfo, pRowHandle As Integer) As String

        Dim myRowHandle As Integer = pRowHandle  'Using DevExpress RowHandle Index

        If pRowHandle < 0 Then Return String.Empty  'Bug 1008 may casue by the change of EditFormPostEditor since u419
        'Updated to fix bug :Bug 1008 & 1011  HINT: to trace the bug, we can trace the dirtyList

        Dim sIdx As Integer = pGridInfo.SheetIdx
        Dim cIdx As Integer = pColinfo.ExcelColIdx
        Dim rIdx As Integer = pGridInfo.GetExcelRowIndex(myRowHandle)

        Dim currentSampleinfo = _xls.ReadCellInfo(sIdx, rIdx, cIdx)
        If currentSampleinfo.IsValid Then
            Return String.Empty
        Else
            Return String.Format("{0}:{1}", currentSampleinfo.GetCellErrorMessageHeader(), currentSampleinfo.GetCellErrorMessage())
        End If
    End Function

    Private Sub CopySampleFormula(Sample As CellInfo, sIdx As Integer, rIdx As Long, cIdx As Integer)
        Try
            If Sample Is Nothing OrElse String.IsNullOrEmpty(Sample.Formula) Then Exit Sub

            Dim CellRange As New TXlsCellRange(Sample.Row, Sample.Col, Sample.Row, Sample.Col)

            Dim cursheet = _xls.ActiveSheet
            _xls.ActiveSheet = sIdx
            _xls.InsertAndCopyRange(CellRange, rIdx, cIdx, 1, TFlxInsertMode.ShiftRangeDown, TRangeCopyMode.OnlyFormulas, _xls, Sample.Sheet)
            _xls.ActiveSheet = cursheet

            'When insert and copy range, the formula will be updated, but it is not the result value update.
            'This cause more confusion of a long calculation like build with sum of a region of cell
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    'Update after LoadRowFromXlS after new Row
    Friend Overrides Sub ResetCellValue(pGridInfo As TableRangeInfo, Grid As ITabularControl, e As CellChangedArgs)
        'Get the Connected XlS Info
        Dim myRowHandle As Integer = e.RowHandle
        If e.RowHandle < 0 Then myRowHandle = Grid.RowCount - 1

        Dim myFieldname As String = e.FieldName 
        Dim ColDic As Dictionary(Of String, ColumnInfo) = pGridInfo.GetColumnInfoDic
        If Not ColDic.ContainsKey(myFieldname) Then Exit Sub

        Dim colInfo As ColumnInfo = ColDic(myFieldname)
        Dim sIdx As Integer = pGridInfo.SheetIdx
        Dim cIdx As Integer = colInfo.ExcelColIdx
        Dim rIdx As Integer = pGridInfo.GetExcelRowIndex(myRowHandle)

        CopySampleFormula(colInfo.SampleCellInfo, sIdx, rIdx, cIdx)

        _isDirty = True
        _xls.Recalc()

        Grid.ReloadRowFromXls(_xls, myRowHandle)
        UpdateUserForm_Editors()
    End Sub

    Friend Overrides Sub SubmitCellValue(pGridInfo As TableRangeInfo, Grid As ITabularControl, e As CellChangedArgs)
        'Get the Connected XlS Info
        Dim myRowHandle As Integer = e.RowHandle

        If e.RowHandle < 0 Then myRowHandle = Grid.RowCount - 1

        Dim myFieldname As String = e.FieldName
        Dim ColDic As Dictionary(Of String, ColumnInfo) = pGridInfo.GetColumnInfoDic
        'EXit of no information on the changed cells
        If Not ColDic.ContainsKey(myFieldname) Then Exit Sub

        Dim colInfo As ColumnInfo = ColDic(myFieldname)
        Dim sIdx As Integer = pGridInfo.SheetIdx
        Dim cIdx As Integer = colInfo.ExcelColIdx
        Dim rIdx As Integer = pGridInfo.GetExcelRowIndex(myRowHandle)

        Dim myValue As Object = e.Value
        If DNz(myValue, String.Empty) = String.Empty AndAlso colInfo.SampleCellInfo IsNot Nothing AndAlso Not String.IsNullOrEmpty(colInfo.SampleCellInfo.Formula) Then
            'Restore back the Formula
            Grid.ReloadRowFromXls(_xls, myRowHandle)
            Return  'Do not mark the form as Dirty
        End If

        SetCellValue(myValue, sIdx, rIdx, cIdx)

        _isDirty = True
        _xls.Recalc()

        Grid.ReloadRowFromXls(_xls, myRowHandle)
    End Sub


    Private Sub AddDirtyCellInfo(info As CellInfo)

        'Initialize the list of dirty cell info if it is not yet done
        If Me._dirtyList Is Nothing Then Me._dirtyList = New Dictionary(Of String, CellInfo)

        '1. Remove current item from the list of dirty cells
        If Me._dirtyList.ContainsKey(info.ToString()) Then Me._dirtyList.Remove(info.ToString())

        '2. Add this cell to the list of dirty cells
        Me._dirtyList.Add(info.ToString(), info)
        Me._isDirty = True
    End Sub

    Private Sub UpdateAndRecalculateXls(Optional ForceUpdate As Boolean = False)
        If Me._dirtyList IsNot Nothing AndAlso Me._dirtyList.Count > 0 Then
            TextLogger.Debug("Updating to XLS, the dirty list hase {0} item", Me._dirtyList.Count)
            Dim cellInfo As CellInfo
            For Each item As KeyValuePair(Of String, CellInfo) In Me._dirtyList
                cellInfo = item.Value
                TextLogger.Debug("Submit value '{0}' to xls cell {1}", cellInfo.CellValue(), cellInfo.CellAddress)
                SetCellValue(cellInfo.CellValue(), cellInfo.Sheet, cellInfo.Row, cellInfo.Col)
            Next

            Me._dirtyList.Clear()
            TextLogger.Debug("Done update, clear the dirty list and recalculate excel")
            Me._xls.Recalc()
            Me.UpdateUserForm_Editors()
        ElseIf ForceUpdate Then
            Me._xls.Recalc()
            Me.UpdateUserForm_Editors()
        End If
    End Sub

    'Row Operation
    Friend Overrides Sub AddRow(pGridInfo As TableRangeInfo, gv As ITabularControl)
        If _isReadonly Then Exit Sub

        'Take Sample Row from a valid last rows
        Dim currentSheet As Integer = _xls.ActiveSheet
        _xls.ActiveSheet = pGridInfo.SheetIdx

        Dim MyactualLastRow As Integer = pGridInfo.GetExcelRowIndex(gv.RowCount) - 1
        Dim mySampleRowIdx As Integer = pGridInfo.GetExcelSampleRowIndex  'Updated U418 to get the value from the table
        If mySampleRowIdx < 0 Then mySampleRowIdx = MyactualLastRow - 2

        If mySampleRowIdx <= 0 Then mySampleRowIdx = MyactualLastRow ' this may be the magic step for resolving the values in an added row when reports are initiated

        'Insert Row After the lastRows
        _xls.InsertRows(MyactualLastRow - 1, mySampleRowIdx)
        _xls.ActiveSheet = currentSheet 'Enhancement: To restore the value back to the previous sheet index
    End Sub

    'Delete the coresponding rows from the XLS
    Friend Overrides Sub DeleteRow(pGridInfo As TableRangeInfo, gv As ITabularControl)

        If _isReadonly Then Return

        Dim idxList As List(Of Integer) = gv.GetSelectedIndices
        Dim cnt As Integer = idxList.Count
        If cnt <= 0 Then Exit Sub
        _isDirty = True
        Dim sMyConfirm As String = String.Empty
        Dim bMySkipConfirmation As Boolean = False

        For I As Integer = 1 To cnt
            Dim rowHandle As Integer = idxList(cnt - I)
            'Delete the Grid rows first
            If rowHandle >= 0 Then

                ''Run the Remove Or Delete Command if it has
                If Not String.IsNullOrWhiteSpace(gv.DeleteCommand.CommandText) Then
                    Dim initialDictionary As Dictionary(Of String, String) = gv.GetRowDictionaryAtIndex(rowHandle)

                    'Different from other source of linkingvariable values,the linking variable value tobe    retrieve from table directly using rowhandle, because the value may actually not be present in XLS
                    gv.DeleteCommand.DecoratedCommandText = PrepareCommand(gv.DeleteCommand.CommandText, initialDictionary)

                    'User Confirmation
                    If Not bMySkipConfirmation AndAlso gv.DeleteCommand.RunImmediately AndAlso Not sMyConfirm.Equals(gv.DeleteCommand.Confirmation) Then
                        sMyConfirm = gv.DeleteCommand.Confirmation.DecorateWithDictionary(initialDictionary, False, "")
                        If Not String.IsNullOrWhiteSpace(sMyConfirm) Then
                            If Not ConfirmDialog.Confirm(sMyConfirm) = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Exit For
                            Else
                                bMySkipConfirmation = True
                            End If
                        End If
                    End If

                    If gv.DeleteCommand.RunImmediately Then
                        If gv.DeleteCommand.Command().MatchesRegExp("^lanletec\:\/\/", True) Then
                            Dim pClient = Me.GetParent(Of cmdUIPart)()
                            Dim myArgs = gv.DeleteCommand.CreateSilentCmdArgs()
                            If pClient IsNot Nothing Then pClient.RunURLCommand(myArgs, Nothing)
                        Else
                            Process_Start(gv.DeleteCommand.Command())
                        End If
                    Else
                        _batchCommands.Add(gv.DeleteCommand.CreateCmdArgs())
                    End If
                End If

                'End of Delete Command Execution section

                gv.DeleteRow(rowHandle)
                Dim excelRowIdx As Integer = pGridInfo.GetExcelRowIndex(rowHandle)
                _xls.DeleteRows(excelRowIdx)

            End If
        Next
    End Sub

    Public Overrides ReadOnly Property FormIsDirty As Boolean
        Get
            If Me._isDirty Then Return True
            If Me._dirtyList IsNot Nothing Then Me._isDirty = (Me._isDirty OrElse Me._dirtyList.Count > 0)
            Return Me._isDirty
        End Get
    End Property

    'Mark the dirty list as empty and also set it to Old state
    Public Overrides Sub MarkOld()
        MyBase.MarkOld()

        If Me._dirtyList IsNot Nothing Then Me._dirtyList.Clear()
        Dim ctrlList As List(Of String) = GetXLS().GetNames
        If ctrlList.Contains("FormDataId") Then
            Dim pMainFormUC As FORMUC = GetParent(Of FORMUC)() 'Consider to move the ID out of the module
            If pMainFormUC IsNot Nothing Then GetXLS().WriteCellValue("FormDataId", pMainFormUC.GetFormDataId)
        End If
    End Sub

#End Region

#Region "Read XLS Info"

    Private Function GetXlsCellInfos() As List(Of CellInfo)
        If _cellInfoList Is Nothing Then
            _cellInfoList = New List(Of CellInfo)
            Dim reader As New ExcelReader(Me.GetXLS())
            Dim mySheetinfos = reader.GetNameInfos_FormControl()
            If mySheetinfos.Count > 0 Then
                Dim pInfoReader As XlsInfoReader = New XlsInfoReader(_xls, False)
                For Each pName As SimpleInfo In mySheetinfos
                    Dim pInfo As CellInfo = pInfoReader.ReadCellInfo(pName.Code)
                    If pInfo IsNot Nothing Then _cellInfoList.Add(pInfo)
                Next
            End If
        End If

        MarkingEditableCells(_cellInfoList)

        'Lanletec BUGS 0083: Collection was modified enumeration operation may not execute
        Return _cellInfoList.OrderBy(Function(info) info._tabGroup).ToList
    End Function

    Private Function GetXlsGridInfos() As List(Of TableRangeInfo)
        If _gridInfoList Is Nothing Then
            Dim reader As New XlsInfoReader(Me.GetXLS(), False)
            _gridInfoList = reader.GetTableInfos("^t_|^grid_")
        End If

        MarkingEditableColumns(_gridInfoList)

        Return _gridInfoList
    End Function

    Private Function GetXlsTreeInfos() As List(Of TableRangeInfo)
        If Me._treeInfoList Is Nothing Then
            Dim reader As New XlsInfoReader(Me.GetXLS(), False)
            _treeInfoList = reader.GetTableInfos("^tree_")
        End If

        MarkingEditableColumns(_treeInfoList)

        Return _treeInfoList
    End Function

#End Region

#Region "Make Controls Aware of New Data"

    Friend Sub UpdateUserForm_Editors()
        'Update buffer field
        Dim myEditors As Dictionary(Of String, IpbsEditor) = Me.FLC.GetMyEditors
        Dim myDic As New Dictionary(Of String, CellInfo)
        For Each kvp As KeyValuePair(Of String, IpbsEditor) In myEditors
            Dim pInfo As CellInfo = kvp.Value.MyCellinfo
            If pInfo IsNot Nothing AndAlso Not myDic.ContainsKey(pInfo.Name) Then myDic.Add(pInfo.Name, pInfo)
        Next

        Me._cellInfoList = Nothing ' the xls content may be changed after hit Calculate XLS Button or Shortcut
        Dim mylist As List(Of CellInfo) = GetXlsCellInfos()
        Dim newDic As New Dictionary(Of String, CellInfo)

        For Each info As CellInfo In mylist
            If myDic.ContainsKey(info.Name) Then
                info.TemplateFormula = myDic(info.Name).TemplateFormula
            End If

            If Not newDic.ContainsKey(info.Name) Then newDic.Add(info.Name, info)
        Next

        For Each kvp As KeyValuePair(Of String, IpbsEditor) In myEditors
            If newDic.ContainsKey(kvp.Key) Then
                kvp.Value.MyCellinfo = newDic(kvp.Key)
                kvp.Value.UpdateControlValue()
            End If
        Next
    End Sub

#End Region

#Region "Editability.u280"

    Private Sub MarkingEditableCells(thelist As IEnumerable(Of CellInfo))

        If thelist.Count = 0 Then Exit Sub

        If _editableAreas IsNot Nothing Then
        'If the _editableAreas contains "<ReadOnly>" => ReadOnly mode
        'If not, all cell in editable area is editable mode

            If _editableAreas.Count = 0 Then Exit Sub

            If _editableAreas.Contains("<ReadOnly>") Then
                _isReadonly = True
            Else
                Dim editableCoors As List(Of String) = GetEditableCoordinate()

                'Set the editor flag here and check if the edit control is updated as expected
                Using eList = thelist.GetEnumerator
                    While eList.MoveNext()
                        Dim info = eList.Current
                        If editableCoors.Contains(info.CellCoordinate) Then
                            info.EditableV45 = True
                        Else
                            info.EditableV45 = False
                        End If
                    End While
                End Using
            End If
        End If

    End Sub

    Private Sub MarkingEditableColumns(thelist As IEnumerable(Of TableRangeInfo))

        If thelist.Count = 0 Then Exit Sub

        If _editableAreas IsNot Nothing Then
            'If the _editableAreas contains "<ReadOnly>" => ReadOnly mode
            'If not, all cell in editable area is editable mode

            If _editableAreas.Count = 0 Then Exit Sub

            If _editableAreas.Contains("<ReadOnly>") Then
                _isReadonly = True
            Else
                Dim editableCoors As List(Of String) = GetEditableCoordinate()

                'Set the editor flag here and check if the edit control is updated as expected
                Using eList = thelist.GetEnumerator
                    While eList.MoveNext()
                        Dim tableInfo = eList.Current
                        For Each col As ColumnInfo In tableInfo.Columns
                            If col.SampleCellInfo IsNot Nothing AndAlso editableCoors.Contains(col.SampleCellInfo.CellCoordinate) Then
                                col._editableV45 = True
                            Else
                                col._editableV45 = False
                            End If
                        Next
                    End While
                End Using
            End If
        End If

    End Sub

    Private Function GetEditableAreas() As List(Of TXlsNamedRange)
        Dim myResults As New List(Of TXlsNamedRange)
        If _editableAreas Is Nothing Then Return myResults
        If _editableAreas.Count = 0 Then Return myResults

        For Each nameInfo As TXlsNamedRange In _xls.GetNameRanges()
            If _editableAreas.Contains(nameInfo.Name) Then
                myResults.Add(nameInfo)
            End If
        Next

        Return myResults
    End Function

    Private Function GetEditableCoordinate() As List(Of String)
        If _editableCells Is Nothing Then
            _editableCells = New List(Of String)

            Using vList = GetEditableAreas.GetEnumerator
                While vList.MoveNext
                    Dim ivFormArea = vList.Current
                    'Readin from Excel FormArea Rectangle
                    For iRow As Integer = ivFormArea.Top To ivFormArea.Bottom
                        For iCol As Integer = ivFormArea.Left To ivFormArea.Right
                            _editableCells.Add(String.Format("S{0}_R{1}_C{2}", ivFormArea.SheetIndex, iRow, iCol))
                        Next
                    Next
                End While
            End Using
        End If

        Return _editableCells
    End Function

#End Region

#Region "Handle Other Commands"

    Public Overrides Sub CheckBusinessRules()

        'The CheckingBusinessRules function is to be called in the Validate method in MainFOrm if the Form is Dirty
        'Exception is throw before if the form is not valid, so some bugs may happen.
        'i.e after change a value which triggerMsg so check B.R showing invalid message, the werid piece of code
        'thus the UnHandled Exception here are using the BrokenRuleMsg function of BusinessBase derived class

        If _pbfInfo Is Nothing Then Exit Sub

        Dim BrokenRules As List(Of BusinessRules.BrokenRule) = GetXLS().ReadValidationRange(_pbfInfo.ValidationRange)
        Dim invalidRules As String() = BrokenRules.Where(Function(row) row.Severity = RuleSeverity.Error).Select(Function(row) row.Description).ToArray
        Dim validMsgs As String() = BrokenRules.Where(Function(row) row.Severity = RuleSeverity.Warning).Select(Function(row) row.Description).ToArray

        If invalidRules.Count > 0 Then
            Dim FullMsg As String = String.Join(Environment.NewLine, invalidRules)
            ExceptionThower.Invalid(FullMsg)
        End If

        If validMsgs.Count > 0 Then
            Dim FullMsg As String = String.Join(Environment.NewLine, validMsgs)
            Dim cPart As cmdUIPart = GetParent(Of cmdUIPart)()
            If cPart IsNot Nothing Then
                cPart.SendMsg(FullMsg)
            Else
                ConfirmDialog.ShowError(FullMsg)
            End If
            'dialog to show the validMsgs
        End If
    End Sub

    'Support 2 step form building, where the FormData entity is persistent seperately
    Friend Overrides Function ReadUserForm2PFD(pPFD As PFD) As Boolean

        'Peform batch executions
        Dim cPart As cmdUIPart = GetParent(Of cmdUIPart)()
        If cPart IsNot Nothing Then
            For Each myargs As velvatixCmdArgs In _batchCommands
                cPart.RunURLCommand(myargs, Nothing)
            Next
            _batchCommands.Clear()
        End If

        'Serialization the XLS to PFD Data
        pPFD._dataFormat = PBFInfoList.GetPBFInfo(pPFD.PbfCode)._formFormat 'Excel
        pPFD.Data = _xls.SerializeXls


        Return PFD.ReadMappingRanges2PFD(pPFD, _xls.GetSingleNameRange2Dic)
    End Function

    Friend Overrides Sub BurnDownFormulas()
        Call FlexelReporter.ConvertXLBFormula2Value(Me._xls)
    End Sub

    Private Function PrepareCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing) As String
        Dim UrlCmd_Decorated As String = UrlCmd.DecorateWithDictionary(InitialDictionary, False, "")
        Dim mylist As List(Of String) = UrlCmd_Decorated.GetBoxedVariables(False)

        If mylist.Count > 0 Then
            Dim reader As New ExcelReader(GetXLS)
            Dim vDic = reader.ReadToDictionary_LowerCaseNameRange(mylist)
            UrlCmd_Decorated = DecorateWithDictionary(UrlCmd_Decorated, GetFormVariables(), False, "")
        End If

        Return UrlCmd_Decorated

    End Function

    Friend Overrides Sub PrepareAndRunCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing)
        Try
            Dim myUrlCmd As String = PrepareCommand(UrlCmd, InitialDictionary)

            Dim myArgs = velvatixCmdArgs.NewArgsFromURLLink(myUrlCmd)

            If Not String.IsNullOrWhiteSpace(myArgs.GetConfirmationText) AndAlso ConfirmDialog.Confirm(myArgs.GetConfirmationText()) <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub

            'File Processing Link
            If UrlCmd.MatchesRegExp("^lanletec\:\/\/", True) Then
                Dim cPart As cmdUIPart = GetParent(Of cmdUIPart)()
                If cPart IsNot Nothing Then cPart.SendCmd(myArgs, Nothing)
            Else
                Process_Start(myUrlCmd)
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
            TextLogger.Flush()
        End Try

    End Sub

    Friend Overrides Sub Output(Target As String, info As PBFInfo)

        Select Case Target
            Case "Print", "Report", "Preview", "Pdf", "SaveAsPdf", "Word"
                Dim myXLS As XlsFile = GetXLS()
                myXLS.OutputXls(Me, info.PbfCode, info.FormRange, Target)
            Case "Excel", "ExcelF"
                Dim myXlsFilePath As String = FlexcelRepository.GetReportFileNameWithTimeStamp(String.Format("{0}#{1}", info.PbfCode, info.FormRange), False)
                GetXLS().Save(myXlsFilePath)
                Dim pClient As cmdUIPart = GetParent(Of cmdUIPart)()
                If pClient IsNot Nothing Then
                    'Data represent the file path
                    Process_Start(myXlsFilePath)

                Else
                    Process_Start(myXlsFilePath)
                End If
        End Select

    End Sub

    Friend Overrides Sub PreparedAndRunAction(pAction As PFAInfo, pDataFormId As Integer)
        'Reference Design 20071219.4, Design 20071219.5
        'Similar to BUG 123
        Dim xls As XlsFile = GetXLS()
        Dim pClient As cmdUIPart = GetParent(Of cmdUIPart)()

        If pClient IsNot Nothing Then
            'Prepare the command and parameters
            Dim NVPair As Dictionary(Of String, String) = xls.GetSingleNameRange2Dic 'Take name range that starts with "pb_"
            Dim decoratedCmd As String = pAction.MyArgs.DecorateWithDictionary(NVPair, False, "")

            'data inside the excell could be get into the paralist by using ("{pb_paralist=@$xxx, @xxx}") 
            Dim paraDic As Dictionary(Of String, String) = decoratedCmd.SplitToParaDic(True)

            Dim params As ExcelReader = New ExcelReader(xls)
            Dim data As Object = params.ReadToDataTable(paraDic)

            If pAction.MyCommand().MatchesRegExp("setting", True) Then '2nd generation of Menu
                paraDic.Merge(NVPair, True)
                decoratedCmd = paraDic.ToParametersString()

                If Not String.IsNullOrEmpty(decoratedCmd) Then
                    decoratedCmd &= "&"
                End If
                decoratedCmd &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, pDataFormId, pAction.Confirmation)

                pClient.RunURLCommand(pAction.MyCommand(), decoratedCmd, "", data, Nothing)
            ElseIf pAction.MyCommand.MatchesRegExp("Import|TransferIn|POI|PRHI|SOI|RQHI|JI|MI|ADHI|WOI|UserForm|PBSFORM", True) Then
                'Some Form Actions run Forms, no need to write back to PFD
                If Not String.IsNullOrEmpty(decoratedCmd) Then
                    decoratedCmd &= "&"
                End If
                decoratedCmd &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, pDataFormId, pAction.Confirmation)
                pClient.RunURLCommand(pAction.MyCommand, decoratedCmd, "", data, Nothing)
            Else 'UPDATE CONTROL & SQL ACTIONS
                If pAction.NeedConfirmation AndAlso ConfirmDialog.Confirm(pAction.Confirmation) <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub
                pClient.RunURLCommand(pAction.MyCommand(), decoratedCmd, "", data, Nothing)

                'Mark the PFD Status for these actions without Form Coming Back
                pAction.MarkingPFD(pDataFormId)
            End If
        End If
    End Sub

#End Region
End Class
End Namespace
