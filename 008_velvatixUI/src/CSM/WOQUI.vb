' Shows work orders in a grid and routes toolbar commands that create, open, delete, mark as
' returned and export them. RefreshUIPart chooses the data source and binds it, and Load sets up
' the grid layout. Commands that need a choice open a ValueSelector or ConfirmDialog and then
' return. DialogClosed finishes the job by matching the dialog's Name with the name given when it
' was opened: "SelectTemplate", "SelectForm", "Create", "Delete" or the finish action.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.CSM
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Forms

Namespace CSM
Partial Public Class WOQUI
    Inherits UISheetDGV

#Region " Properties & Constructors "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return "Work Order Inquiry".ResStr
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "WOQUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("WO", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Shows _tReference, the same value RefreshUIPart uses as a lookup key when no query or
    ''' dictionary is set.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Format("Reference: {0}".ResStr, _tReference)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' One shared column list serves both layout paths in Load, so a saved layout and the fallback
    ''' layout end with the same decoration. Only WorStatus gets a caption of its own ("Status").
    ''' </summary>
    Private Shared GridExCol_WOQ As ListViewExtension.GridExCol() = {
        New ListViewExtension.GridExCol("WorStatus", False) With {._Caption = "Status"},
        New ListViewExtension.GridExCol("ReferenceNo", False),
        New ListViewExtension.GridExCol("ClientId", False),
        New ListViewExtension.GridExCol("ClientName", False),
        New ListViewExtension.GridExCol("WoDate", False),
        New ListViewExtension.GridExCol("WoTime", False),
        New ListViewExtension.GridExCol("WoDueDate", False),
        New ListViewExtension.GridExCol("WoDueTime", False),
        New ListViewExtension.GridExCol("EquCode", "IR", False),
        New ListViewExtension.GridExCol("EquDesc", False),
        New ListViewExtension.GridExCol("PartNo", False),
        New ListViewExtension.GridExCol("SerialNo", False),
        New ListViewExtension.GridExCol("ReceivedBy", False),
        New ListViewExtension.GridExCol("NcWo0", False),
        New ListViewExtension.GridExCol("NcWo1", False),
        New ListViewExtension.GridExCol("NcWo2", False),
        New ListViewExtension.GridExCol("NcWo3", False),
        New ListViewExtension.GridExCol("NcWo4", False),
        New ListViewExtension.GridExCol("NcWo5", False),
        New ListViewExtension.GridExCol("NcWo6", False),
        New ListViewExtension.GridExCol("NcWo7", False),
        New ListViewExtension.GridExCol("NcWo8", False),
        New ListViewExtension.GridExCol("NcWo9", False)
    }

    ''' <summary>
    ''' Tries the layout saved in the isolated file first. If that throws, it builds a default
    ''' layout from GridExCol_WOQ. A failure there is only logged, so the sheet still opens.
    ''' </summary>
    Private Sub WOQUI_Load(sender As Object, e As EventArgs)
        Try
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_WOQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_WOQ)
                GridEX1.Localize()
                GridEX1.DecorateMeWithLayout(GridExCol_WOQ)
            Catch ex2 As Exception
                ex2.Log
            End Try
        End Try

        ' Runs whichever layout path succeeded, so the grid always starts with no filters and with
        ' a current cell set.
        GridEX1.RemoveAllFilters
        GridEX1.SetFirstCurrentCell

        _specButtons.btnNavPosition.Visible = False
        _specButtons.btnQuery.Visible = False
    End Sub

    ''' <summary>
    ''' Picks the source in this order: an existing query definition, then a query built from _dic,
    ''' then a lookup by _tReference, else an empty list. The empty list is still bound so that old
    ''' rows are cleared.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        If _qd IsNot Nothing Then
            _List = WOInfoList.GetWOInfoListByQD(_qd)
        Else
            If _dic IsNot Nothing AndAlso _dic.Count > 0 Then
                ' The built query is kept in _qd, so later refreshes take the first branch and
                ' reuse it even if _dic changes afterwards.
                _qd = QDFactory.BuildWorkOrderInquiryByDic(_dic)
                _List = WOInfoList.GetWOInfoListByQD(_qd)
            Else
                If Not String.IsNullOrEmpty(_tReference) Then
                    _List = WOInfoList.GetWOInfoListByRef(_tReference)
                Else
                    _List = WOInfoList.EmptyWOInfoList
                End If
            End If
        End If
        BindBO
        GridEX1.SetFirstCurrentCell

        MyBase.UIReset
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the WOInfo bound to the current grid row. With no current row it calls
    ''' BusinessRuleStop with a prompt, and the Nothing return is reached only if that call returns.
    ''' </summary>
    Private Function GetCurrentWO() As WOInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
            Return CType(GridEX1.CurrentRow.DataRow, WOInfo)
        End If

        ExceptionThower.BusinessRuleStop("Please select a Work Order to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Gathers checked rows that carry a WOInfo. If none are checked, it falls back to the current
    ''' row. For example, three checked rows give three items, and zero checked rows give just the
    ''' current one.
    ''' </summary>
    Private Function GetSelectedWOs() As List(Of WOInfo)
        Dim ls As New List(Of WOInfo)
        For Each dgvr As Gizmox.WebGUI.Forms.DataGridViewRow In GridEX1.GetCheckedRows
            If dgvr IsNot Nothing AndAlso dgvr.DataRow IsNot Nothing AndAlso TypeOf dgvr.DataRow Is WOInfo Then
                ls.Add(CType(dgvr.DataRow, WOInfo))
            End If
        Next
        If ls.Count = 0 Then ls.Add(GetCurrentWO)
        Return ls
    End Function

    ''' <summary>
    ''' Picks a layout of type "WO" by how many exist. Zero uses the code "WO", one uses its own
    ''' code, and two or more open a selector named "SelectTemplate" with cmd attached, which
    ''' DialogClosed finishes.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim tmpls As List(Of RDInfo) = (From inf In RDInfoList.GetRDInfoList() Where inf.LayoutType = "WO").ToList
        Dim _template As String = String.Empty
        If tmpls.Count = 0 Then
            _template = "WO"
            FlexcelOuput_Asked(cmd, _template)
            Exit Sub
        End If

        If tmpls.Count = 1 Then
            _template = tmpls(0).Code
            FlexcelOuput_Asked(cmd, _template)
            Exit Sub
        End If

        ValueSelector.SelectValue(tmpls, Me, "Please select one layout below".ResStr, "SelectTemplate", cmd, Nothing, "")
    End Sub

    ''' <summary>
    ''' Exports the whole loaded list, not only the selected rows. "Report" sends the template code
    ''' and data to the "DGUI" part, and "Excel" writes a Flexcel file and opens it by its
    ''' repository file name.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg("Work Order template is not defined".ResStr)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The cast holds because RefreshUIPart fills _List only from WOInfoList methods.
        Dim ds As List(Of DataTable) = CType(_List, WOInfoList).ToReportDataset

        If cmd = "Report" Then 'DevExpress Report
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = ds})
        ElseIf cmd = "Excel" Then 'Plain Excel Export
            Dim fn As String = FlexelReporter.CreateReport(ds, _template, Nothing)
            Process_Start(FlexcelRepository.GetReportFileName(_template, False))
            SendMsg("Forecast trans has been report to the Excel file {0}.xls. Openning {0}.xls ...".ResStr, _template)
        End If
    End Sub

    ''' <summary>
    ''' Same selection rule as FlexcelOuput, but for layouts of type "WOFORM", with its own default
    ''' code and a selector named "SelectForm".
    ''' </summary>
    Private Sub FlexcelOuput_Form(cmd As String)
        Dim tmpls As List(Of RDInfo) = (From inf In RDInfoList.GetRDInfoList Where inf.LayoutType = "WOFORM").ToList
        Dim _template As String = String.Empty
        If tmpls.Count = 0 Then
            _template = "velvatix.BO.MS.WO.FORM"
            FlexcelOuput_Form_Asked(cmd, _template)
            Exit Sub
        End If

        If tmpls.Count = 1 Then
            _template = tmpls(0).Code
            FlexcelOuput_Form_Asked(cmd, _template)
            Exit Sub
        End If

        ValueSelector.SelectValue(tmpls, Me, "Please select one layout below".ResStr, "SelectForm", cmd, Nothing, "")
    End Sub

    ''' <summary>
    ''' Uses only the current work order's form data. "Print" goes to "DGUI", "ExcelF" writes and
    ''' opens a Flexcel file, and "Word" writes an RTF report and hands the returned file name to
    ''' DownloadGateway.
    ''' </summary>
    Private Sub FlexcelOuput_Form_Asked(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg("Work Order template is not defined".ResStr)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ds As List(Of DataTable) = GetCurrentWO.MyFormDataSet

        If cmd = "Print" Then 'DevExpress Report
            SendCmd("DGUI", New RD_ParamsBag With {.Data = ds, .RdCode = _template})
        ElseIf cmd = "ExcelF" Then 'Plain Excel Export
            Dim fn As String = FlexelReporter.CreateReport(ds, _template, Nothing)
            SendMsg("Your report has been written to the Excel file {0}.xls. Openning {0}.xls ...".ResStr, _template)
            Process_Start(FlexcelRepository.GetReportFileName(_template, False))
        ElseIf cmd = "Word" Then
            Dim fn As String = RtfReporter.CreateReport(ds, _template, Nothing)
            SendMsg("Your report has been written to the Word file {0}.doc. Openning {0}.doc ...".ResStr, _template)
            DownloadGateway.Start(fn, Me)
        End If
    End Sub

    ''' <summary>
    ''' Any exception from a branch is shown through SendMsg, including the one GetCurrentWO raises
    ''' when no row is current. The cursor is reset afterwards either way.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    Dim templs As WOTInfoList = WOTInfoList.GetWOTInfoList
                    Dim _woType As String = String.Empty

                    ' With exactly one work order type, a new order is created right away. With
                    ' more than one, the user picks from a selector named "Create". With none,
                    ' nothing happens.
                    Select Case templs.Count
                        Case 1
                            _woType = templs(0).WoType
                            ' The new order is sent to the "WO" part with the related data mode=i.
                            ' DialogClosed repeats the same sequence after a type is picked.
                            Dim newWo As WO = WO.NewWO(0)
                            newWo.WoType = _woType
                            newWo.ApplyPreset()
                            Dim dc As New Dictionary(Of String, String)
                            dc.Add("mode", "i")
                            SendCmd(New velvatixCmdArgs("WO") With {._bo = newWo, ._RelatedData = dc}, Nothing)
                        Case Is > 1
                            ValueSelector.SelectValue(templs, Me, "Select WO type".ResStr, cmd, Nothing, Nothing, "")
                    End Select
                Case "Examine"
                    SendCmd("WO", GetCurrentWO.WoId)
                Case "Delete"
                    ' Loads the full order and runs CheckStatusBeforeEditing before asking. The
                    ' loaded object rides on the "Delete" dialog, and DialogClosed reads its WoId.
                    Dim editWo As WO = WO.GetWO(GetCurrentWO.WoId)
                    editWo.CheckStatusBeforeEditing
                    ConfirmDialog.Confirm1(cmd, editWo, Me, "Delete Work-Order {0}?".ResStr, editWo.ReferenceNo)
                Case PCMAction._Finish
                    Dim lst As List(Of WOInfo) = GetSelectedWOs()
                    ' Drops orders whose trimmed status is already "Returned". For example, three
                    ' selected with one returned opens the dialog for two. If all are returned,
                    ' only a message is shown.
                    Dim lst_Filtered As List(Of WOInfo) = (From inf In lst Where inf.WorStatus.Trim <> "Returned").ToList
                    If lst_Filtered.Count = 0 Then
                        SendMsg("Please select a Work Order to process".ResStr)
                        Exit Sub
                    End If
                    ConfirmDialog.Confirm1(cmd, lst_Filtered, Me, "Return the item to client and close the work order?".ResStr)
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case "Print", "ExcelF"
                    FlexcelOuput_Form(cmd)
                Case "Word"
                    FlexcelOuput_Form(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A set layout code takes precedence over the isolated file in all three layout helpers.
    ''' </summary>
    Private Sub LoadLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            GridEX1.ResetLayout(_layoutCode)
        Else
            GridEX1.LoadLayout(IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Without a layout code, the grid layout is written to the same isolated file that LoadLayout
    ''' and Load read.
    ''' </summary>
    Private Sub SaveLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            GridEX1.ResetLayout(_layoutCode)
        Else
            GridEX1.SaveLayout(IsolatedFileName)
        End If
    End Sub

    Private Sub ResetLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            GridEX1.ResetLayout(_layoutCode)
        Else
            GridEX1.ResetLayout(IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by sender type and then by dialog Name. A selector closed without OK is ignored
    ''' and not passed to the base, and names not handled here go to MyBase.DialogClosed.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The command travels as the selector's attached data, so the chosen template
                    ' reaches the same output path as the direct case.
                    If vs.Name = "SelectTemplate" Then
                        Dim templt As String = vs.Code
                        Dim cmd As String = vs.GetAttachedDataAsString
                        FlexcelOuput_Asked(cmd, templt)
                    ElseIf vs.Name = "SelectForm" Then
                        Dim templt As String = vs.Code
                        Dim cmd As String = vs.GetAttachedDataAsString
                        FlexcelOuput_Form_Asked(cmd, templt)
                    ElseIf vs.Name = "Create" Then 'Yes , create one
                        Dim woType As String = vs.Code
                        ' Checks the picked code against the known work order types before
                        ' creating an order.
                        If Not WOTInfoList.ContainsCode(woType, Nothing) Then
                            SendMsg("You need to select a Work Order Type first".ResStr)
                            Exit Sub
                        Else
                            Dim newWo As WO = WO.NewWO(0)
                            newWo.WoType = woType
                            newWo.ApplyPreset()
                            Dim dc As New Dictionary(Of String, String)
                            dc.Add("mode", "i")
                            SendCmd(New velvatixCmdArgs("WO") With {._bo = newWo, ._RelatedData = dc}, Nothing)
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cd.Name = "Delete" AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The attached object is the WO loaded in RouteCommand, and WoId is read
                    ' late-bound. The list is refreshed so the deleted row disappears.
                    Dim wos As Object = cd.GetAttachedData

                    Me.Cursor = Cursors.WaitCursor
                    WO.DeleteWO(CInt(wos.WoId))
                    RefreshUIPart()
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                ElseIf cd.Name = PCMAction._Finish AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Reloads and marks each order on its own, so one failure does not stop the
                    ' rest. For example, three orders with one throwing give pass = 2, two success
                    ' lines, and one failure line followed by the exception text.
                    Dim lst As List(Of WOInfo) = CType(cd.GetAttachedData, List(Of WOInfo))
                    Dim msg As String = String.Empty
                    Dim pass As Integer = 0

                    Me.Cursor = Cursors.WaitCursor
                    For Each info As WOInfo In lst
                        Try
                            Dim _bo As WO = WO.GetWO(info.WoId)
                            _bo.MarkedAsDone
                            pass += 1
                            msg += String.Format("Work Order '{0}' has been marked as 'Returned'.".ResStr, info.ReferenceNo)
                            msg += Environment.NewLine
                        Catch ex As Exception
                            msg += String.Format("Cannot mark WorkOrder '{0}' as 'Returned'.".ResStr, info.ReferenceNo)
                            msg += ex.Message
                        End Try
                    Next
                    ' {0} is the success count, {2} puts a line break before the per-order details
                    ' in {1}.
                    SendMsg("{0} WO has been marked as 'Returned'.{2}{1}".ResStr, pass, msg, Environment.NewLine)
                    RefreshUIPart()
                    Exit Sub
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' Exceptions from any dialog handling, including the base handler, are shown to the
            ' user rather than raised.
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
