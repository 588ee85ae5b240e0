' Shows the movement lines of one movement reference in a grid and lets the user query, amend,
' split, re-reference, export, report on and reverse them. RefreshUIPart loads the IAList for the
' current _movRef and binds it. The reference itself comes from the query PreviewList through
' DialogClosed, which is where every dialog opened by RouteCommand or SelectValue returns. Dialogs
' are told apart by type and Name, so the names used when opening them must match the cases in
' DialogClosed. Amend mode switches the grid to editing and then locks or unlocks columns one
' permission at a time.
Imports velvatix.BO
Imports velvatix.HLP
Imports velvatix.BO.Common
Imports velvatix.BO.DataSetFactory
Imports velvatix.BO.PI
Imports velvatix.UsrMan
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UI.DGVExtension
Imports Gizmox.WebGUI.Common.Resources
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.ListViewExtension
Imports velvatix.UI.velvatixRes
Imports velvatix.UI.ValueSelector
Namespace PI
Public Class MQUI
#Region "Define"

    ''' <summary>
    ''' Shared column set for the movement grid. MQUI_Load uses it both to arrange columns when no
    ''' saved layout loads and to decorate the grid afterwards. Entries with _hide set start hidden.
    ''' Received, Issued, MvmntValue, StdValue and AveValue carry a Sum aggregate, while the cost
    ''' columns carry none.
    ''' </summary>
    Shared GridExCol_MQ As GridExCol() = { _
                    New GridExCol("MvmntDate", True), _
                    New GridExCol("MvmntLine", False), _
                    New GridExCol("ItemCode", True), _
                    New GridExCol("Descriptn", False), _
                    New GridExCol("RecptRef", True) With {._hide = True}, _
                    New GridExCol("Location", True), _
                    New GridExCol("AuditDate", True) With {._hide = True}, _
                    New GridExCol("Quantity", "", "#,###.##", AggregateFunction.None, True) With {._hide = True}, _
                    New GridExCol("Received", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False), _
                    New GridExCol("Issued", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False), _
                    New GridExCol("Cost", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, True), _
                    New GridExCol("MvmntValue", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, True), _
                    New GridExCol("StdCost", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, False) With {._hide = True}, _
                    New GridExCol("StdValue", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False) With {._hide = True}, _
                    New GridExCol("AveCost", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, False) With {._hide = True}, _
                    New GridExCol("AveValue", "", velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False) With {._hide = True}, _
                    New GridExCol("MovDesc1", True) With {._hide = True}, _
                    New GridExCol("MovDesc2", True) With {._hide = True}, _
                    New GridExCol("MovDesc3", True) With {._hide = True}, _
                    New GridExCol("MovDesc4", True) With {._hide = True}, _
                    New GridExCol("MovDesc5", True) With {._hide = True}, _
                    New GridExCol("MovDate1", True) With {._hide = True}, _
                    New GridExCol("MovDate2", True) With {._hide = True}, _
                    New GridExCol("MovDate3", True) With {._hide = True}, _
                    New GridExCol("MovDate4", True) With {._hide = True}, _
                    New GridExCol("MovDate5", True) With {._hide = True}, _
                    New GridExCol("DocPref1", True) With {._hide = True}, _
                    New GridExCol("DocPref2", True) With {._hide = True}, _
                    New GridExCol("DocPref3", True) With {._hide = True}, _
                    New GridExCol("DocPref4", True) With {._hide = True}, _
                    New GridExCol("DocPref5", True) With {._hide = True}, _
                    New GridExCol("Period", False), _
                    New GridExCol("MvmntType", False), _
                    New GridExCol("AnalM0", "M0", True), _
                    New GridExCol("AnalM1", "M1", True), _
                    New GridExCol("AnalM2", "M2", True), _
                    New GridExCol("AnalM3", "M3", True), _
                    New GridExCol("AnalM4", "M4", True), _
                    New GridExCol("AnalM5", "M5", True), _
                    New GridExCol("AnalM6", "M6", True), _
                    New GridExCol("AnalM7", "M7", True), _
                    New GridExCol("AnalM8", "M8", True), _
                    New GridExCol("AnalM9", "M9", True)}

#End Region
#Region "New nBind"
    ''' <summary>
    ''' Key under which the grid layout is saved and loaded in MQUI_Load.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "MQUI"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return ResStr("Movement Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return Global.velvatix.UI.velvatixRes.ResImg("MQS", False)
        End Get
    End Property
    ''' <summary>
    ''' Built from the current _movRef, so it follows each reference change made by DialogClosed.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Format("{0}: {1}", ResStr("Movement Reference"), _movRef)
        End Get
    End Property
    ''' <summary>
    ''' Returns the same literal as IsolatedFileName, so every instance of this part reports one
    ''' identity.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "MQUI"
    End Function

#End Region


    ''' <summary>
    ''' Restores the grid layout, adds the reversal command and shows the Query button once the part
    ''' is loaded.
    ''' </summary>
    Private Sub MQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs before the DesignMode check, so the movement formatting hook is attached even in
        ' the designer.
        GridEX1.HookMovementDGVFormat()

        If Me.DesignMode Then Exit Sub

        ' A saved layout takes priority. If loading it throws, the grid is rebuilt from global
        ' properties and GridExCol_MQ, and any failure there is swallowed, leaving the grid as it
        ' is.
        Try
            GridEX1.LoadLayout(Me.IsolatedFileName)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_MQ)
            Catch ex2 As Exception

            End Try
        End Try
        ' Applied after either branch, so decoration from GridExCol_MQ runs whether the layout
        ' came from file or from the fallback.
        GridEX1.DecorateMeWithLayout(GridExCol_MQ)

        GridEX1.SetFirstCurrentCell()
        _specButtons.btnQuery.Visible = True

        ActionBar1.AddCommand("Seperator")
        ActionBar1.AddCommand("PostReversal")
        ActionBar1.MakeupMyButtons()
    End Sub

    ''' <summary>
    ''' Called from the Amend command after UISheetDGV_Amend, so each permission check decides
    ''' whether that column stays editable or is locked. An exception at any check stops the
    ''' remaining ones and is reported through SendMsg.
    ''' </summary>
    Private Sub ApplyMQAmendingPermission()
        Try
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendAuditDate") Then
                GridEX1.MakeColumnEditable("AuditDate")
            Else
                GridEX1.MakeColumnReadOnly("AuditDate")
            End If
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendRecptRef") Then
                GridEX1.MakeColumnEditable("RecptRef")
            Else
                GridEX1.MakeColumnReadOnly("RecptRef")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendSTD") Then
                GridEX1.MakeColumnEditable("StdCost")
                GridEX1.MakeColumnEditable("StdValue")
            Else
                GridEX1.MakeColumnReadOnly("StdCost")
                GridEX1.MakeColumnReadOnly("StdValue")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendLAT") Then
                GridEX1.MakeColumnEditable("LatCost")
                GridEX1.MakeColumnEditable("LatValue")
            Else
                GridEX1.MakeColumnReadOnly("LatCost")
                GridEX1.MakeColumnReadOnly("LatValue")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendAVE") Then
                GridEX1.MakeColumnEditable("AveCost")
                GridEX1.MakeColumnEditable("AveValue")
            Else
                GridEX1.MakeColumnReadOnly("AveCost")
                GridEX1.MakeColumnReadOnly("AveValue")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.Amend.ItemCode") Then
                GridEX1.MakeColumnEditable("ItemCode")
            Else
                GridEX1.MakeColumnReadOnly("ItemCode")
            End If
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.Amend.Quantity") Then
                GridEX1.MakeColumnEditable("Quantity")
            Else
                GridEX1.MakeColumnReadOnly("Quantity")
            End If
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.Amend.Location") Then
                GridEX1.MakeColumnEditable("Location")
            Else
                GridEX1.MakeColumnReadOnly("Location")
            End If
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.Amend.Period") Then
                GridEX1.MakeColumnEditable("Period")
            Else
                GridEX1.MakeColumnReadOnly("Period")
            End If
            If UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.Amend.MvmntDate") Then
                GridEX1.MakeColumnEditable("MvmntDate")
            Else
                GridEX1.MakeColumnReadOnly("MvmntDate")
            End If

            ' Analysis columns AnalM0 to AnalM9 are only ever made read-only here when the AmendM
            ' permission is missing. With the permission they keep whatever state UISheetDGV_Amend
            ' gave them. For example, a user holding AmendM3 but not AmendM4 gets AnalM4 locked
            ' and AnalM3 untouched.
            For intPos As Integer = 0 To 9
                If Not UsrMan.Permission.isPermited("velvatix.BO.PI.MQ.AmendM" & intPos) Then
                    GridEX1.MakeColumnReadOnly("AnalM" & intPos)
                End If
            Next
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the list for _movRef and rebinds the grid.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Cursor = Cursors.WaitCursor
        ' The marker value means no reference has been picked yet, so the query dialog opens
        ' first.
        If _movRef = "_#MOV#_" Then
            RouteCommand("Query")
            ' An OK choice in that dialog sets _movRef in DialogClosed and calls RefreshUIPart
            ' again, so the nested call has already loaded the data and this one stops. Otherwise
            ' the reference is cleared and an empty list is bound.
            If _movRef <> "_#MOV#_" Then Exit Sub
            _movRef = String.Empty
        End If

        ' With a non-empty reference the lines are fetched for it. With an empty one a new empty
        ' IAList is bound, so the grid is cleared rather than kept stale.
        If Not String.IsNullOrEmpty(_movRef) Then
            _List = velvatix.BO.PI.IAList.GetIAListByMvmntRef(_movRef)
        Else
            _List = velvatix.BO.PI.IAList.NewIAList
        End If

        Me.BindBO()
        Me.UIReset()
        Cursor = Cursors.Arrow
    End Sub
#Region "Report"
    ''' <summary>
    ''' Picks a report template, then produces the output for cmd. The first line whose MvmntType is
    ''' not SYSTM supplies its movement type's DocFormat, and the loop stops there even if that
    ''' format is empty. Without a format, layouts of type ML are looked up: none means the literal
    ''' "ML" is used, one means its Code is used, and several open a selector. For example, two ML
    ''' layouts and no DocFormat lead to the selector, whose choice comes back through DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim _template As String = String.Empty
        For Each ia As velvatix.BO.PI.IA In _List
            If ia.MvmntType <> "SYSTM" Then
                _template = ia.MvmntTypeInfo.DocFormat
                Exit For
            End If
        Next
        If Not String.IsNullOrEmpty(_template) Then
            FlexcelOuput(cmd, _template)
            Exit Sub
        End If

        Dim list As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ML")
        If list.Count = 0 Then
            FlexcelOuput(cmd, "ML")
        ElseIf list.Count = 1 Then
            FlexcelOuput(cmd, list.Item(0).Code)
        Else
            ' The selector is named FlexcelSelectTemplate and carries cmd as attached data.
            ' DialogClosed reads both to call the two-argument overload.
            SelectValue(list, Me, ResStr("Movement doesn't have a default document format. Please select one layout below"), _
                        "FlexcelSelectTemplate", cmd)
        End If
    End Sub
    ''' <summary>
    ''' An empty template, such as an empty selector ReturnID, ends with a cancel message instead of
    ''' a report. Otherwise the dataset for _movRef is built and passed on with the chosen template.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(ResStr("Cancel preview report"))
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim _providedData As List(Of DataTable) = GetMQDataset(_movRef)
        FlexcelOuput_WithData(_providedData, cmd, _template, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Each interactive command opens a modal dialog and registers DialogClosed on its FormClosing,
    ''' so the command finishes there. Commands not handled here go to the base class. Any exception
    ''' is reported and the cursor is reset.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "AmendReference"
                    Using _ref As New InputDlg
                        _ref.Name = cmd
                        ' The trimmed current reference is stored as attached data so DialogClosed
                        ' can tell whether the user actually changed it.
                        _ref.InputLabel.Text = String.Format(ResStr("New reference will replace {0}"), _movRef.TrimEnd)
                        _ref.InputTextBox.Text = _movRef.TrimEnd
                        _ref._attachedData = _movRef.TrimEnd
                        AddHandler _ref.FormClosing, AddressOf DialogClosed
                        _ref.ShowDialog()
                    End Using

                Case "Query"
                    ' The list is keyed on MVMNT_REF. An OK result supplies the new _movRef, and a
                    ' Retry result clears the selector cache and reopens this dialog.
                    Using listForm As New PreviewList(MQSelector.GetMQSelector, STR_MINFOTABLE)
                        listForm.IconID = "MQ"
                        listForm.ListTitle = ResStr("Select movement reference from the list below")
                        listForm.KeyColumns = {"MVMNT_REF"}
                        listForm.StartPosition = FormStartPosition.CenterScreen
                        AddHandler listForm.FormClosing, AddressOf DialogClosed
                        listForm.ShowDialog()
                    End Using

                Case "Split"
                    ' Needs a current row backed by a movement line. Without one the command does
                    ' nothing.
                    If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
                        Dim _line As velvatix.BO.PI.IA = GridEX1.CurrentRow.DataRow
                        Using _input As New InputDlg
                            _input.Name = cmd
                            _input.InputLabel.Text = ResStr("Enter spliting quantity")
                            ' Prefilled with the absolute quantity, so issue lines with negative
                            ' quantities show a positive figure.
                            _input.InputTextBox.Text = Math.Abs(_line.Quantity)
                            _input._attachedData = _line
                            AddHandler _input.FormClosing, AddressOf DialogClosed
                            _input.ShowDialog()
                        End Using
                    End If
                Case "Amend"
                    _uiStage = PartStages.Amend

                    GridEX1.UISheetDGV_Amend()
                    ' Must follow UISheetDGV_Amend so the permission rules override the general
                    ' editing setup.
                    ApplyMQAmendingPermission()
                Case "PostReversal"
                    ' Batch numbers are collected distinct across all lines. A single batch goes
                    ' straight to Reverse. Several batches open a selector, and DialogClosed
                    ' passes the chosen ReturnID to Reverse for a selector named PostReversal.
                    If _List.Count = 0 Then Exit Sub
                    Dim _batchList As List(Of String) = _List.Select(Function(line As IA) line.BatchNo).Distinct().ToList()
                    Dim _selectedBatch As String = String.Empty

                    If _batchList.Count = 1 Then
                        _selectedBatch = _batchList.Item(0)
                        Reverse(_selectedBatch)
                    Else
                        Dim _values As New List(Of SimpleInfo)
                        For Each _bn As String In _batchList
                            _values.Add(New SimpleInfo With {._Code = _bn})
                        Next
                        SelectValue(_values, Me, ResStr("Which batch number you want to delete?"), cmd)
                    End If

                Case "TransferOut"
                    ' The file is named after the reference, so reference ABC gives
                    ' Movement_ABC.xml in the user's folder. An existing file there with that name
                    ' is reused as the target.
                    Dim _fileName As String = String.Format("Movement_{0}.xml", _movRef)
                    _fileName = Global.velvatix.UI.My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, _fileName)

                    ' Export returns the number of lines written, which is reported together with
                    ' the full path after the download starts.
                    Dim _cnt As Integer = _List.Export(_fileName)
                    DownloadGateway.Start(_fileName, Me)

                    SendMsg(ResStr("Result_Transfer_Out"), _cnt, _fileName)

                Case "Report", "Excel", "Print"
                    FlexcelOuput(cmd)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
            Cursor = Cursors.Arrow
        End Try

        ' Also runs after a caught exception, so every path ends with the arrow cursor.
        Cursor = Cursors.Arrow
    End Sub
    Private Sub Reverse(ByVal bn As String)

    End Sub
    ''' <summary>
    ''' Common return point for the selectors, input dialogs and preview lists opened by this part.
    ''' Anything it does not recognise goes to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim cbRef As ValueSelector = Sender
                ' A ValueSelector closed without OK is neither handled here nor passed to the base
                ' class.
                If cbRef.DialogResult = DialogResult.OK Then
                    If cbRef.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = cbRef.ReturnID
                        Dim _cmd As String = cbRef.GetAttachedDataAsString
                        FlexcelOuput(_cmd, _template)
                    ElseIf cbRef.Name = "PostReversal" Then
                        Dim selectedBatch As String = cbRef.ReturnID
                        Reverse(selectedBatch)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If

                    ' Stops after handling an OK selector so no later branch runs.
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is InputDlg Then
                Dim inputRes As InputDlg = Sender
                Select Case inputRes.Name
                    Case "Split"
                        If inputRes.DialogResult = DialogResult.OK Then
                            Dim _qty As Decimal
                            ' Text that does not parse as a decimal is ignored silently, leaving
                            ' the line unsplit.
                            If Decimal.TryParse(inputRes.InputTextBox.Text, _qty) Then
                                Dim _line As IA = inputRes._attachedData
                                _line.Split(_qty)
                                ' Refreshes the grid so the split result is shown.
                                GridEX1.Update()
                            End If

                        End If

                    Case "AmendReference"
                        If inputRes.DialogResult = DialogResult.OK Then
                            Dim _Nref As String = inputRes.InputTextBox.Text.TrimEnd
                            ' Only a reference that differs from the one captured when the dialog
                            ' opened is sent. The form adopts it and reloads only when
                            ' M.UpdateMReference returns more than zero, so a zero result keeps
                            ' the old reference on screen.
                            If _Nref <> inputRes._attachedData.ToString AndAlso M.UpdateMReference(_Nref, _movRef) > 0 Then
                                _movRef = _Nref
                                RefreshUIPart()
                            End If
                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select

            ElseIf TypeOf Sender Is PreviewList Then
                Dim listForm As PreviewList = Sender
                If listForm.DialogResult = DialogResult.OK Then
                    ' A missing ReturnID becomes an empty string, which RefreshUIPart turns into
                    ' an empty list.
                    _movRef = Nz(listForm._ReturnID, String.Empty)
                    RefreshUIPart()
                ElseIf listForm.DialogResult = DialogResult.Retry Then
                    ' The cache is cleared before reopening the query, so the reopened list is not
                    ' served from stale cached entries.
                    MQSelector.InvalidateCache()
                    RouteCommand("Query")
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
