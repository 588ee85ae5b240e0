' Lists the budget value lines of one work-breakdown item in a grid, shows that item's totals in
' read-only text boxes, and routes the grid commands (examine, amend, create, delete, approve,
' report, Excel). Each user action runs in two steps: RouteCommand opens a selector or
' confirmation dialog, and DialogClosed finishes the action once that dialog closes. While no item
' has been picked, RefreshUIPart routes to "Query". The selector result then sets _wbsId and calls
' RefreshUIPart again, which reloads _List and rebinds through BindBO. Approval chains two
' dialogs: a confirmation whose attached list is handed on to an approval dialog that collects the
' notes.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace PCM
Public Class BIVQUI


#Region "UI Parts details"
    ''' <summary>The work-breakdown item whose budget values are listed; "_#NA#_" until one is picked.</summary>
    Private _wbsId As String = "_#NA#_"
    ''' <summary>
    ''' Column layout shared by every instance: it is built once in the shared constructor and is
    ''' used both to decorate a saved layout and to build the default one.
    ''' </summary>
    Private Shared GridExCol_BIV() As GridExCol

    ''' <summary>The budget values of the work-breakdown item the id names; without one the screen asks for an item.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The BIV type name is used as the security key, so rights are checked against the budget
        ' value type rather than against this screen.
        SecurityKey = GetType(BO.PCM.BIV).ToString
        ' The id is trimmed, so " W100 " and "W100" load the same item; a missing or empty id
        ' keeps the "_#NA#_" marker.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _wbsId = args.ID.Trim
        ' The list is fetched in the constructor even for the "_#NA#_" marker, so _List is set
        ' before Load or RefreshUIPart run.
        _List = BO.PCM.BIVInfoList.GetBIVInfoListByWbsId(_wbsId)
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Budget Inquiry")
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Produces the id and the item description joined by a dash, e.g. "W100-" followed by
            ' the description of W100.
            Return String.Format("{0}-{1}",
                                 _wbsId,
                                  BO.PCM.WBIInfoList.GetDescription(_wbsId)
                                 )
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Budget", False, Nothing)
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' The returned id is a constant, so every instance of this screen reports the same id
        ' whatever item it shows.
        Return "BIVQUI"
    End Function
    Public ReadOnly Property WBIInfo As BO.PCM.WBIInfo
        Get
            ' The item is looked up again on every read and never cached, so each caller sees the
            ' current list entry for _wbsId.
            Dim wbsAux = BO.PCM.WBIInfoList.GetWBIInfo(Me._wbsId)
            Return wbsAux
        End Get
    End Property
    Shared Sub New()
        ' Amount is the only column that is summed. Its format has positive, negative and zero
        ' sections, so 1234.5 shows as "1,234.50", -1234.5 as "-1,234.50" and 0 as "-".
        GridExCol_BIV = {New GridExCol("Period", False), _
                           New GridExCol("Id", False) With {._CaptionKey = "LineNo"},
                           New GridExCol("WbsCode", False), _
                           New GridExCol("WbsName", False), _
                           New GridExCol("ReferenceNo", False), _
                           New GridExCol("Descriptn", False), _
                           New GridExCol("EffectiveDate", False), _
                           New GridExCol("ApprDate", False), _
                           New GridExCol("Amount", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum, False), _
                           New GridExCol("ApprStatus", False), _
                           New GridExCol("ApprBy", False), _
                           New GridExCol("ApprNotes", False), _
                           New GridExCol("AnalB0", False), _
                           New GridExCol("AnalB1", False), _
                           New GridExCol("AnalB2", False), _
                           New GridExCol("AnalB3", False), _
                           New GridExCol("AnalB4", False), _
                           New GridExCol("AnalB5", False), _
                           New GridExCol("AnalB6", False), _
                           New GridExCol("AnalB7", False), _
                           New GridExCol("AnalB8", False), _
                           New GridExCol("AnalB9", False), _
                           New GridExCol("AnalW0", False), _
                           New GridExCol("AnalW1", False), _
                           New GridExCol("AnalW2", False), _
                           New GridExCol("AnalW3", False), _
                           New GridExCol("AnalW4", False), _
                           New GridExCol("AnalW5", False), _
                           New GridExCol("AnalW6", False), _
                           New GridExCol("AnalW7", False), _
                           New GridExCol("AnalW8", False), _
                           New GridExCol("AnalW9", False) _
                           }
    End Sub
#End Region

#Region "Refresh Refresh behaviour (load data and bind it to the controls on screen)"
    'Load the last Layout settings
    Private Sub BIVQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The layout saved under the isolated file name is tried first; if loading or decorating
        ' it throws, the default layout below is built instead.
        Try
            GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_BIV)
        Catch ex As Exception
            ' Builds the default layout from the shared column list, localizes the captions, then
            ' decorates. A failure here is only logged, so the screen still opens.
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_BIV)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_BIV)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try
        ' Filters are cleared after either layout path, so a saved layout never reopens with rows
        ' hidden.
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
        SetLevelLabel()
        ' The navigation button starts with empty text. RefreshUIPart later fills it with the WBS
        ' code of the chosen item.
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnNavPosition.Text = String.Empty
        _specButtons.btnQuery.Visible = True

    End Sub
    Private Sub SetLevelLabel()
        Try
            ' Any exception while relabelling is logged and swallowed, so headers keep their
            ' existing text.
            For Each col As DataGridViewColumn In GridEX1.Columns
                Dim attr = col.DataPropertyName
                ' Only columns bound to a property whose name begins with Level plus digits, such
                ' as "Level2", are considered. A header changes only when a label is defined for
                ' that property.
                If attr.MatchesRegExp("^Level[0-9]+", True) Then
                    If BO.PCM.LabelInfo.HasLabel(attr) Then
                        col.HeaderText = BO.PCM.LabelInfo.GetLabel(attr)
                    End If
                End If
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' With no item chosen yet, the query selector opens instead of loading. Its DialogClosed
        ' handler sets _wbsId and calls back here.
        If _wbsId = "_#NA#_" Then
            RouteCommand("Query")
        Else
            'Invalidate and refetch item list from cache
            BO.PCM.BIVInfoList.InvalidateCache()
            ' The cache is invalidated first so the list is read fresh, which makes changes from
            ' delete and approve show up after the refresh.
            _List = BO.PCM.BIVInfoList.GetBIVInfoListByWbsId(_wbsId)

            BindBO() 'contains setting for state machine
            GridEX1.SetFirstCurrentCell()
            UIReset() 'reset layout

            'set text of navigation label to current _wbsId
            _specButtons.btnNavPosition.Text = WBIInfo.WbsCode
        End If

        Me.Cursor = Cursors.Arrow
    End Sub


    Protected Overrides Sub BindBO()
        MyBase.BindBO()
        '============================
        If String.IsNullOrEmpty(_wbsId) Then
            ' With an empty id the read-only panel is hidden and no totals are bound.
            Me.readonly1.Visible = False
            Return
        End If

        'Bind Budget items balanced
        '----------------------
        Dim wbi = WBIInfo
        ' The item is bound, SetValues runs on it, and then it is assigned again, so the binding
        ' is set both before and after SetValues has run.
        WBIInfoBindingSource.DataSource = wbi
        wbi.SetValues()
        WBIInfoBindingSource.DataSource = wbi

        ' The totals are written into the text boxes as text with two decimals rather than through
        ' data binding.
        Me.BudgetTextBox.Text = wbi.Budget.ToFormatedStr(2)
        Me.CommitmentTextBox.Text = wbi.Commitment.ToFormatedStr(2)
        Me.EFC.Text = wbi.EFC.ToFormatedStr(2)
        Me.VOWD.Text = wbi.VOWD.ToFormatedStr(2)
        Me.PaymentTextBox.Text = wbi.Payment.ToFormatedStr(2)

        'do this to get the "caption" value for wbs
        Me.WbsCodeLabel.Text = WBIInfo.GetMyLabel()
        ' The panel is switched to read-only after the values are filled, so these totals can't be
        ' edited on this screen.
        Me.readonly1.ReadOnlyMode()
    End Sub

    Private Function GetCurrentBIV() As BO.PCM.BIVInfo
        ' A row counts only if it has a bound data item. Otherwise the user is stopped with a
        ' message, and Nothing comes back if that call returns.
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
            Return GridEX1.CurrentRow.DataRow
        Else
            ' Callers in RouteCommand sit inside its Try, so an exception raised here is shown
            ' through SendMsg there.
            ExceptionThower.BusinessRuleStop("Please select a Budget Item to work with")
            Return Nothing
        End If
    End Function

    Private Function GetSelectedBIVs() As List(Of BO.PCM.BIVInfo)
        Dim bivList As New List(Of BO.PCM.BIVInfo)
        ' Checked rows whose data is a BIVInfo are collected; any other rows are skipped.
        For Each row As DataGridViewRow In GridEX1.GetCheckedRows()
            If row IsNot Nothing AndAlso row.DataRow IsNot Nothing AndAlso TypeOf (row.DataRow) Is BO.PCM.BIVInfo Then
                bivList.Add(row.DataRow)
            End If
        Next
        ' When nothing is checked, the current row is used, so approval works on one item without
        ' ticking boxes.
        If bivList.Count = 0 Then
            bivList.Add(GetCurrentBIV)
        End If
        Return bivList
    End Function
#End Region

#Region "Flexcel Report and Export"
    Private Sub FlexcelOuput(ByVal cmd As String)

        'get the list of available templates
        Dim rdInfos = (From r In BO.RDInfoList.GetRDInfoList
                               Where r.LayoutType = "BIV" Select r).ToList

        ' The template choice depends on how many layouts of type "BIV" exist: none falls back to
        ' the code "BIV", one is used directly, and several open a selector.
        Dim _template1 As String = String.Empty
        If rdInfos.Count = 0 Then
            _template1 = "BIV"
            FlexcelOuput_Asked(cmd, _template1)
        ElseIf rdInfos.Count = 1 Then
            _template1 = rdInfos(0).Code
            FlexcelOuput_Asked(cmd, _template1)
            Return
        Else
            ' The selector is named "FlexcelTemplate" and carries cmd. DialogClosed uses that
            ' attached value to know whether to run Report or Excel.
            ValueSelector.SelectValue(rdInfos, Me, velvatix.Helper.SatResourceProxy.ResStr("Please select one layout below"), "FlexcelTemplate", cmd, Nothing, "")
            Return
        End If
    End Sub

    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        'proceed with output
        If String.IsNullOrEmpty(_template) Then
            ' An empty template stops the output here with a message, before any dataset is built.
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("BIV template is not defined"))
            Return
        End If

        Cursor = Cursors.WaitCursor
        ' The whole loaded list becomes the report dataset, not only the checked rows.
        Dim dts = CType(Me._List, BO.PCM.BIVInfoList).ToReportDataset()

        ' Report hands the dataset and template to the "DGUI" part. Excel writes a file, opens it,
        ' and reports its name.
        If cmd = "Report" Then
            Me.SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = _template, .Data = dts})
        ElseIf cmd = "Excel" Then
            Dim fullName = BO.FlexelReporter.CreateReport(dts, _template, Nothing)
            Process_Start(fullName)
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Budget trans has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        End If

    End Sub


#End Region

#Region "Execute Commands"
    ' in a Part you always have to trandle the commands and add the new ones
    ' you can write the specific code for your Part and after the Select statement call your base function.
    ' you do it in this way so the base code can handle the default commands defined in UIInterbaces.vb (ex Insert, Update, Delete)
    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Me.Cursor = Cursors.Arrow
        Try 'get a try - catch envelope around all your code

            ' Every branch runs inside this Try. Exceptions, including business rule stops from
            ' GetCurrentBIV, are shown with SendMsg instead of escaping.
            Select Case cmd
#Region "navigation / query"
                Case "Query", "NavPosition"
                    ' Query and NavPosition open the same WBS list. The selector name is cmd, and
                    ' DialogClosed checks that name.
                    Dim lst = BO.PCM.WBIInfoList.GetWBIInfoList()
                    ValueSelector.SelectValue(lst, Me, velvatix.Helper.SatResourceProxy.ResStr("Select a WBS item"), cmd, Nothing, Nothing, "")
#End Region

#Region "crud"
                Case "Examine"
                    Dim cbi = Me.GetCurrentBIV
                    Me.SendCmd("BIV", cbi.Id)

                ' Amend first checks the grid item's open time, then loads the full business
                ' object and sends that object, where Examine sends only the id.
                Case "Amend", "AmendDetails"
                    Dim cbi = Me.GetCurrentBIV
                    cbi.CheckOpenTimeBeforeEditing()
                    Dim dboBIV = BO.PCM.BIV.GetBIV(cbi.Id)
                    Me.SendCmd("BIV", dboBIV)

                Case "Create"
                    Dim wbsId As String = String.Empty
                    ' For a budget item the new value goes under the item shown. Otherwise it goes
                    ' under the WBS of the selected grid row, which then must exist.
                    If Me.WBIInfo.IsBdgItem Then
                        wbsId = Me.WBIInfo.WbsId
                    Else
                        wbsId = GetCurrentBIV.WbsId
                    End If

                    Dim boBIV = BO.PCM.BIV.NewBudgetItemValue(wbsId)
                    Me.SendCmd("BIV", boBIV)

                Case "Delete"
                    Dim cbi = Me.GetCurrentBIV()
                    cbi.CheckOpenTimeBeforeEditing()

                    ' After the open-time check on the grid item, the full object is loaded for a
                    ' status check. The confirmation carries that object so DialogClosed can
                    ' delete it by id.
                    Dim boBIV = BO.PCM.BIV.GetBIV(Me.GetCurrentBIV.Id)
                    boBIV.CheckStatusBeforeEditing()
                    ConfirmDialog.Confirm1(cmd, boBIV, Me, velvatix.Helper.SatResourceProxy.ResStr("Delete Budget transaction {0}?"), boBIV.ReferenceNo)
#End Region

#Region "report"
                Case "Approve"
                    ' Approval first asks for confirmation with the selected list attached. The
                    ' notes dialog opens only after an OK in DialogClosed.
                    Dim bivList = GetSelectedBIVs()
                    ConfirmDialog.Confirm1(cmd, bivList, Me, velvatix.Helper.SatResourceProxy.ResStr("Approve a budget item means close it for further editing. Process?"))
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
#End Region

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Child Dialogs to return values to"
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Dialog results are dispatched by sender type and then by dialog name; any case not
        ' handled here goes to the base class.
        If Sender Is Nothing Then Return
        Try

#Region "Query and Nav Position (wbs)"

            If TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)

                ' Output runs only on OK with a non-empty template. Any other close of this
                ' selector ends here without reaching the base class.
                If vs.Name = "FlexcelTemplate" Then
                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim _template As String = vs.ReturnID
                        If Not String.IsNullOrEmpty(_template) Then
                            FlexcelOuput_Asked(vs.GetAttachedDataAsString, _template)
                        End If
                    End If
                    Return
                End If

                If vs.Name = "Query" OrElse vs.Name = "NavPosition" Then
                    Dim c = vs.ReturnID
                    ' An empty choice or the item already shown changes nothing, so picking the
                    ' same item does not reload.
                    If (String.IsNullOrEmpty(c)) OrElse c.Equals(Me._wbsId) Then Return
                    Me._wbsId = c
                    RefreshUIPart()
                    Return
                End If

                MyBase.DialogClosed(Sender, e)
                Return
            End If

#End Region

#Region "Approval Dlg"
            If TypeOf (Sender) Is ApprovalDlg Then
                Dim dd1 As ApprovalDlg = CType(Sender, ApprovalDlg)
                If dd1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Each item is loaded and approved on its own. A failure adds its message and
                    ' the loop moves to the next item, so one bad item does not block the rest.
                    Dim boList = CType(dd1.GetAttachedData, List(Of BO.PCM.BIVInfo))
                    Dim s1 As String = String.Empty
                    For Each b In boList
                        ' The approval notes come from the notes text box, which starts as
                        ' "Approve:".
                        Try
                            Dim d = BO.PCM.BIV.GetBIV(b.Id)
                            d.Approve(dd1.NotesTextBox.Text)
                            s1 &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("BIV item '{0}' has been approved."), b.ReferenceNo)
                        Catch ex As Exception
                            s1 &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("Cannot approve BIV item '{0}'."), b.ReferenceNo)
                            s1 &= ex.Message
                        End Try
                    Next
                    ' One combined message reports every item, and then the list refreshes to show
                    ' the new statuses.
                    SendMsg(s1)
                    RefreshUIPart()
                End If
                Return
            End If
#End Region

#Region "Confirm Dialog"
            If TypeOf (Sender) Is ConfirmDialog Then
                Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' Delete and Approve act only on OK. Any other ConfirmDialog result, or any other
                ' name, goes to the base class.
                If cd.Name = "Delete" AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim boBIV = CType(cd.GetAttachedData, BO.PCM.BIV)
                    BO.PCM.BIV.DeleteBIV(boBIV.Id)
                    RefreshUIPart()
                ElseIf cd.Name = "Approve" AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The confirmed list is moved to the approval dialog, whose own close is
                    ' handled by this method in the ApprovalDlg branch.
                    Dim boList = cd.GetAttachedData()
                    Dim aprDlg As New ApprovalDlg(Me)
                        With aprDlg
                            .NotesTextBox.Text = "Approve:"
                            ' The closing handler is attached before Show, so closing the approval
                            ' dialog always comes back here.
                            AddHandler .FormClosing, AddressOf Me.DialogClosed
                            ._attachedData = boList
                            .Show()
                        End With
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
                Return
            End If
#End Region

            ' Any other sender type falls through to the base handler inside the same Try, so its
            ' errors are also reported with SendMsg.
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


#End Region


End Class
End Namespace
