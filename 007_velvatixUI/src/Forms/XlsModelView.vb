' Binds a FlexCel workbook to a tree of web form controls. It reads cell descriptions from the
' workbook, has UIRender build one control per cell under a root container, and writes edits back
' to the sheet. Edits arrive through Control_Validated and are queued in a dirty dictionary keyed
' by each cell's ToString. UpdateXls then writes them to the workbook and recalculates, and
' UpdateUI pushes computed values back into the existing controls, or re-renders when the number
' of cells changed. Cell lists, image lists and the scanned control list are cached, so they must
' be dropped with InvalidateCache whenever the workbook layout or the control tree may change. Key
' handlers move focus between neighbouring input cells, and CheckBusinessRules turns the rows of a
' validation range into errors or warnings.
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.Forms
Imports velvatix.Helper

Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper.Context
Namespace Forms
Partial Friend Class XlsModelView

#Region "parameters"
    Private _systemTheme As Boolean

    ''' <summary>
    ''' Handed to UIRender.UpdateControlValue on every value refresh, so one provider serves all
    ''' cell controls of this view.
    ''' </summary>
    Private _eProvider As ErrorProvider
    ''' <summary>
    ''' _root is the top most UI control that are containers and has no parents,
    ''' </summary>
    ''' <remarks></remarks>
    Private _root As Control
    ''' <summary>
    ''' Both the source of the rendered cells and the target of edits written by UpdateXls and
    ''' MarkOld.
    ''' </summary>
    Private _xls As XlsFile
    ''' <summary>
    ''' Name of a workbook named range. When it is non-empty and defined in the workbook, only the
    ''' cells inside it are read; otherwise GetXlsCellInfos falls back to panels or the whole sheet.
    ''' </summary>
    Private _formRange As String = String.Empty         '// "S1_C1_L40_T5_TabGroups"
    ''' <summary>
    ''' Named range read by CheckBusinessRules; an empty or undefined name skips the business rule
    ''' check.
    ''' </summary>
    Private _validationRange As String = String.Empty
    Private _templateCode As String = String.Empty

    ''' <summary>
    ''' Passed to every XlsInfoReader and applied to each cell control at the end of RenderUI;
    ''' MarkingEditableCells can switch it on after construction.
    ''' </summary>
    Private _isReadonly As Boolean
    ''' <summary>
    ''' CDS030 is hard coded to set this list.
    ''' </summary>
    ''' <remarks></remarks>
    Public _editableAreas() As String = Nothing

    ''' <summary>
    ''' To be used for quick look up in MarkingEditableCell method.
    ''' </summary>
    ''' <remarks></remarks>
    Private _editableCells As List(Of String) = Nothing
    ''' <summary>
    ''' Cache of cell descriptions built by GetXlsCellInfos. It is kept in reader order, while
    ''' callers of GetXlsCellInfos get a copy sorted by tab group.
    ''' </summary>
    Private _controlList As List(Of CellInfo)
    ''' <summary>
    ''' Cache of image descriptions; it can stay Nothing, as GetXlsImageInfos explains.
    ''' </summary>
    Private _imageList As List(Of ExcelUIInfo)
#End Region
    ''' <summary>
    ''' Controls found by Scan under the root. InvalidateCache resets it, so it is rebuilt after
    ''' RenderUI replaces the controls.
    ''' </summary>
    Private _cellControls As List(Of Control) = Nothing
    ''' <summary>
    ''' Map from Tag text to control, derived from _cellControls by GetMyControlDic.
    ''' </summary>
    Private _controlDictionary As Dictionary(Of String, Control) = Nothing

    ''' <summary>
    ''' True any of the cells invalidated or modified in UI. False when XLS model is refreshed after save.
    ''' </summary>
    ''' <remarks></remarks>
    Private _isDirty As Boolean

    ''' <summary>
    ''' Always True from the first constructor; the second takes it from the form data. IsNew
    ''' reports it.
    ''' </summary>
    Private _isNew As Boolean

    ''' <summary>
    ''' Controls that cells needs immediate update.
    ''' </summary>
    ''' <remarks></remarks>
    Private _dirtyList As Dictionary(Of String, BO.Forms.CellInfo)

#Region "Constructors"

    ''' <summary>
    ''' Builds the view from an already loaded workbook and its form info. ReadOnlyMode is converted
    ''' with CBool, so it must be text such as "True", "False" or a number, or the conversion throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub New(ByVal pXls As XlsFile, ByVal FormInfo As PBFInfo, ByVal root As Control, ByVal ReadOnlyMode As String)
        _eProvider = New ErrorProvider()
        _xls = pXls
        _formRange = FormInfo.FormRange
        _templateCode = FormInfo.ReportTemplate
        _root = root
        _isReadonly = CBool(ReadOnlyMode)
        _validationRange = FormInfo.ValidationRange
        ' Runs once here, before any reader or renderer touches the workbook, so every later read
        ' of the workbook sees its result.
        _xls.RemoveLanletecXLPrefixInFunctions()
        _isNew = True
    End Sub


    ''' <summary>
    ''' Same setup as the other constructor, but the workbook and form info come from the form data,
    ''' and IsNew follows the form data instead of being forced to True.
    ''' </summary>
    Friend Sub New(ByVal pFormData As PFD, ByVal root As Control, ByVal ReadOnlyMode As String)
        _eProvider = New ErrorProvider()
        _xls = pFormData.GetXls()
        Dim FormInfo As PBFInfo = pFormData.GetPbfInfo()
        _formRange = FormInfo.FormRange
        _templateCode = FormInfo.ReportTemplate
        _validationRange = FormInfo.ValidationRange
        _root = root
        _isReadonly = CBool(ReadOnlyMode)
        _xls.RemoveLanletecXLPrefixInFunctions()
        _isNew = pFormData.IsNew
    End Sub
#End Region

#Region "To be reviewed methods"

    ''' <summary>
    ''' Returns the same workbook object the view edits, so changes made by callers are seen by the
    ''' next render or save.
    ''' </summary>
    Public Function GetXls() As XlsFile
        Return _xls
    End Function


    ''' <summary>
    ''' Setting AllowOverwritingFiles first lets FlexCel replace an existing file at fileName. With
    ''' no workbook the call does nothing.
    ''' </summary>
    Friend Sub Save(ByVal fileName As String)
        If _xls IsNot Nothing Then
            _xls.AllowOverwritingFiles = True
            _xls.Save(fileName)
        End If
    End Sub

    ''' <summary>
    ''' Passes the workbook to FlexelReporter.ConvertXLBFormula2Value; the reader methods in this
    ''' class instead set _burnDownFormula to False.
    ''' </summary>
    Friend Sub BurnDownFormulas()
        FlexelReporter.ConvertXLBFormula2Value(_xls)
    End Sub

    ''' <summary>
    ''' Get single range data out of XLS
    ''' </summary>
    ''' <param name="dic">SingleName to RangeName dictionary. User provides the keys(SingleNames), method is going to fill the dictionary according to
    ''' the mapping RangeNames.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ReadToDataTable(ByVal dic As Dictionary(Of String, String)) As Object
        Dim ret As Object = Nothing
        Dim rd As velvatix.BO.ExcelReader = New velvatix.BO.ExcelReader(_xls)
        ' Cleared before reading, the same way CheckBusinessRules configures its reader.
        rd._burnDownFormula = False
        ret = rd.ReadToDataTable(dic)
        Return ret
    End Function

    ''' <summary>
    ''' Returns an empty dictionary rather than Nothing when there is no workbook, so RenderUI and
    ''' UpdateUI can enumerate the result without a null check.
    ''' </summary>
    Friend Function GetSingleNameRange2Dic() As Dictionary(Of String, String)
        Dim mDic As New Dictionary(Of String, String)
        If _xls IsNot Nothing Then
            mDic = _xls.GetSingleNameRange2Dic()
        End If
        Return mDic
    End Function

    ''' <summary>
    ''' Mapping cells value using mapping ranges and copy the values into the PFD. PFD model must be loaded with
    ''' correct pbfinfo prior calling this method.
    ''' </summary>
    ''' <param name="pPFD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ReadMappingRanges2PFD(ByVal pPFD As PFD) As Boolean
        ' Order matters: the data format is looked up in PBFInfoList by the form data's PbfCode,
        ' then the whole workbook is serialized into Data, and only then are the mapping ranges
        ' copied. The PbfCode must resolve in PBFInfoList before its format can be read.
        pPFD._dataFormat = PBFInfoList.GetPBFInfo(pPFD.PbfCode)._formFormat
        pPFD.Data = _xls.SerializeXls()
        Return PFD.ReadMappingRanges2PFD(pPFD, _xls.GetSingleNameRange2Dic())
    End Function

    ''' <summary>
    ''' Keeps only the workbook named ranges whose names appear in _editableAreas, in workbook
    ''' order. Listed names that are not defined are ignored, a null or empty list gives an empty
    ''' result, and the match uses Contains on a string array, so it is case-sensitive.
    ''' </summary>
    Private Function GetEditableAreas() As List(Of TXlsNamedRange)
        Dim areas As New List(Of TXlsNamedRange)
        If _editableAreas Is Nothing Then
            Return areas
        End If

        If _editableAreas.Count = 0 Then
            Return areas
        End If

        For Each area As TXlsNamedRange In _xls.GetNameRanges()
            If _editableAreas.Contains(area.Name) Then areas.Add(area)
        Next

        Return areas
    End Function

    ''' <summary>
    ''' Expands the editable areas into one coordinate key per cell on the first call and keeps that
    ''' list until InvalidateCache clears it.
    ''' </summary>
    Private Function GetEditableCells() As List(Of String)
        If _editableCells Is Nothing Then
            _editableCells = New List(Of String)
            Dim areas As List(Of TXlsNamedRange) = GetEditableAreas()
            For Each area As TXlsNamedRange In areas
                For row As Integer = area.Top To area.Bottom
                    For col As Integer = area.Left To area.Right
                        ' Keys must match CellInfo.CellCoordinate for the lookup in
                        ' MarkingEditableCells to hit. Example: an area on sheet 1 spanning rows
                        ' 46-47 and columns 5-6 gives S1_R46_C5, S1_R46_C6, S1_R47_C5 and
                        ' S1_R47_C6.
                        _editableCells.Add(String.Format("S{0}_R{1}_C{2}", area.SheetIndex, row, col))
                    Next
                Next
            Next
        End If
        Return _editableCells
    End Function

    ''' <summary>
    ''' Sets Locked on each cell from the editable areas. With no areas, the Locked values from the
    ''' reader are left as they are. The "&lt;ReadOnly&gt;" entry makes the whole view read-only and
    ''' leaves the cells untouched. Otherwise every cell outside the areas is locked and every cell
    ''' inside is unlocked.
    ''' </summary>
    Private Sub MarkingEditableCells(ByVal thelist As IEnumerable(Of CellInfo))
        If _editableAreas Is Nothing Then
            Exit Sub
        End If
        If _editableAreas.Count = 0 Then Exit Sub

        If _editableAreas.Contains("<ReadOnly>") Then
            _isReadonly = True
            Exit Sub
        End If

        Dim theEditableCells As List(Of String)

        theEditableCells = GetEditableCells()

        ' Each lookup is a linear List.Contains. Example: with keys S1_R46_C5 and S1_R46_C6, a
        ' cell whose CellCoordinate is S1_R47_C5 gets Locked = True.
        For Each myCell As velvatix.BO.Forms.CellInfo In thelist
            If theEditableCells.Contains(myCell.CellCoordinate) Then
                myCell.Locked = False
            Else
                myCell.Locked = True
            End If
        Next
    End Sub
#End Region


#Region "Cell controls"
    ''' <summary>
    ''' Invalidates all the cached lists.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InvalidateCache()
        ' Drops every cached list built from the workbook and the controls. The dirty list and the
        ' editable area names are left alone, so pending edits survive a re-render.
        _controlList = Nothing
        _controlDictionary = Nothing
        _imageList = Nothing
        _cellControls = Nothing
        _editableCells = Nothing
    End Sub

    ''' <summary>
    ''' Renders each cell on XLS. If formRange is provided, create UI from that range only.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RenderUI()

        ' Without a workbook only a log line is written, and the existing controls are kept.
        If _xls Is Nothing Then
            velvatix.Helper.TextLogger.Log("XLS is null.")
            Exit Sub
        End If
        Dim PanelIndex As Integer
        ' The caches are cleared first because the controls they point to are about to be removed
        ' and the workbook may have changed.
        Me.InvalidateCache()
        Me._root.Controls.Clear()

        ' Only a scrollable root has its Top reset to 0 while controls are added and restored
        ' afterwards; other roots are rendered in place.
        Dim mScrollable As ScrollableControl = TryCast(_root, ScrollableControl)

        If mScrollable IsNot Nothing Then
            'reset viewport
            PanelIndex = mScrollable.Top
            mScrollable.Top = 0
        End If

        ' A form range set here always renders cells and images directly, even when the name is
        ' not defined; in that case GetXlsCellInfos falls back to panels or the whole sheet for
        ' the cell list.
        If Not String.IsNullOrEmpty(_formRange) Then
            For Each myCell As CellInfo In Me.GetXlsCellInfos()
                UIRender.AddControls(_root, myCell,
                                     New System.EventHandler(AddressOf Control_Validated),
                                     New KeyPressEventHandler(AddressOf KeyPressHandler),
                                     New KeyEventHandler(AddressOf KeyDownHandler),
                                     New LinkLabelLinkClickedEventHandler(AddressOf LinkClickHandler))
            Next

            For Each myImageInfo As ExcelUIInfo In (Me.GetXlsImageInfos())
                UIRender.AddImage(myImageInfo, _root)
            Next
        Else
            ' With no form range, panels take priority: each panel is added with its own cells
            ' through UIRender.AddPanel. The flat cell and image path is used only when the
            ' workbook defines no panels.
            Dim mXlsInfoReader As XlsInfoReader = New XlsInfoReader(_xls, _isReadonly)
            Dim panelList As List(Of PanelInfo) = mXlsInfoReader.GetPanelInfos()

            If panelList.Count > 0 Then
                For Each myPanelInfo As PanelInfo In panelList
                    Dim myAddpanel As Panel = UIRender.AddPanel(myPanelInfo, _root,
                                        New System.EventHandler(AddressOf Control_Validated),
                                         New KeyPressEventHandler(AddressOf KeyPressHandler),
                                         New KeyEventHandler(AddressOf KeyDownHandler),
                                         New LinkLabelLinkClickedEventHandler(AddressOf LinkClickHandler))
                Next
            Else
                For Each myCell As CellInfo In Me.GetXlsCellInfos()
                    UIRender.AddControls(_root, myCell,
                                        New System.EventHandler(AddressOf Control_Validated),
                                         New KeyPressEventHandler(AddressOf KeyPressHandler),
                                         New KeyEventHandler(AddressOf KeyDownHandler),
                                         New LinkLabelLinkClickedEventHandler(AddressOf LinkClickHandler))
                Next

                For Each myImageInfo As ExcelUIInfo In (Me.GetXlsImageInfos())
                    UIRender.AddImage(myImageInfo, _root)
                Next
            End If

        End If

        If mScrollable IsNot Nothing Then
            ' Restores the position saved before rendering, so a rebuild does not move the user
            ' back to the top.
            mScrollable.Top = PanelIndex
        End If

        ' Maps fresh cell descriptions by ToString, the same key the rendered controls carry in
        ' Tag. A repeated key makes Dictionary.Add throw ArgumentException.
        Dim mCellInfoDic As New Dictionary(Of String, CellInfo)
        For Each lCellInfo As CellInfo In Me.GetXlsCellInfos()
            mCellInfoDic.Add(lCellInfo.ToString(), lCellInfo)
        Next

        ' Read once here, so every query link filters against the same snapshot of single names to
        ' ranges.
        Dim singleNameDic As Dictionary(Of String, String) = GetSingleNameRange2Dic()

        For Each myControl As Control In MyCellControls()
            Dim theQuery As QueryLink
            If TypeOf myControl Is QueryLink Then
                theQuery = CType(myControl, QueryLink)
                ' A query link whose linked text box is disabled is hidden. Otherwise it is shown,
                ' its dynamic filters are updated from the named ranges, and its autocomplete is
                ' reloaded only when the filter actually changed.
                If theQuery.LinkTextBox IsNot Nothing AndAlso Not theQuery.LinkTextBox.Enabled Then
                    theQuery.Visible = False
                Else
                    theQuery.Visible = True
                    theQuery.UpdateDynamicFilters(singleNameDic)

                    If theQuery._filterChanged Then theQuery.LoadAutoComplete()
                End If

            Else
                ' Each other control is refreshed from the newly read description whose key
                ' matches its Tag text; controls without a match keep their current value.
                If mCellInfoDic.ContainsKey(myControl.Tag.ToString()) Then
                    'to allow formula to populate after changing value in other cell. e.g. =if(s1_r46_c5, "", s1_r46_c7) , setting s1_r46_c5 value back to empty
                    'so s1_r46_c7 evaluates to "".
                    Dim myCell As BO.Forms.CellInfo = mCellInfoDic(myControl.Tag.ToString())
                    UIRender.UpdateControlValue(myControl, myCell, _eProvider)
                End If
                ' Read-only mode is applied after the value refresh, so it covers controls created
                ' by every branch above.
                If _isReadonly Then ControlExtensions.ReadOnlyMode(myControl)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Reads the cell descriptions once and caches them. A defined form range is read alone;
    ''' otherwise the cells of every panel are concatenated, or the whole sheet is read when there
    ''' are no panels. Editable areas are re-applied to the cached list on every call, and the
    ''' result is a new list sorted by _tabGroup. OrderBy is stable, so cells with the same tab
    ''' group keep reader order.
    ''' </summary>
    Private Function GetXlsCellInfos() As List(Of CellInfo)
        If _controlList Is Nothing Then
            Dim myReader As XlsInfoReader = New XlsInfoReader(_xls, _isReadonly)

            If Not String.IsNullOrEmpty(_formRange) AndAlso _xls.GetNames.Contains(_formRange) Then
                _controlList = myReader.GetCellInfos(_formRange)
            Else
                Dim _panels As List(Of PanelInfo) = myReader.GetPanelInfos()

                If _panels.Count > 0 Then
                    _controlList = New List(Of CellInfo)
                    For Each myPanelInfo As PanelInfo In _panels
                        _controlList.AddRange(myReader.GetCellInfos(myPanelInfo.PanelName))
                    Next
                Else
                    _controlList = myReader.GetCellInfos()
                End If
            End If

        End If
        ' Runs even on a cache hit, so the Locked flags are re-applied on every call, while the
        ' key list from GetEditableCells stays cached.
        MarkingEditableCells(_controlList)
        Return _controlList.OrderBy(Function(info As CellInfo) info._tabGroup).ToList()
    End Function

    ''' <summary>
    ''' Works only on the cached list, so it returns an empty list until GetXlsCellInfos has run.
    ''' Cells whose notes match the ^lanletec: pattern are left out, and the result is in reader
    ''' order, not tab order.
    ''' </summary>
    Friend Function GetCellWithNotes() As List(Of BO.Forms.CellInfo)
        Dim theList As New List(Of CellInfo)
        If _controlList Is Nothing Then
            Return theList
        End If

        theList = (From cell In _controlList
        Where Not cell.Notes.MatchesRegExp("^lanletec\:", True)).ToList()

        Return theList
    End Function

    ''' <summary>
    ''' With a form range, images are read from that range. With none, images are read from the
    ''' whole sheet only when there are no panels. When panels exist the result stays Nothing and is
    ''' recomputed on each call; RenderUI never iterates it on that path.
    ''' </summary>
    Private Function GetXlsImageInfos() As List(Of ExcelUIInfo)
        If _imageList Is Nothing Then
            Dim myReader As XlsInfoReader = New XlsInfoReader(_xls, _isReadonly)

            If Not String.IsNullOrEmpty(_formRange) Then
                _imageList = myReader.ReadImages(_formRange)
            Else
                Dim _panels As List(Of PanelInfo) = myReader.GetPanelInfos()
                If _panels.Count <= 0 Then
                    _imageList = myReader.ReadImages("")
                End If
            End If
        End If
        Return _imageList
    End Function

    ''' <summary>
    ''' Update cell controls when data changes. No change on Xls modelview object.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateUI()

        ' The old list is taken before invalidating, so its size can be compared with a fresh read
        ' of the just recalculated workbook.
        Dim oldList As List(Of CellInfo) = Me.GetXlsCellInfos()
        Me.InvalidateCache()
        Dim myNewCellsList As List(Of CellInfo) = Me.GetXlsCellInfos()

        ' With the same count, the controls are kept and only their values and query filters are
        ' refreshed, keyed by the cell's ToString. A different count means cells appeared or
        ' disappeared, so RenderUI rebuilds the whole UI.
        If oldList.Count = myNewCellsList.Count Then
            'scenario on cds030 questionmark, when adding a new one. 
            Dim mCellInfoDic As New Dictionary(Of String, CellInfo)
            'look thru new cell list and add to dic.
            For Each lCellInfo As CellInfo In myNewCellsList
                mCellInfoDic.Add(lCellInfo.ToString(), lCellInfo)
            Next

            'attempt to reuse cached control but update the info object tagged.
            Dim singleNameDic As Dictionary(Of String, String) = GetSingleNameRange2Dic()

            For Each myControl As Control In MyCellControls()
                Dim theQuery As QueryLink
                If TypeOf myControl Is QueryLink Then
                    theQuery = CType(myControl, QueryLink)
                    ' Unlike RenderUI, this path does not show or hide query links; it only
                    ' refreshes their filters and autocomplete.
                    theQuery.UpdateDynamicFilters(singleNameDic)
                    If theQuery._filterChanged Then theQuery.LoadAutoComplete()
                ElseIf mCellInfoDic.ContainsKey(myControl.Tag.ToString()) Then
                    Dim myCellInfo As CellInfo = mCellInfoDic(myControl.Tag.ToString())
                    UIRender.UpdateControlValue(myControl, myCellInfo, _eProvider)
                End If
            Next

        Else
            'To avoid weired UI reset, e.g. cds030 statechange violation.
            Me.RenderUI()
        End If

    End Sub

    ''' <summary>
    ''' Scans the root once and caches the result. The list goes stale when controls are replaced,
    ''' which is why RenderUI clears it through InvalidateCache before rebuilding.
    ''' </summary>
    Private Function MyCellControls() As List(Of Control)
        If _cellControls Is Nothing Then
            _cellControls = New List(Of Control)
            Scan(_root, _cellControls)
        End If

        Return _cellControls
    End Function


    ''' <summary>
    ''' Depth-first walk that collects the controls standing for cells. The QueryLink test comes
    ''' first, so a query link is collected only when it has dynamic filters, even if its Tag is a
    ''' CellInfo. Any other control whose Tag is a CellInfo is collected without visiting its
    ''' children. Untagged labels, text boxes, link labels, list boxes, grids, combo boxes and check
    ''' boxes end the walk, and every other control is searched as a container.
    ''' </summary>
    Private Sub Scan(ByVal ctr As Control, ByRef list As List(Of Control))
        If ctr Is Nothing Then Exit Sub

        ' if QueryLink has dynamic filter, then don't add to the generic form cell controls list. 
        'This way if cell is absent from current xls binding it's value will not get modified.
        If TypeOf ctr Is QueryLink Then
            If CBool(CType(ctr, QueryLink).HavingDynamicFilters) Then
                list.Add(ctr)
            End If
        ElseIf ctr.Tag IsNot Nothing AndAlso TypeOf ctr.Tag Is CellInfo Then
            list.Add(ctr)
        ElseIf TypeOf ctr Is Label Then
            Exit Sub
        ElseIf TypeOf ctr Is TextBox Then
            Exit Sub
        ElseIf TypeOf ctr Is Gizmox.WebGUI.Forms.Label Then
            Exit Sub
        ElseIf TypeOf ctr Is Gizmox.WebGUI.Forms.LinkLabel Then
            Exit Sub
        ElseIf TypeOf ctr Is ListBox Then
            Exit Sub
        ElseIf TypeOf ctr Is DataGridView Then
            Exit Sub
        ElseIf TypeOf ctr Is ComboBox Then
            Exit Sub
        ElseIf TypeOf ctr Is CheckBox Then
            Exit Sub
        Else
            If ctr.Controls IsNot Nothing Then
                For Each item In ctr.Controls
                    Scan(item, list)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns a dictionary with key = cell.ToString()
    ''' </summary>
    ''' <returns>key - non-null cell string, value - control of that cell</returns>
    ''' <remarks></remarks>
    Friend Function GetMyControlDic() As Dictionary(Of String, Control)
        ' Rebuilt when it is absent or when its size differs from the scanned control list, which
        ' catches a re-scan. Controls without a Tag are skipped, and two controls with the same
        ' Tag text make Add throw.
        If _controlDictionary Is Nothing OrElse _controlDictionary.Count <> Me.MyCellControls.Count Then
            _controlDictionary = New Dictionary(Of String, Control)
            For Each ctr As Control In Me.MyCellControls()
                If ctr.Tag IsNot Nothing Then _controlDictionary.Add(ctr.Tag.ToString(), ctr)
            Next
        End If
        Return _controlDictionary
    End Function

    ''' <summary>
    ''' One entry per tagged cell control: the code is the Tag text, the description is the name and
    ''' text joined by a colon, and the lookup is the control's type name. Example: a TextBox named
    ''' txt1 showing 42 gives the description "txt1:42".
    ''' </summary>
    Friend Function GetMyControlInfoList() As List(Of SimpleInfo)
        Dim controlList As List(Of SimpleInfo) = New List(Of SimpleInfo)
        For Each ctr As Control In Me.MyCellControls()
            If ctr.Tag IsNot Nothing Then
                controlList.Add(New SimpleInfo With {._Code = ctr.Tag.ToString(), ._Description = ctr.Name & ":" & ctr.Text, ._LookUp = ctr.GetType().ToString()})
            End If
        Next
        Return controlList
    End Function

    ''' <summary>
    ''' Finds the nearest input cell to the left on the same row. Candidates are text box, combo
    ''' box, query link, date time and memo cells with a smaller column, sorted by column
    ''' descending, so the first one is the closest. Example: at column 5, with inputs at columns 2
    ''' and 4, column 4 wins. Returns Nothing when there is no such cell or the cell has no scanned
    ''' control.
    ''' </summary>
    Private Function GetLeftCellControl(ByVal FocusingControl As Control) As Control
        If FocusingControl Is Nothing Then Return Nothing
        If FocusingControl.Tag IsNot Nothing AndAlso TypeOf FocusingControl.Tag Is CellInfo Then
            Dim mCurrentCell As CellInfo = CType(FocusingControl.Tag, CellInfo)
            Dim mLeftCell As CellInfo = Nothing
            Dim CellInfoList As List(Of CellInfo) = (From cell In GetXlsCellInfos()
                                                     Order By cell.Col Descending
                                                     Where cell.Row = mCurrentCell.Row AndAlso cell.Col < mCurrentCell.Col AndAlso
                                                         (cell.ControlType = CtrlType.TextBox OrElse cell.ControlType = CtrlType.ComboBox OrElse cell.ControlType = CtrlType.QueryLink OrElse cell.ControlType = CtrlType.DateTime OrElse cell.ControlType = CtrlType.Memo)).ToList()
            If CellInfoList.Count > 0 Then mLeftCell = CellInfoList(0)
            If mLeftCell IsNot Nothing AndAlso GetMyControlDic.ContainsKey(mLeftCell.ToString()) Then
                Return GetMyControlDic(mLeftCell.ToString())
            Else
                Return Nothing
            End If

        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Uses the same filter as GetLeftCellControl for cells to the right, but does not sort. It
    ''' takes the first match in the order GetXlsCellInfos returns, which is sorted by _tabGroup,
    ''' not by column.
    ''' </summary>
    Private Function GetRightCellControl(ByVal FocusingControl As Control) As Control
        If FocusingControl Is Nothing Then Return Nothing
        If FocusingControl.Tag IsNot Nothing AndAlso TypeOf FocusingControl.Tag Is CellInfo Then
            Dim mCurrentCell As CellInfo = CType(FocusingControl.Tag, CellInfo)
            Dim mRightCell As CellInfo = Nothing

            Dim CellInfoList As List(Of CellInfo) = (From cell In GetXlsCellInfos()
                                                     Where cell.Row = mCurrentCell.Row AndAlso cell.Col > mCurrentCell.Col AndAlso
                                                         (cell.ControlType = CtrlType.TextBox OrElse cell.ControlType = CtrlType.ComboBox OrElse cell.ControlType = CtrlType.QueryLink OrElse cell.ControlType = CtrlType.DateTime OrElse cell.ControlType = CtrlType.Memo)).ToList()
            If CellInfoList.Count > 0 Then mRightCell = CellInfoList(0)
            If mRightCell IsNot Nothing AndAlso GetMyControlDic.ContainsKey(mRightCell.ToString()) Then
                Return GetMyControlDic(mRightCell.ToString())
            Else
                Return Nothing
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Finds the nearest input cell above in the same column by sorting the candidates by row
    ''' descending and taking the first.
    ''' </summary>
    Private Function GetUpperCellControl(ByVal FocusingControl As Control) As Control
        If FocusingControl Is Nothing Then Return Nothing
        If FocusingControl.Tag IsNot Nothing AndAlso TypeOf FocusingControl.Tag Is CellInfo Then
            Dim mCurrentCell As CellInfo = CType(FocusingControl.Tag, CellInfo)
            Dim mUpperCell As CellInfo = Nothing

            Dim CellInfoList As List(Of CellInfo) = (From cell In GetXlsCellInfos()
                                                     Order By cell.Row Descending
                                                     Where cell.Row < mCurrentCell.Row AndAlso cell.Col = mCurrentCell.Col AndAlso
                                                         (cell.ControlType = CtrlType.TextBox OrElse cell.ControlType = CtrlType.ComboBox OrElse cell.ControlType = CtrlType.QueryLink OrElse cell.ControlType = CtrlType.DateTime OrElse cell.ControlType = CtrlType.Memo)).ToList()
            If CellInfoList.Count > 0 Then mUpperCell = CellInfoList(0)

            If mUpperCell IsNot Nothing AndAlso GetMyControlDic.ContainsKey(mUpperCell.ToString()) Then
                Return GetMyControlDic(mUpperCell.ToString())
            Else
                Return Nothing
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Works like GetUpperCellControl for rows below, but without sorting, so the first match in
    ''' tab-group order is chosen.
    ''' </summary>
    Private Function GetBottomCellControl(ByVal FocusingControl As Control) As Control
        If FocusingControl Is Nothing Then Return Nothing
        If FocusingControl.Tag IsNot Nothing AndAlso TypeOf FocusingControl.Tag Is CellInfo Then
            Dim mCurrentCell As CellInfo = CType(FocusingControl.Tag, CellInfo)
            Dim mBottomCell As CellInfo = Nothing

            Dim CellInfoList As List(Of CellInfo) = (From cell In GetXlsCellInfos()
                                                     Where cell.Row > mCurrentCell.Row AndAlso cell.Col = mCurrentCell.Col AndAlso
                                                         (cell.ControlType = CtrlType.TextBox OrElse cell.ControlType = CtrlType.ComboBox OrElse cell.ControlType = CtrlType.QueryLink OrElse cell.ControlType = CtrlType.DateTime OrElse cell.ControlType = CtrlType.Memo)).ToList()
            If CellInfoList.Count > 0 Then mBottomCell = CellInfoList(0)

            If mBottomCell IsNot Nothing AndAlso GetMyControlDic.ContainsKey(mBottomCell.ToString()) Then
                Return GetMyControlDic(mBottomCell.ToString())
            Else
                Return Nothing
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Callers pass only a control found by one of the neighbour lookups and check it for Nothing
    ''' first.
    ''' </summary>
    Private Sub SetFocus(ByVal ctr As Control)
        If TypeOf ctr Is TextBox Then
            CType(ctr, TextBox).Focus()
        Else

            ctr.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns true if any controls invalidated or modified.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            ' Once true, the flag stays true until MarkOld. A non-empty dirty list also sets it,
            ' so edits parked on hidden cells still count.
            If _isDirty Then Return _isDirty
            If _dirtyList IsNot Nothing Then
                _isDirty = (_isDirty OrElse _dirtyList.Count > 0)
            End If
            Return _isDirty
        End Get
    End Property

    ''' <summary>
    ''' True if current ui is created just now. False if it's rendered from document artifiact.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return _isNew

        End Get
    End Property

    ''' <summary>
    ''' Clears the dirty state, for example after a save. When the workbook defines a FormDataId
    ''' name and the root sits inside a FORMUI, the form's id is written straight into that cell;
    ''' this write is not added to the dirty list.
    ''' </summary>
    Public Sub MarkOld()
        _isDirty = False
        If _dirtyList IsNot Nothing Then
            _dirtyList.Clear()
        End If
        'do this for form open message, no xls content requirement yet.
        If Me.GetXls().GetNames.Contains("FormDataId") Then
            Dim mFORM As FORMUI = _root.GetParent(Of FORMUI)()
            If mFORM IsNot Nothing Then
                Me.GetXls().WriteCellValue("FormDataId", mFORM.GetFormDataId())
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hanlder for textchanged or other event. Updates cell info and add it to a dirty list.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub Control_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Text boxes normally carry their CellInfo in Tag. Otherwise the description is found by
        ' matching the Tag text against each cell's ToString, and the last match wins.
        If TypeOf (sender) Is TextBox Then
            Dim ctr As TextBox = sender
            Dim cell As BO.Forms.CellInfo = Nothing
            If TypeOf ctr.Tag Is CellInfo Then
                cell = CType(ctr.Tag, BO.Forms.CellInfo)
            Else
                For Each myCellInfo As BO.Forms.CellInfo In GetXlsCellInfos()
                    If myCellInfo.ToString() = ctr.Tag.ToString() Then
                        cell = myCellInfo
                    End If
                Next
            End If
            ' Text that shows #NAME? or #VALUE! is formula error output, not user input, so it is
            ' never written back.
            If Not ctr.Text.MatchesRegExp("\#NAME\?|\#VALUE\!", True) AndAlso cell IsNot Nothing Then
                ' When the cell shows error messages and validation fails, the dialog is shown and
                ' the text is reverted to the cell's stored text, so the workbook is left
                ' unchanged.
                If cell.ShowErrorMessage() AndAlso Not cell.CheckCellValidation(Me.GetXls(), ctr.Text) Then
                    ConfirmDialog.Confirm("{0}:{1}", cell.GetCellErrorMessage(), cell.GetCellErrorMessageHeader())
                    ctr.Text = cell.Text
                    Return
                End If
                ' The comparison is trimmed, so added spaces alone do not mark the cell. Example:
                ' " 12 " against a stored "12" counts as no change.
                If cell.Text.Trim() <> ctr.Text.Trim() Then
                    cell.Value = ctr.Text.Trim()
                    ' Only a cell that reports itself dirty is queued. A hidden cell stays in the
                    ' dirty list without a workbook update and is written by the next UpdateXls
                    ' triggered from a visible cell, because that call writes the whole list.
                    If cell.IsDirty Then
                        AddDirtyCellInfo(cell)
                        If Not cell.Hidden Then UpdateXls()
                    End If
                End If
            End If
        ElseIf TypeOf (sender) Is ComboBox Then
            Dim ctr As ComboBox = sender
            Dim cell As BO.Forms.CellInfo = CType(ctr.Tag, BO.Forms.CellInfo)

            ' Clearing the selection leaves the cell unchanged.
            If ctr.SelectedItem Is Nothing Then
                Return
            End If
            ' Combo box cells store the item code as the value and its description as the text.
            cell.Value = ctr.SelectedItem.Code
            cell.Text = ctr.SelectedItem.Description

            If cell.IsDirty Then
                AddDirtyCellInfo(cell)
                If Not cell.Hidden Then UpdateXls()
            End If
        ElseIf TypeOf (sender) Is CheckBox Then
            Dim ctr As CheckBox = sender
            Dim cell As CellInfo = CType(ctr.Tag, CellInfo)
            ' The check box state maps to "Y" or "N", or to an empty value for the indeterminate
            ' state.
            If ctr.CheckState = CheckState.Checked Then
                cell.Value = "Y"
            ElseIf ctr.CheckState = CheckState.Indeterminate Then
                cell.Value = String.Empty
            Else
                cell.Value = "N"
            End If
            If cell.IsDirty Then
                AddDirtyCellInfo(cell)
                If Not cell.Hidden Then UpdateXls()
            End If

        ElseIf TypeOf (sender) Is RadioButton Then
            Dim ctr As RadioButton = CType(sender, RadioButton)
            ' A radio button's cell lives on its parent group's Tag, while the button's own Tag
            ' holds the value to store. Only the button that becomes checked updates the cell.
            Dim cell As CellInfo = CType(ctr.Parent.Tag, CellInfo)
            If ctr.Checked Then
                cell.Value = StrUtilities.DNz(ctr.Tag, String.Empty)
                If cell.IsDirty Then
                    AddDirtyCellInfo(cell)
                    If Not cell.Hidden Then UpdateXls()
                End If
            End If
        ElseIf TypeOf sender Is Button Then
            Dim cellctr As Button = CType(sender, Button)
            ' Buttons and link labels run their cell's command instead of editing the cell.
            If cellctr.Tag IsNot Nothing Then ProcessExcelCommand(CType(cellctr.Tag, CellInfo))
        ElseIf TypeOf sender Is LinkLabel Then
            Dim cellctr As LinkLabel = CType(sender, LinkLabel)
            If cellctr.Tag IsNot Nothing Then ProcessExcelCommand(CType(cellctr.Tag, CellInfo))

        ElseIf TypeOf (sender) Is Label Then
            ' Label changes are queued but never trigger UpdateXls, so they reach the workbook
            ' only with the next flush started by another control.
            Dim ctr As Label = CType(sender, Label)
            Dim cell As BO.Forms.CellInfo = CType(ctr.Tag, BO.Forms.CellInfo)
            If Not ctr.Text.MatchesRegExp("\#NAME\?|\#VALUE\!", True) AndAlso cell IsNot Nothing AndAlso cell.Text.Trim() <> ctr.Text.Trim() Then
                cell.Value = ctr.Text.Trim()
                If cell.IsDirty Then
                    AddDirtyCellInfo(cell)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' All writes come before Recalc so formulas see the new inputs, and UpdateUI comes last to
    ''' pull the recalculated values back into the controls. With an empty or absent dirty list
    ''' nothing happens.
    ''' </summary>
    Private Sub UpdateXls()
        If _dirtyList IsNot Nothing AndAlso _dirtyList.Count > 0 Then
            For Each kvInfo As KeyValuePair(Of String, BO.Forms.CellInfo) In _dirtyList
                Dim info As BO.Forms.CellInfo = kvInfo.Value
                'formula refresh, when there's a change.
                '52-C4 save and recalc xls actuals column is empty.
                If TypeOf (info.CellValue()) Is String AndAlso info.CellValue().ToString().StartsWith("=") Then
                    Try
                        _xls.SetCellValue(info.Sheet, info.Row, info.Col, New TFormula(CStr(info.CellValue())))
                    Catch ex As Exception
                        _xls.SetCellValue(info.Sheet, info.Row, info.Col, ex.Message)
                    End Try
                Else
                    _xls.SetCellValue(info.Sheet, info.Row, info.Col, info.CellValue())
                End If
            Next
            ' Cleared only after the loop, because removing from a Dictionary while enumerating it
            ' throws.
            _dirtyList.Clear()
            _xls.Recalc(False)
            UpdateUI()
        End If
    End Sub

    ''' <summary>
    ''' Keeps one entry per cell key: a newer CellInfo with the same ToString replaces the old one,
    ''' so only the latest value is written.
    ''' </summary>
    Private Sub AddDirtyCellInfo(ByVal info As BO.Forms.CellInfo)
        If _dirtyList Is Nothing Then _dirtyList = New Dictionary(Of String, BO.Forms.CellInfo)

        If _dirtyList.ContainsKey(info.ToString) Then _dirtyList.Remove(info.ToString)
        _dirtyList.Add(info.ToString(), info)
        _isDirty = True
    End Sub

    Public Sub KeyPressHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' F2 shows the cell formula, Escape restores the cell text, arrow keys move to the neighbouring cell.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub KeyDownHandler(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' F2 swaps in the formula only when the cell has one.
        If e.KeyCode = Keys.F2 Then
            If TypeOf (sender) Is TextBox Then
                Dim ctr As TextBox = CType(sender, TextBox)
                Dim cell As BO.Forms.CellInfo = CType(ctr.Tag, BO.Forms.CellInfo)
                If Not String.IsNullOrEmpty(cell.Formula) Then ctr.Text = cell.Formula
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            If TypeOf (sender) Is TextBox Then
                Dim ctr As TextBox = CType(sender, TextBox)
                Dim cell As BO.Forms.CellInfo = CType(ctr.Tag, BO.Forms.CellInfo)
                ' Escape restores the stored text without changing the cell value.
                ctr.Text = cell.Text
            End If
        ElseIf e.KeyCode = Keys.Left Then
            ' Left and Right move focus only from a control that carries a CellInfo; for other
            ' senders the lookups return Nothing and focus stays where it is.
            Dim theCtr As Control = GetLeftCellControl(sender)
            If theCtr IsNot Nothing Then SetFocus(theCtr)

        ElseIf e.KeyCode = Keys.Right Then
            Dim theCtr As Control = GetRightCellControl(sender)
            If theCtr IsNot Nothing Then SetFocus(theCtr)

        ElseIf e.KeyCode = Keys.Up Then
            ' In a multiline text box, Up and Down stay with the text box so the caret can move
            ' between lines.
            If TypeOf sender Is TextBox Then
                Dim ctr As TextBox = CType(sender, TextBox)
                If ctr.Multiline Then Exit Sub
            End If
            Dim theCtr As Control = GetUpperCellControl(sender)
            If theCtr IsNot Nothing Then SetFocus(theCtr)

        ElseIf e.KeyCode = Keys.Down Then
            If TypeOf sender Is TextBox Then
                Dim ctr As TextBox = CType(sender, TextBox)
                If ctr.Multiline Then Exit Sub
            End If
            Dim theCtr As Control = GetBottomCellControl(sender)
            If theCtr IsNot Nothing Then SetFocus(theCtr)

        End If
    End Sub

    ''' <summary>
    ''' Takes the same command path as a button click; senders without a Tag are ignored.
    ''' </summary>
    Public Sub LinkClickHandler(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)

        If sender IsNot Nothing AndAlso sender.Tag IsNot Nothing Then
            ProcessExcelCommand(CType(sender.Tag, CellInfo))
        End If
    End Sub

    ''' <summary>
    ''' Returns the controls of cells whose IsValid is false, in cell order. Invalid cells without a
    ''' control are skipped, and the control map is built only when at least one cell is invalid.
    ''' </summary>
    Public Function GetInvalidControls() As List(Of Control)
        Dim theList As New List(Of Control)
        Dim theCellInfoList As New List(Of CellInfo)
        For Each myCellInfo As CellInfo In GetXlsCellInfos()
            If Not myCellInfo.IsValid() Then
                theCellInfoList.Add(myCellInfo)
            End If
        Next

        If theCellInfoList.Count > 0 Then

            Dim theDic As New Dictionary(Of String, Control)
            For Each ctr As Control In Me.MyCellControls()
                ' Keys are Tag texts, so two controls with the same Tag text make Add throw.
                If ctr.Tag IsNot Nothing Then theDic.Add(ctr.Tag.ToString(), ctr)
            Next

            For Each info As CellInfo In theCellInfoList
                If theDic.ContainsKey(info.ToString()) Then
                    theList.Add(theDic(info.ToString()))
                End If
            Next
        End If

        Return theList

    End Function

    ''' <summary>
    ''' A button or link cell runs its value as a command link on the part that shows the form;
    ''' a link that is not a lanletec:// command opens as a web link.
    ''' </summary>
    Private Sub ProcessExcelCommand(ByVal info As CellInfo)
        Dim link As String = StrUtilities.Nz(info.Value, info.Text)
        If String.IsNullOrWhiteSpace(link) Then Exit Sub
        ' Commands run through the nearest cmdUIPart ancestor of the root; without one the click
        ' does nothing.
        Dim part As cmdUIPart = _root.GetParent(Of cmdUIPart)()
        If part Is Nothing Then Exit Sub
        If link.MatchesRegExp("^lanletec\:\/\/", True) Then
            part.RunURLCommand(velvatixCmdArgs.NewArgsFromURLLink(link), Nothing)
        Else
            part.Process_Start(link)
        End If
    End Sub

#Region "VerifyBusinessRules"

    ''' <summary>
    ''' Reads the validation range as a table whose column 0 holds a flag and column 1 a message.
    ''' Rows flagged "E" are joined into one text and passed to ExceptionThower.BusinessRuleStop
    ''' before any warning is handled. Rows flagged "W" are joined and shown with
    ''' ConfirmDialog.ShowError. Example: rows (E, A), (W, B), (X, C) give the error text "A" and
    ''' the warning text "B"; the X row is ignored.
    ''' </summary>
    Public Sub CheckBusinessRules()
        If Not String.IsNullOrEmpty(_validationRange) AndAlso _xls.GetNames.Contains(_validationRange) Then
            Dim reader As New ExcelReader(_xls)
            reader._burnDownFormula = False
            Dim thedt As DataTable = reader.ReadExcelRange(_validationRange)

            ' In debug mode the raw table is shown before any check, even when it has too few
            ' columns or rows.
            If velvatixContext.DebugMode Then
                Using newform As New PreviewList(thedt, "", "")
                    newform.ShowDialog()
                End Using
            End If
            If thedt IsNot Nothing Then
                ' Fewer than two columns, or no rows, means there is nothing to check.
                If thedt.Columns.Count < 2 Then
                    Exit Sub
                End If
                If thedt.Rows.Count = 0 Then Exit Sub

                ' Flags are compared with Object.Equals, so they must be exactly the strings "E"
                ' or "W": both case and type matter.
                Dim errMsgs() As String = (From s As DataRow In thedt.Rows.Cast(Of Object)() Where s(0).Equals("E") Select String.Format("{0}", s(1))).ToArray()
                Dim warMsgs() As String = (From s As DataRow In thedt.Rows.Cast(Of Object)() Where s(0).Equals("W") Select String.Format("{0}", s(1))).ToArray()
                If errMsgs.Count > 0 Then
                    Dim msg As String = String.Join(Environment.NewLine, errMsgs)
                    ExceptionThower.BusinessRuleStop(msg)
                End If
                If warMsgs.Count > 0 Then
                    Dim msg As String = String.Join(Environment.NewLine, warMsgs)
                    ConfirmDialog.ShowError(msg)
                    Exit Sub
                End If
            End If
        End If
    End Sub

#End Region '"Verify BusinessRules"

#End Region
    End Class
End Namespace
