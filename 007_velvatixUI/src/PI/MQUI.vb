' Shows and maintains the stock movement lines (IA items in an IAList) that share one movement
' reference, in a grid whose default columns come from GridExCol_MQ. The reference comes from the
' constructor arguments or from a query list, and RefreshUIPart loads the lines for it and rebinds
' the grid. Commands arrive through RouteCommand, which opens dialogs (reference input, split
' quantity, query list, template or batch selectors). Their results all come back through
' DialogClosed, which picks a branch by the dialog's type and Name, so the Name given when a
' dialog opens must match a branch there. _movRef is the state they share: query, amend-reference,
' reversal, transfer and report output all read or replace it.
Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms
Imports System
Imports System.Data

Namespace PI
Partial Public Class MQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Default column set, shared by every instance; Load uses it to arrange the grid when no saved
    ''' layout loads and to decorate it in either case. Entries with _hide start hidden, and
    ''' Received, Issued, MvmntValue, StdValue and AveValue carry a Sum aggregate while the cost
    ''' columns use None. The column names here are the ones ApplyMQAmendingPermission later
    ''' addresses by string.
    ''' </summary>
    Public Shared GridExCol_MQ() As GridExCol = _
    {New GridExCol("MvmntDate", True), _
     New GridExCol("MvmntLine", False), _
     New GridExCol("ItemCode", True), _
     New GridExCol("Descriptn", False), _
     New GridExCol("RecptRef", True) With {._hide = True}, _
     New GridExCol("Location", True), _
     New GridExCol("AuditDate", True) With {._hide = True}, _
     New GridExCol("Quantity", String.Empty, "#,###.##", AggregateFunction.None, True) With {._hide = True}, _
     New GridExCol("Received", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False), _
     New GridExCol("Issued", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False), _
     New GridExCol("Cost", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, True), _
     New GridExCol("MvmntValue", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, True), _
     New GridExCol("StdCost", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, False) With {._hide = True}, _
     New GridExCol("StdValue", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False) With {._hide = True}, _
     New GridExCol("AveCost", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.None, False) With {._hide = True}, _
     New GridExCol("AveValue", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False) With {._hide = True}, _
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

    ''' <summary>The layout under which the movement references' list keeps its columns.</summary>
    Private Const STR_MINFOTABLE As String = "STR_MINFOTABLE"

    ''' <summary>The movement reference shown; "_#MOV#_" until the references are first offered.</summary>
    Private _movRef As String = "_#MOV#_"

    ''' <summary>
    ''' Opens on the movement reference the arguments name; without one, the references are
    ''' offered first.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Kept for the base sheet; this class only reads ID from it, in the next lines.
        _args = args
        ' Permission key for the sheet; the per-column amend keys in ApplyMQAmendingPermission
        ' extend this same prefix.
        SecurityKey = "velvatix.BO.PI.MQ"
        ' A null args or empty ID leaves the sentinel in place, so the first RefreshUIPart opens
        ' the query list instead of loading lines.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _movRef = args.ID
    End Sub


    ''' <summary>
    ''' Name under which the grid layout is saved and loaded by LoadLayout in MQUI_Load.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "MQUI"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Movement Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("MQS", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Before any reference is chosen this shows the "_#MOV#_" sentinel; after a cancelled query it
    ''' shows an empty reference.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Format("{0}: {1}", SatResourceProxy.ResStr("Movement Reference"), Me._movRef)
        End Get
    End Property

    ''' <summary>
    ''' A constant, so every instance of this sheet reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "MQUI"
    End Function

    Private Sub MQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs before the design-mode check, so the movement formatting hook is attached even in
        ' the designer.
        Me.GridEX1.HookMovementDGVFormat

        If MyBase.DesignMode Then Exit Sub

        ' Restores the user's saved layout; if that throws (for example when none has been saved),
        ' the grid gets the global properties and the default arrangement from GridExCol_MQ
        ' instead, and any failure there is swallowed.
        Try
            Me.GridEX1.LoadLayout(IsolatedFileName)
        Catch ex As Exception
            Try
                Me.GridEX1.SetGridGlobalProperties
                Me.GridEX1.ArrangeMyColumnsWithLayout(GridExCol_MQ)
            Catch ex1 As Exception
            End Try
        End Try

        ' Applied on both paths, so formats and aggregates from GridExCol_MQ are set whether or
        ' not a saved layout loaded.
        Me.GridEX1.DecorateMeWithLayout(GridExCol_MQ)
        Me.GridEX1.SetFirstCurrentCell


        MyBase._specButtons.btnQuery.Visible = True

        ' The separator and PostReversal must be added before MakeupMyButtons builds the action
        ' bar buttons.
        MyBase.ActionBar1.AddCommand("Seperator")
        MyBase.ActionBar1.AddCommand("PostReversal")

        MyBase.ActionBar1.MakeupMyButtons()

    End Sub

    ''' <summary>
    ''' Called from the "Amend" command after the grid enters amend mode, so each rule here
    ''' overrides the state amend mode gave that column. Every listed column is toggled editable or
    ''' read-only by its own permission key. One exception stops all later checks and is only
    ''' reported, leaving the remaining columns as amend mode set them.
    ''' </summary>
    Private Sub ApplyMQAmendingPermission()
        Dim k As Integer
        Try
            If Permission.isPermited("velvatix.BO.PI.MQ.AmendAuditDate") Then
                GridEX1.MakeColumnEditable("AuditDate")
            Else
                GridEX1.MakeColumnReadOnly("AuditDate")
            End If

            If Permission.isPermited("velvatix.BO.PI.MQ.AmendRecptRef") Then
                GridEX1.MakeColumnEditable("RecptRef")
            Else
                GridEX1.MakeColumnReadOnly("RecptRef")
            End If


            If Permission.isPermited("velvatix.BO.PI.MQ.AmendSTD") Then
                GridEX1.MakeColumnEditable("StdCost")
                GridEX1.MakeColumnEditable("StdValue")
            Else
                GridEX1.MakeColumnReadOnly("StdCost")
                GridEX1.MakeColumnReadOnly("StdValue")
            End If


            If Permission.isPermited("velvatix.BO.PI.MQ.AmendLAT") Then
                GridEX1.MakeColumnEditable("LatCost")
                GridEX1.MakeColumnEditable("LatValue")
            Else
                GridEX1.MakeColumnReadOnly("LatCost")
                GridEX1.MakeColumnReadOnly("LatValue")
            End If

            If Permission.isPermited("velvatix.BO.PI.MQ.AmendAVE") Then
                GridEX1.MakeColumnEditable("AveCost")
                GridEX1.MakeColumnEditable("AveValue")
            Else
                GridEX1.MakeColumnReadOnly("AveCost")
                GridEX1.MakeColumnReadOnly("AveValue")
            End If


            If Permission.isPermited("velvatix.BO.PI.MQ.Amend.ItemCode") Then
                GridEX1.MakeColumnEditable("ItemCode")
            Else
                GridEX1.MakeColumnReadOnly("ItemCode")
            End If


            If Permission.isPermited("velvatix.BO.PI.MQ.Amend.Quantity") Then
                GridEX1.MakeColumnEditable("Quantity")
            Else
                GridEX1.MakeColumnReadOnly("Quantity")
            End If

            If Permission.isPermited("velvatix.BO.PI.MQ.Amend.Location") Then
                GridEX1.MakeColumnEditable("Location")
            Else
                GridEX1.MakeColumnReadOnly("Location")
            End If

            If Permission.isPermited("velvatix.BO.PI.MQ.Amend.Period") Then
                GridEX1.MakeColumnEditable("Period")
            Else
                GridEX1.MakeColumnReadOnly("Period")
            End If

            If Permission.isPermited("velvatix.BO.PI.MQ.Amend.MvmntDate") Then
                GridEX1.MakeColumnEditable("MvmntDate")
            Else
                GridEX1.MakeColumnReadOnly("MvmntDate")
            End If

            ' k = 3 checks "velvatix.BO.PI.MQ.AmendM3" and affects "AnalM3". These columns are
            ' only ever made read-only here, never editable, so without the permission they keep
            ' the state amend mode gave them.
            For k = 0 To 9
                If Not Permission.isPermited(String.Concat("velvatix.BO.PI.MQ.AmendM", CStr(k))) Then
                    GridEX1.MakeColumnReadOnly(String.Concat("AnalM", CStr(k)))
                End If
            Next

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads and binds the lines for _movRef; Reverse, the amend-reference dialog and the query
    ''' dialog all call it again after changing the data or the reference.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' The sentinel means no reference has been chosen yet, so the query list is offered first.
        If _movRef = "_#MOV#_" Then
            RouteCommand("Query")
            ' If the query has already set a reference by now, the nested RefreshUIPart run from
            ' DialogClosed has loaded it, so this call stops. Otherwise the sentinel is replaced
            ' by an empty reference, so later refreshes show an empty list instead of reopening
            ' the query.
            If _movRef <> "_#MOV#_" Then Exit Sub
            _movRef = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me._movRef) Then
            _List = IAList.GetIAListByMvmntRef(Me._movRef)
        Else
            ' An empty reference binds a new empty list, which is what the grid shows after a
            ' cancelled query.
            _List = IAList.NewIAList
        End If

        BindBO()

        Me.UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Picks the document template for Report, Excel or Print. Only the first line whose MvmntType
    ''' is not "SYSTM" is consulted, even if its DocFormat is empty. Example: types SYSTM, GRN, ISS
    ''' use the GRN line's format. With no usable format the "ML" layouts decide: none means "ML"
    ''' itself is used, one means its code, and more than one opens a selector named
    ''' "FlexcelSelectTemplate" that carries cmd and is answered in DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim _template As String = String.Empty
        For Each line As IA In DirectCast(_List, IAList)
            If line.MvmntType = "SYSTM" Then
                Continue For
            End If
            _template = line.MvmntTypeInfo.DocFormat
            Exit For
        Next

        If Not String.IsNullOrEmpty(_template) Then
            FlexcelOuput(cmd, _template)
            Exit Sub
        Else
            Dim _TemplateList As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ML")
            If _TemplateList.Count = 0 Then
                FlexcelOuput(cmd, "ML")
                Exit Sub
            ElseIf _TemplateList.Count = 1 Then
                FlexcelOuput(cmd, _TemplateList(0).Code)
                Exit Sub
            End If
            ValueSelector.SelectValue(_TemplateList, Me, _
                                      SatResourceProxy.ResStr("Movement doesn't have a default document format. Please select one layout below"), _
                                      "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Second step of the output, also reached from the template selector; an empty template
    ''' reports a cancelled preview and produces nothing.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The data is fetched by the current reference rather than taken from the bound list, so
        ' it reflects what is stored for _movRef.
        Dim _dtSet As List(Of DataTable) = DataSetFactory.GetMQDataset(Me._movRef, "")

        Me.FlexcelOuput_WithData(_dtSet, cmd, _template, Nothing)
        Exit Sub
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "AmendReference"
                    Using dlg As New InputDlg()
                        dlg.Name = cmd
                        ' The dialog shows and remembers the reference without trailing spaces;
                        ' DialogClosed compares the typed value with the remembered one to skip
                        ' updates that change nothing.
                        dlg.InputLabel.Text = String.Format(SatResourceProxy.ResStr("New reference will replace {0}"), Me._movRef.TrimEnd)
                        dlg.InputTextBox.Text = Me._movRef.TrimEnd
                        dlg._attachedData = Me._movRef.TrimEnd()

                        AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                        dlg.ShowDialog()
                    End Using

                Case "Query"
                    ' Lists references from MQSelector under the STR_MINFOTABLE layout; the chosen
                    ' MVMNT_REF comes back through DialogClosed, where Retry clears the selector
                    ' cache and reopens this list.
                    Using query As New velvatix.UI.PreviewList(velvatix.BO.PI.MQSelector.GetMQSelector, Me.STR_MINFOTABLE, "")
                        query.IconID = "MQ"
                        query.ListTitle = SatResourceProxy.ResStr("Select movement reference from the list below")
                        query.KeyColumns = {"MVMNT_REF"}
                        query.StartPosition = FormStartPosition.CenterScreen

                        AddHandler query.FormClosing, AddressOf Me.DialogClosed
                        query.ShowDialog()
                    End Using

                Case "Split"
                    ' Splitting needs a current row that has a data line behind it; otherwise the
                    ' command does nothing.
                    If Me.GridEX1.CurrentRow Is Nothing OrElse GridEX1.CurrentRow.DataRow Is Nothing Then Exit Select
                    Dim curLine As IA = GridEX1.CurrentRow.DataRow
                    Using dlg As New InputDlg()
                        dlg.Name = cmd
                        dlg.InputLabel.Text = SatResourceProxy.ResStr("Enter spliting quantity")
                        ' Prefilled with the magnitude, so a line of -5 offers 5; the line itself
                        ' travels as attached data to DialogClosed.
                        dlg.InputTextBox.Text = CStr(Math.Abs(curLine.Quantity))
                        dlg._attachedData = curLine

                        AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                        dlg.ShowDialog()
                    End Using

                Case "Amend"
                    MyBase._uiStage = PartStages.Amending
                    ' The grid enters amend mode first; ApplyMQAmendingPermission then narrows it
                    ' column by column, so the order matters.
                    Me.GridEX1.UISheetDGV_Amend
                    ApplyMQAmendingPermission()

                Case "PostReversal"
                    ' Distinct batch numbers of the non-total lines. Example: batches 101, 101,
                    ' 102 give {101, 102}, which opens the selector. A single batch is reversed
                    ' without asking, and none ends the command.
                    Dim batchNos As List(Of String) = DirectCast(Me._List, IAList).Where(Function(line) Not line.IsTotalLine).Select(Function(line) line.BatchNo).Distinct().ToList()
                    If batchNos.Count = 0 Then Exit Sub
                    Dim batchNo As String = String.Empty
                    If batchNos.Count = 1 Then
                        batchNo = batchNos(0)
                        Reverse(batchNo)
                    Else
                        Dim batchList As New List(Of SimpleInfo)
                        For Each b As String In batchNos
                            batchList.Add(New SimpleInfo With {._Code = b})
                        Next
                        ' The selector is named "PostReversal" so DialogClosed passes its chosen
                        ' code to Reverse.
                        ValueSelector.SelectValue(batchList, Me, SatResourceProxy.ResStr("Which batch number you want to delete?"), cmd, Nothing, Nothing, "")
                    End If

                Case "TransferOut"
                    ' The export file is named after the reference in the user's folder; Export
                    ' returns the count reported in the message alongside the path.
                    Dim xFilePath As String = String.Format("Movement_{0}.xml", Me._movRef)

                    xFilePath = My.Computer.FileSystem.CombinePath(velvatix.Helper.FileRepository.UserFolder, xFilePath)
                    Dim i As Integer = DirectCast(Me._List, IAList).Export(xFilePath)
                    DownloadGateway.Start(xFilePath, Me)
                    Me.SendMsg(SatResourceProxy.ResStr("Result_Transfer_Out"), i, xFilePath)

                Case "Report", "Excel", "Print"
                    Me.FlexcelOuput(cmd)

                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
            Me.Cursor = Cursors.Arrow
        End Try
        ' Also reached after a caught exception, so the wait cursor set by the output and refresh
        ' steps is cleared on both paths.
        Me.Cursor = Cursors.Arrow
        Exit Sub

    End Sub

    ''' <summary>Reverses the posted batch, then shows the reference again with the reversing lines.</summary>
    Private Sub Reverse(ByVal bn As String)
        ' The call returns the number of the reversing batch, which the message reports next to
        ' the original.
        Dim reversal As Integer = M.Reverse(bn)
        SendMsg(SatResourceProxy.ResStr("Batch {0} is reversed by batch {1}"), bn, reversal)
        RefreshUIPart()
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Dispatches by dialog type and then by the Name set in RouteCommand or FlexcelOuput.
        ' Names it does not handle go to the base sheet, and exceptions are reported rather than
        ' raised.
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim ValueSel As velvatix.UI.ValueSelector = CType(Sender, velvatix.UI.ValueSelector)
                ' A ValueSelector closed without OK is ignored and not passed to the base sheet.
                If ValueSel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If ValueSel.Name = "FlexcelSelectTemplate" Then
                        Dim _id As String = ValueSel.ReturnID
                        Dim _cmd As String = ValueSel.GetAttachedDataAsString
                        Me.FlexcelOuput(_cmd, _id)
                    ElseIf ValueSel.Name = "PostReversal" Then
                        Dim _id As String = ValueSel.ReturnID
                        Me.Reverse(_id)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
                Exit Sub
            ElseIf TypeOf Sender Is velvatix.UI.InputDlg Then
                Dim dlg As InputDlg = CType(Sender, InputDlg)

                Select Case dlg.Name
                    Case "Split"
                        If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim SplittingQty As Decimal
                            Dim _curLine As IA
                            ' Text that does not parse as a decimal leaves the line unchanged
                            ' without a message.
                            If Decimal.TryParse(dlg.InputTextBox.Text, SplittingQty) Then
                                _curLine = dlg._attachedData
                                _curLine.Split(SplittingQty)
                                Me.GridEX1.Update()
                            End If
                            Exit Sub
                        End If

                    Case "AmendReference"
                        If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim _newRef As String = dlg.InputTextBox.Text.TrimEnd
                            ' Comparing against the trimmed original means "ABC  " retyped as
                            ' "ABC" is not sent as a change.
                            If _newRef <> dlg._attachedData.ToString Then
                                ' The stored reference is renamed from the current untrimmed
                                ' _movRef; only when the call reports changed rows does the sheet
                                ' switch to the new reference and reload.
                                Dim i As Integer = M.UpdateMReference(_newRef, Me._movRef)
                                If i > 0 Then
                                    Me._movRef = _newRef
                                    Me.RefreshUIPart()
                                End If
                            End If
                            Exit Sub
                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select

            ElseIf TypeOf Sender Is velvatix.UI.PreviewList Then

                Dim LOV As velvatix.UI.PreviewList = CType(Sender, velvatix.UI.PreviewList)

                If LOV.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Update to refresh global values
                    Me._movRef = StrUtilities.Nz(LOV._ReturnID, String.Empty)
                    Me.RefreshUIPart()
                ElseIf LOV.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Retry Then
                    ' Retry clears the cached selector data so the reopened list is read afresh.
                    velvatix.BO.PI.MQSelector.InvalidateCache()
                    Me.RouteCommand("Query")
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
