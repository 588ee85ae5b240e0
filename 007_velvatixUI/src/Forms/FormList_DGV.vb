' Lists the saved records of one user-defined form type in a grid and handles the action-bar
' commands for them. A shared column template is built once in the shared constructor and applied
' on load. DecorateColumnName then reveals the Ref, DocValue and Flag columns that the form type
' definition labels, reading that definition through the lazily cached FormInfo. RefreshUIPart
' resolves the form code, builds or reuses the query _qd, fetches the records into _List and
' rebinds the grid, and most commands end by calling it again. RouteCommand dispatches commands by
' name, and Run_FormAction executes configured form actions, recursing into any follow-up action.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Forms
Partial Public Class FormList

    ''' <summary>
    ''' Column template shared by every instance and passed to the layout helpers on load. Ref,
    ''' DocValue, Flag and Version columns carry the hide flag, so only the ones DecorateColumnName
    ''' labels become visible.
    ''' </summary>
    Public Shared ReadOnly GridExCol_Forms As velvatix.UI.GridExCol()
    ''' <summary>
    ''' Runs once before the class is first used. Every column gets the same False constructor flag;
    ''' only the caption key, the hide flag and, for the value columns, the format and aggregate
    ''' differ.
    ''' </summary>
    Shared Sub New()
        Dim l_FormDataId0 As New velvatix.UI.GridExCol("FormDataId", False)
        With l_FormDataId0
            ' The record id column takes its caption from the LineNo localization key rather than
            ' from its field name.
            ._CaptionKey = "LineNo"
        End With
        Dim l_Reference1 As New velvatix.UI.GridExCol("Reference", False)
        ' Ref1 to Ref5 start hidden and are made visible only when the form type gives them a
        ' label. The field name string passed to the constructor is what binds each column.
        Dim l_Ref11 As New velvatix.UI.GridExCol("Ref1", False)
        With l_Ref11
            ._hide = True
        End With
        Dim l_Ref31 As New velvatix.UI.GridExCol("Ref2", False)
        With l_Ref31
            ._hide = True
        End With
        Dim l_Ref21 As New velvatix.UI.GridExCol("Ref3", False)
        With l_Ref21
            ._hide = True
        End With
        Dim l_Ref51 As New velvatix.UI.GridExCol("Ref4", False)
        With l_Ref51
            ._hide = True
        End With
        Dim l_Ref42 As New velvatix.UI.GridExCol("Ref5", False)
        With l_Ref42
            ._hide = True
        End With
        Dim l_Descriptn2 As New velvatix.UI.GridExCol("Descriptn", False)
        Dim l_Version3 As New velvatix.UI.GridExCol("Version", False)
        With l_Version3
            ._hide = True
        End With
        ' The DocValue columns use the format #,###.## and request a Sum aggregate, so 1234.5
        ' displays as 1,234.5. They start hidden like the Ref columns.
        Dim l_DocValue14 As New velvatix.UI.GridExCol("DocValue1", "", "#,###.##", AggregateFunction.Sum, False)
        With l_DocValue14
            ._hide = True
        End With
        Dim l_DocValue25 As New velvatix.UI.GridExCol("DocValue2", "", "#,###.##", AggregateFunction.Sum, False)
        With l_DocValue25
            ._hide = True
        End With
        Dim l_DocValue36 As New velvatix.UI.GridExCol("DocValue3", "", "#,###.##", AggregateFunction.Sum, False)
        With l_DocValue36
            ._hide = True
        End With
        Dim l_DocValue47 As New velvatix.UI.GridExCol("DocValue4", "", "#,###.##", AggregateFunction.Sum, False)
        With l_DocValue47
            ._hide = True
        End With
        Dim l_DocValue58 As New velvatix.UI.GridExCol("DocValue5", "", "#,###.##", AggregateFunction.Sum, False)
        With l_DocValue58
            ._hide = True
        End With
        ' Flag1 to Flag5 follow the same hidden-until-labelled rule as the DocValue columns.
        Dim l_Flag19 As New velvatix.UI.GridExCol("Flag1", False)
        With l_Flag19
            ._hide = True
        End With
        Dim l_Flag210 As New velvatix.UI.GridExCol("Flag2", False)
        With l_Flag210
            ._hide = True
        End With
        Dim l_Flag311 As New velvatix.UI.GridExCol("Flag3", False)
        With l_Flag311
            ._hide = True
        End With
        Dim l_Flag412 As New velvatix.UI.GridExCol("Flag4", False)
        With l_Flag412
            ._hide = True
        End With
        Dim l_Flag513 As New velvatix.UI.GridExCol("Flag5", False)
        With l_Flag513
            ._hide = True
        End With
        ' The audit, status and form-code columns carry no hide flag and keep their default
        ' captions.
        Dim l_UpdatedBy14 As New velvatix.UI.GridExCol("UpdatedBy", False)
        Dim l_Updated15 As New velvatix.UI.GridExCol("Updated", False)
        Dim l_UpdatedTime16 As New velvatix.UI.GridExCol("UpdatedTime", False)
        Dim l_WorkStation17 As New velvatix.UI.GridExCol("WorkStation", False)
        Dim l_Status18 As New velvatix.UI.GridExCol("Status", False)
        Dim l_PbfCode19 As New velvatix.UI.GridExCol("PbfCode", False)
        Dim l_PbfName20 As New velvatix.UI.GridExCol("PbfName", False)

        ' The array is assigned once here, and the ReadOnly reference cannot be replaced after
        ' this constructor.
        velvatix.UI.Forms.FormList.GridExCol_Forms = New velvatix.UI.GridExCol() {l_FormDataId0, l_Reference1, l_Ref11, l_Ref31, l_Ref21, l_Ref51, l_Ref42, l_Descriptn2, l_Version3, l_DocValue14, l_DocValue25, l_DocValue36, l_DocValue47, l_DocValue58, l_Flag19, l_Flag210, l_Flag311, l_Flag412, l_Flag513, l_UpdatedBy14, l_Updated15, l_UpdatedTime16, l_WorkStation17, l_Status18, l_PbfCode19, l_PbfName20}
    End Sub

    ''' <summary>
    ''' Cached definition of the current form type. It is reset to Nothing wherever _pbfCode
    ''' changes, so the next FormInfo call reloads it.
    ''' </summary>
    Private _formInfo As PBFInfo
    ''' <summary>
    ''' Loads the definition for _pbfCode on the first call. Later calls return the same object
    ''' until _formInfo is cleared in RefreshUIPart or by the Query command.
    ''' </summary>
    Private Function FormInfo() As PBFInfo
        If _formInfo Is Nothing Then
            _formInfo = PBFInfoList.GetPBFInfo(_pbfCode)
        End If
        Return _formInfo
    End Function

    ''' <summary>
    ''' The view's identity is FormList followed directly by the form code, so lists of different
    ''' form types get distinct ids; code INV gives FormListINV.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "FormList" & _pbfCode
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("UserForm", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' The title prefers the form type's description, and Nz supplies the localized Form
            ' List text as the fallback.
            Return Nz(FormInfo.Descriptn, SatResourceProxy.ResStr("Form List"))
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' This is the layout file name that Formlist_Load passes to LoadLayout. A layout code,
            ' when set, takes precedence over the default name FormList.
            Return Nz(_layoutCode, "FormList")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' A form code wins over the query description. When neither is set, the extended
            ' description is empty.
            If Not String.IsNullOrEmpty(_pbfCode) Then
                Return String.Format(SatResourceProxy.ResStr("Form type: {0}"), _pbfCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Tries to restore the saved layout first. If that throws, the grid is rebuilt from
    ''' GridExCol_Forms with global properties, column arrangement and localization. A second
    ''' failure is only logged, so the form still opens.
    ''' </summary>
    Private Sub Formlist_Load(sender As Object, e As EventArgs)
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_Forms)
        Catch ex As Exception
            Try
                '---- Setting Grid
                DGVExtension.SetGridGlobalProperties(Me.GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, GridExCol_Forms)
                Localization.Localize(Me.GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_Forms)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        ' These steps run after either layout path. As a result, a labelled Ref, DocValue or Flag
        ' column ends up visible under its form-type caption even if the saved layout hid it.
        Me.LoadActionBar()
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        DGVExtension.DecorateColumnCaption(GridEX1, True)

        Me.DecorateColumnName()
    End Sub

    ''' <summary>
    ''' Each Ref, DocValue and Flag slot is handled independently. A non-empty label from FormInfo
    ''' becomes the header and makes the column visible, while an empty label leaves the column as
    ''' the layout left it. FormInfo is read many times here but loads only once because of its
    ''' cache.
    ''' </summary>
    Private Sub DecorateColumnName()
        If Me.GridEX1 Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(FormInfo.DocValue1Name) Then
            Me.GridEX1.Columns("DocValue1").HeaderText = FormInfo.DocValue1Name
            Me.GridEX1.Columns("DocValue1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag1Name) Then
            Me.GridEX1.Columns("Flag1").HeaderText = FormInfo.Flag1Name
            Me.GridEX1.Columns("Flag1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue2Name) Then
            Me.GridEX1.Columns("DocValue2").HeaderText = FormInfo.DocValue2Name
            Me.GridEX1.Columns("DocValue2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag2Name) Then
            Me.GridEX1.Columns("Flag2").HeaderText = FormInfo.Flag2Name
            Me.GridEX1.Columns("Flag2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue3Name) Then
            Me.GridEX1.Columns("DocValue3").HeaderText = FormInfo.DocValue3Name
            Me.GridEX1.Columns("DocValue3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag3Name) Then
            Me.GridEX1.Columns("Flag3").HeaderText = FormInfo.Flag3Name
            Me.GridEX1.Columns("Flag3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue4Name) Then
            Me.GridEX1.Columns("DocValue4").HeaderText = FormInfo.DocValue4Name
            Me.GridEX1.Columns("DocValue4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag4Name) Then
            Me.GridEX1.Columns("Flag4").HeaderText = FormInfo.Flag4Name
            Me.GridEX1.Columns("Flag4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue5Name) Then
            Me.GridEX1.Columns("DocValue5").HeaderText = FormInfo.DocValue5Name
            Me.GridEX1.Columns("DocValue5").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag5Name) Then
            Me.GridEX1.Columns("Flag5").HeaderText = FormInfo.Flag5Name
            Me.GridEX1.Columns("Flag5").Visible = True
        End If
        ' Ref labels come straight from Ref1 to Ref5 of the definition, while the DocValue and
        ' Flag labels come from the separate Name properties.
        If Not String.IsNullOrEmpty(FormInfo.Ref1) Then
            Me.GridEX1.Columns("Ref1").HeaderText = FormInfo.Ref1
            Me.GridEX1.Columns("Ref1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref2) Then
            Me.GridEX1.Columns("Ref2").HeaderText = FormInfo.Ref2
            Me.GridEX1.Columns("Ref2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref3) Then
            Me.GridEX1.Columns("Ref3").HeaderText = FormInfo.Ref3
            Me.GridEX1.Columns("Ref3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref4) Then
            Me.GridEX1.Columns("Ref4").HeaderText = FormInfo.Ref4
            Me.GridEX1.Columns("Ref4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref5) Then
            Me.GridEX1.Columns("Ref5").HeaderText = FormInfo.Ref5
            Me.GridEX1.Columns("Ref5").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Assigns the form type's permission id to BOFullName, then appends the form type's actions
    ''' for the list context L to the existing commands before the buttons are built. SuspendLayout
    ''' and ResumeLayout bracket the rebuild, so the bar lays out once.
    ''' </summary>
    Private Sub LoadActionBar()
        Me.ActionBar1.SuspendLayout()
        Dim l_pfaptr As String = FormInfo.PermissionId
        ActionBar1.BOFullName = l_pfaptr
        Dim l_cmd As New List(Of String)
        l_cmd.AddRange(Me.ActionBar1.Cmds)
        l_cmd.AddRange(FormInfo.GetMyActions("L"))
        Me.ActionBar1.Cmds = l_cmd.ToArray
        Me.ActionBar1.MakeupMyButtons()
        Me.ActionBar1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Used as the callback when a form opened from this list closes. A failed refresh is logged
    ''' instead of being thrown into the closing sequence.
    ''' </summary>
    Protected Overrides Sub RefreshUICallBack(Sender As Object, e As FormClosingEventArgs)
        Try
            RefreshUIPart()
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list for the current form code, in four cases. The literal _#FormCode#_ asks the
    ''' user to pick a code; an empty code binds an empty list; a known code builds or reuses the
    ''' query and fetches records; an unknown code binds an empty list and reports NOACCESS. Every
    ''' path reaches the rebind and relabel at the end.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' If the user picks a different code, the query and form-info caches are cleared and the
        ' method calls itself with the new code. The outer call then rebinds a second time after
        ' the inner call returns. Cancelling, or picking the same code, leaves _List as it was
        ' before the rebind.
        If _pbfCode = "_#FormCode#_" Then
            Dim l_pbf As String = velvatix.UI.ModalDialog.ValueSelector.SelectValue("PBF", SatResourceProxy.ResStr("Select Form Code"), "", Nothing, "")
            If Not String.IsNullOrEmpty(l_pbf) AndAlso l_pbf.Trim <> _pbfCode.Trim Then
                _pbfCode = l_pbf
                _qd = Nothing
                _formInfo = Nothing
                RefreshUIPart()
            End If
        ElseIf String.IsNullOrEmpty(_pbfCode) Then
            _List = PFDInfoList.EmptyPFDInfoList
        ElseIf PBFInfoList.ContainsCode(_pbfCode) Then
            ' The query is built once per form code. SwapNonCriticalFilter runs right after the
            ' query is built, and later refreshes reuse that query.
            If _qd Is Nothing Then
                _qd = QDFactory.BuildPFD_Inquiry(_pbfCode)
                Me.SwapNonCriticalFilter()
            End If
            ' Count > 1 means a dictionary with a single entry is ignored. Both branches fetch
            ' with the same query object; the only difference is that the noncritical filters are
            ' replaced by the dictionary first.
            If _dic IsNot Nothing AndAlso _dic.Count > 1 Then
                _qd.RemoveNoncriticalFilters()
                _qd.AddFilterDictionary(_dic) '//otherwise tablename, pbfcode and other system parameters will be lost.
                _List = PFDInfoList.GetPFDInfoListByQd(_qd, Nothing)
            Else
                _List = PFDInfoList.GetPFDInfoListByQd(_qd, Nothing)
            End If
            ' Applied to each newly fetched list before BindBO binds it.
            _List.UnlockAll()
        Else
            _List = PFDInfoList.EmptyPFDInfoList
            SendMsg(SatResourceProxy.ResStr("NOACCESS"), _pbfCode)
        End If
        ' The wait cursor set at the top is restored only at the end of this method. An exception
        ' part-way through leaves it for the caller to reset, which RouteCommand does in its
        ' catch.
        CType(Me.miniQueryEditor, Control).Visible = True
        BindBO()
        DecorateColumnName()
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Exports the whole query result through the shared export routine, not just the selected
    ''' rows. If there is no query, it only shows a message.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        If _qd Is Nothing Then
            SendMsg("Query is empty. nothing to report")
            Exit Sub
        End If
        Dim msg As String = "UDFormList"
        Me.Cursor = Cursors.WaitCursor

        Dim l_li As New List(Of DataTable)
        ' The export list holds a single table, which is the extracted query result.
        l_li.Add(_qd.Extract("", ""))

        FlexcelOuput_WithData(l_li, msg, cmd, Nothing)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Dispatches action-bar commands by name. Exceptions from any branch are caught here, reported
    ''' with SendMsg and followed by a cursor reset. That includes the stop raised through
    ''' GetCurrentForm when no row is current.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Attach"
                    ' Opens the document upload with the current record's reference and the form
                    ' code as keywords.
                    RunURLCommand("docupload", String.Format("reference={0}&keywords={1}", GetCurrentForm().Reference, _pbfCode), "", Nothing, Nothing)
                Case "Query"
                    ' Uses the same code-switch logic as the _#FormCode#_ case in RefreshUIPart.
                    ' Both caches are cleared so that FormInfo and the query are rebuilt for the
                    ' new code.
                    Dim l_pbf As String = velvatix.UI.ModalDialog.ValueSelector.SelectValue("PBF", SatResourceProxy.ResStr("Select Form Code"), "", Nothing, "")
                    If Not String.IsNullOrEmpty(l_pbf) AndAlso l_pbf.Trim <> _pbfCode.Trim Then
                        _pbfCode = l_pbf
                        _qd = Nothing
                        _formInfo = Nothing
                        RefreshUIPart()
                    End If
                Case "Workflow"
                    Dim l_form As velvatix.BO.PFDInfo = GetCurrentForm()
                    ' Opens the workflow inquiry in view mode only when the record is already in a
                    ' workflow. Otherwise the user is told it has not been submitted.
                    If velvatix.BO.WF.WFTInfoList.ContainsDocument(l_form.FormDataId) Then
                        Dim l_dic As New Dictionary(Of String, String)
                        l_dic.Add("viewmode", "Y")
                        l_dic.Add("WORKFLOW_ITEM", l_form.FormDataId)
                        SendCmd(New velvatixCmdArgs("WFTQ") With {._RelatedData = l_dic, ._window = 1}, Nothing)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Form '{0}' hasn't been submitted to workflow yet."), l_form.FormDataId)
                    End If
                Case "Submit"
                    Dim l_form As velvatix.BO.PFDInfo = GetCurrentForm()
                    ' Order matters here. The task id is captured first, and the configured submit
                    ' actions run before the refresh, so they still act on the submitted row as
                    ' the current row. The final message reuses the captured task id.
                    Dim l_task_id As Integer = l_form.SubmitToWorkFlow()
                    RunSubmitActions()
                    RefreshUIPart()

                    SendMsg(SatResourceProxy.ResStr("Form '{0}' has been submitted to workflow. Task {1} created"), l_form.FormDataId, l_task_id)
                Case "Create"
                    ' Creating a record needs a known form code that is neither empty nor
                    ' _#FormCode#_. An unknown code and a missing code get different messages.
                    If Not String.IsNullOrEmpty(_pbfCode) AndAlso _pbfCode <> "_#FormCode#_" AndAlso PBFInfoList.ContainsCode(_pbfCode) Then
                        Dim l_dic As New Dictionary(Of String, String)
                        ' When the form type needs user input, a dialog collects the parameters
                        ' and adds v45=Y for V45 layouts. UseSpreadRender then chooses between
                        ' USERFORM and PBSFORM. No refresh callback is passed on this path.
                        If FormInfo.NeedToAskUser Then
                            Using l_para As New velvatix.UI.DocParameterDlg(FormInfo, l_dic)
                                If l_para.ShowDialog() = DialogResult.OK Then
                                    If FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45 Then l_para.dic.Add("v45", "Y")
                                    If FormInfo.UseSpreadRender Then
                                        SendCmd(New velvatixCmdArgs("USERFORM", _pbfCode) With {._RelatedData = l_para.dic}, Nothing)
                                    Else
                                        SendCmd(New velvatixCmdArgs("PBSFORM", _pbfCode) With {._RelatedData = l_para.dic}, Nothing)
                                    End If
                                End If
                            End Using
                        Else
                            If FormInfo.UseSpreadRender Then
                                ' Without a dialog, the v45 argument is the Boolean comparison
                                ' formatted as text, True or False. RefreshUICallBack reloads the
                                ' list when the opened form closes.
                                SendCmd(velvatixCmdArgs.NewArgsFromURLLink(String.Format("lanletec://USERFORM?id={0}&v45={1}", _pbfCode, FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45)), AddressOf RefreshUICallBack)
                            Else
                                SendCmd(velvatixCmdArgs.NewArgsFromURLLink(String.Format("lanletec://PBSFORM?type={0}&v45={1}", _pbfCode, FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45)), AddressOf RefreshUICallBack)
                            End If

                        End If
                    ElseIf Not String.IsNullOrEmpty(_pbfCode) AndAlso _pbfCode <> "_#FormCode#_" Then
                        SendMsg(SatResourceProxy.ResStr("The form type {0} does not exists"), _pbfCode)
                    Else
                        SendMsg(SatResourceProxy.ResStr("The form type is empty"))
                    End If
                Case "Copy"
                    ' Loads the full record of the current row, clones it, and opens the clone in
                    ' the editor that matches the form type's layout version: FORM45 for V45,
                    ' USERFORM otherwise.
                    Dim l_pfd As PFD = velvatix.BO.PFD.GetPFD(GetCurrentForm().FormDataId)
                    Dim l_new_doc As PFD = l_pfd.ClonePFD(Nothing, True)
                    If FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45 Then
                        SendCmd("FORM45", l_new_doc)
                    Else
                        SendCmd("USERFORM", l_new_doc)
                    End If
                Case "Delete"
                    Dim l_jar As PFDInfo = GetCurrentForm()
                    ' CheckBeforeDelete runs before the confirmation prompt, and anything it
                    ' throws is reported by this method's catch. After a confirmed delete, the
                    ' list is refreshed before the message is sent.
                    l_jar.CheckBeforeDelete()
                    If ConfirmDialog.Confirm(SatResourceProxy.ResStr("Delete form {0} with id =  '{1}' ? Process"), l_jar.Descriptn, l_jar.FormDataId) = DialogResult.OK Then
                        PFD.DeletePFD(l_jar.FormDataId)
                        RefreshUIPart()
                        SendMsg(SatResourceProxy.ResStr("User Form {0}:{1} has been deleted"), _pbfCode, l_jar.FormDataId)
                    End If
                Case "TransferIn", "Import"
                    ' Only shows a single-file Excel picker here. The handler attached to FileOk
                    ' acts on the confirmed file.
                    Using l_cmd As New Gizmox.WebGUI.Forms.OpenFileDialog()

                        l_cmd.Multiselect = False
                        l_cmd.Filter = "Excel File|*.xls;*.xlsx"
                        l_cmd.CheckFileExists = True
                        l_cmd.SupportMultiDottedExtensions = True
                        l_cmd.ValidateNames = True
                        l_cmd.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler l_cmd.FileOk, AddressOf UploadDataFileConfirmed

                        l_cmd.ShowDialog()
                    End Using

                Case "Select"
                    ' Select opens the current record with window=2, while Amend omits the window
                    ' argument. Both refresh the list when the opened form closes.
                    SendCmd(velvatixCmdArgs.NewArgsFromURLLink(String.Format("lanletec://FORM?id={0}&v45={1}&window=2", GetCurrentForm.FormDataId, FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45)), AddressOf RefreshUICallBack)
                Case "ZView"
                    ' Shows the ledger posting temporary table in the data-table viewer.
                    SendCmd("DTVIEWER", BO.LA.LedgerPosting.GetTemporaryTable)
                Case "Excel", "Word", "Report"
                    FlexcelOuput(cmd)
                Case "Print"
                    ' Print and ExcelF load the stored workbook of the current row and do nothing
                    ' when there is none. ExcelF saves it under a report name built from the form
                    ' code, # and the record id, for example INV#42, overwriting any earlier file,
                    ' then opens it.
                    Dim l_xls As FlexCel.XlsAdapter.XlsFile = velvatix.BO.PFD.GetPFD(GetCurrentForm().FormDataId).GetXls
                    If l_xls IsNot Nothing Then SendCmd("DGUI", l_xls)
                Case "ExcelF"
                    Dim l_fn As String = velvatix.BO.FlexcelRepository.GetReportFileName(String.Format("{0}#{1}", _pbfCode, GetCurrentForm.FormDataId), False)
                    Dim l_xls As FlexCel.XlsAdapter.XlsFile = velvatix.BO.PFD.GetPFD(GetCurrentForm().FormDataId).GetXls
                    If l_xls IsNot Nothing Then
                        l_xls.AllowOverwritingFiles = True
                        l_xls.Save(l_fn)
                        Process_Start(l_fn)
                    End If
                Case "UnLock"
                    ' Unlocks only the current row, then refreshes so that CellFormatting repaints
                    ' it without the locked background.
                    BO.PFAInfo.UnLockPFD(Me.GetCurrentForm.FormDataId)
                    SendMsg("Record has been unlocked")
                    RefreshUIPart()
                Case "zPost"
                    RefreshUIPart()
                Case "Amend", "AmendDetails"
                    SendCmd(velvatixCmdArgs.NewArgsFromURLLink(String.Format("lanletec://FORM?id={0}&v45={1}", GetCurrentForm.FormDataId, FormInfo.FormLayoutVersion = BO.Forms.FormVersion.V45)), AddressOf RefreshUICallBack)
                Case "ClearDown"
                    ' The saved-query key joins the user code and form code with an underscore;
                    ' user ABC with form INV gives ABC_INV, the same key SaveUserQuery writes. The
                    ' key is deleted and this view closes, and the message asks the user to reopen
                    ' the form.
                    Dim l_UserParaname As String = String.Format("{0}_{1}", velvatixContext.CurrentUserCode, _pbfCode)
                    Dim l_rp As New BO.RFMSCRepository
                    l_rp.DeleteItem(l_UserParaname)
                    SendMsg("User query has been deleted.Re-Open Form {0}", _pbfCode)
                    Me.Close()
                ' Case with To compares strings, so any command sorting between act_ and act_zzz
                ' lands here. The prefix is stripped, so act_Post becomes Post, and the remainder
                ' is matched against the form type's action codes ignoring case. If nothing
                ' matches, the command goes to the base router.
                Case "act_" To "act_zzz"
                    Dim l_ActionCode As String = System.Text.RegularExpressions.Regex.Replace(cmd, "^act_", String.Empty)
                    Dim l_PFAList As PFAInfoList = PFAInfoList.GetPFAInfoListByFormId(_pbfCode)
                    'index 0 based
                    Dim l_PFAInfoList As IEnumerable(Of PFAInfo) = l_PFAList.Where(Function(itm As PFAInfo) itm.ActionCode.ToUpper = l_ActionCode.ToUpper)
                    ' Only the first matching action runs when several actions share a code.
                    If l_PFAInfoList.Count > 0 Then
                        Run_FormAction(l_PFAInfoList(0))
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs one form action against the current row, then runs its follow-up action by recursion,
    ''' so a chain of N actions makes N nested calls. CheckIfAlreadyProcessed is called for the row
    ''' before anything else.
    ''' </summary>
    Private Sub Run_FormAction(ByVal pAction As velvatix.BO.PFAInfo)
        Dim l_pfdataid As Integer = GetCurrentForm().FormDataId
        pAction.CheckIfAlreadyProcessed(l_pfdataid)

        ' A command matching the lock pattern locks the record and refreshes the list; the
        ' workbook is not read on this path.
        If pAction.MyCommand.MatchesRegExp("lock", True) Then
            PFAInfo.LockPFD(l_pfdataid)
            RefreshUIPart()
        Else
            ' Other commands read the stored workbook. Its named ranges become a dictionary that
            ' DecorateWithDictionary applies to the arguments, and the resulting parameters tell
            ' ExcelReader which data to read into l_data.
            Dim l_args As String = pAction.MyArgs
            Dim l_pfd As velvatix.BO.PFD = PFD.GetPFD(l_pfdataid)
            Dim l_xls As FlexCel.XlsAdapter.XlsFile = l_pfd.GetXls
            Dim l_NRDic As Dictionary(Of String, String) = XlsExtensions.GetSingleNameRange2Dic(l_xls)

            l_args = l_args.DecorateWithDictionary(l_NRDic, False, "")

            Dim l_exg As New velvatix.BO.ExcelReader(l_xls)
            Dim l_DicPara As Dictionary(Of String, String) = l_args.SplitToParaDic(True)
            Dim l_data As Object = l_exg.ReadToDataTable(l_DicPara)

            ' Import-style commands get four system parameters appended, joined with & after any
            ' existing arguments. For example, x=1 for action APP on record 42 of form INV becomes
            ' x=1&pfaction=APP&pbformcode=INV&pfdataid=42&pfconfirmation=… The list refreshes only
            ' when the show parameter matches N or 0.
            If pAction.MyCommand.MatchesRegExp("Import|TransferIn|POI|PRHI|SOI|RQHI|JI|MI|ADHI|UserForm|PBSFORM", True) Then
                If Not String.IsNullOrEmpty(l_args) Then l_args &= "&"
                l_args &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, l_pfdataid, pAction.Confirmation)
                RunURLCommand(pAction.MyCommand, l_args, String.Empty, l_data)
                If l_DicPara IsNot Nothing AndAlso l_DicPara.ContainsKey("show") AndAlso l_DicPara("show").MatchesRegExp("N|0", True) Then
                    RefreshUIPart()
                End If
            ElseIf pAction.MyCommand.MatchesRegExp("setting", True) Then
                ' Setting commands rebuild the arguments from the named ranges merged with the
                ' parsed parameters, then append the same four system parameters.
                l_NRDic.Merge(l_DicPara, False)
                l_args = l_NRDic.ToParametersString
                If Not String.IsNullOrEmpty(l_args) Then l_args &= "&"
                l_args &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, l_pfdataid, pAction.Confirmation)
                RunURLCommand(pAction.MyCommand, l_args, String.Empty, l_data)
            Else
                ' Any other command runs with the decorated arguments, calls MarkingPFD when the
                ' record id is non-zero, and always refreshes.
                RunURLCommand(pAction.MyCommand, l_args, String.Empty, l_data)
                If l_pfdataid <> 0 Then pAction.MarkingPFD(l_pfdataid)
                RefreshUIPart()
            End If
        End If

        ' The follow-up reads GetCurrentForm again. Because RefreshUIPart resets the current cell,
        ' after a refresh that may be a different row.
        Dim l_follow As velvatix.BO.PFAInfo = pAction.GetFollowUpAction
        If l_follow IsNot Nothing Then
            Run_FormAction(l_follow)
        End If
    End Sub

    ''' <summary>
    ''' Returns the item bound to the current row. If there is no current row or no bound item, it
    ''' calls BusinessRuleStop, and it returns Nothing only if that call returns.
    ''' </summary>
    Private Function GetCurrentForm() As PFDInfo
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(Me.GridEX1.CurrentRow), PFDInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a form to work with")
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects the bound items of all checked rows and skips rows without one. If nothing is
    ''' checked, it falls back to the current row.
    ''' </summary>
    Private Function GetSelectedPFDInfos() As List(Of PFDInfo)
        Dim l_office As New List(Of PFDInfo)
        For Each l_row As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If l_row IsNot Nothing AndAlso DGVExtension.DataRow(l_row) IsNot Nothing Then
                l_office.Add(CType(DGVExtension.DataRow(l_row), PFDInfo))
            End If
        Next
        If l_office.Count = 0 Then l_office.Add(GetCurrentForm())
        Return l_office
    End Function

    ''' <summary>
    ''' Stores this user's query for the form code under the key that ClearDown deletes, as
    ''' compressed XML text. Nothing is saved without both a query and a code.
    ''' </summary>
    Protected Overrides Sub SaveUserQuery()
        If _qd IsNot Nothing AndAlso Not String.IsNullOrEmpty(_pbfCode) Then
            Dim l_UserParaname As String = String.Format("{0}_{1}", velvatixContext.CurrentUserCode, _pbfCode)
            Dim l_rp As New BO.RFMSCRepository
            l_rp.SaveToRepository(l_UserParaname, Compressor.Compress(_qd.ToXElement("", "").ToString), False)
        End If
    End Sub

    ''' <summary>
    ''' Colours each data row from its bound item after the base formatting has run. Locked rows get
    ''' a WhiteSmoke background, and the status picks the text colour, with any other status left
    ''' unchanged. The header row (index -1) is skipped, and errors are swallowed so formatting
    ''' carries on.
    ''' </summary>
    Protected Overrides Sub CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                Dim l_pfdinfo As PFDInfo = DGVExtension.DataRow(Me.GridEX1.Rows(e.RowIndex))
                If l_pfdinfo.Locked Then
                    e.CellStyle.BackColor = Drawing.Color.WhiteSmoke
                End If

                Select Case l_pfdinfo.Status
                    Case "Working"
                        e.CellStyle.ForeColor = Drawing.Color.Blue
                    Case "Cancel"
                        e.CellStyle.ForeColor = Drawing.Color.OrangeRed
                    Case "Done"
                        e.CellStyle.ForeColor = Drawing.Color.Green
                    Case "Error"
                        e.CellStyle.ForeColor = Drawing.Color.Red
                    Case "Submitted"
                        e.CellStyle.ForeColor = Drawing.Color.Maroon

                End Select
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Overridden with an empty body, so nothing runs when a selection message would be shown.
    ''' </summary>
    Protected Overrides Sub ShowSelectionMsg()
    End Sub

    ''' <summary>
    ''' A confirmed dialog named Delete stops here and skips the base handling. Other confirm
    ''' dialogs and other senders go to the base. A confirmed parameter dialog opens the new record
    ''' as USERFORM, whatever the renderer setting is.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is velvatix.UI.ConfirmDialog Then
                Dim l_Msgbox As velvatix.UI.ConfirmDialog = CType(Sender, velvatix.UI.ConfirmDialog)
                If l_Msgbox.DialogResult = DialogResult.OK AndAlso l_Msgbox.Name = "Delete" Then
                    Exit Sub
                End If
                MyBase.DialogClosed(Sender, e)
            ElseIf TypeOf Sender Is velvatix.UI.DocParameterDlg Then
                Dim l_Msgbox As velvatix.UI.DocParameterDlg = CType(Sender, velvatix.UI.DocParameterDlg)

                If l_Msgbox.DialogResult = DialogResult.OK Then
                    SendCmd(New velvatixCmdArgs("USERFORM", _pbfCode) With {._RelatedData = l_Msgbox.dic}, Nothing)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex.Message)
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Imports the chosen file as a new record of the current form type and appends a line with the
    ''' file name and new record id to msg. It then attaches the imported file to the new record's
    ''' reference.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Dim l_fm As velvatix.BO.PFD = velvatix.BO.PFD.TransferIn(Me._IFileName, Me._pbfCode, True)
        msg &= String.Format(SatResourceProxy.ResStr("File {0} imported to form # {1}.{2}"), _IFileName, l_fm.FormDataId, System.Environment.NewLine)
        Dim l_li As New List(Of String)
        l_li.Add(l_fm.Reference)
        AttacheImportFileAfterSaving(l_li, l_fm.Get_TransType)
    End Sub

    ''' <summary>
    ''' When the form type has a live workflow, each submit action runs in order through
    ''' Run_FormAction. The first exception ends the loop and is reported, so the remaining actions
    ''' are skipped.
    ''' </summary>
    Private Sub RunSubmitActions()
        Try
            Dim l_wfh As BO.WF.WHDInfo = Nothing
            If BO.WF.WHDInfoList.ContainsLiveWF(_pbfCode, l_wfh) Then
                Dim l_submitAsInFeedback As List(Of BO.PFAInfo) = l_wfh.SubmitActions
                If l_submitAsInFeedback.Count > 0 Then
                    For Each apfa As BO.PFAInfo In l_submitAsInFeedback
                        TextLogger.Debug("Rub submit action {0}", apfa)
                        Run_FormAction(apfa)
                    Next
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
