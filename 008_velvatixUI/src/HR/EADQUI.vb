' Shows the detail lines of one appraisal in a grid and runs the commands that act on them:
' create, amend, mark done or pending, generate topics from a stored template, and export.
' RouteCommand dispatches each toolbar command. Lock, UnLock and GenerateList only open a dialog;
' the real work happens in DialogClosed once that dialog returns OK. After saving or changing
' status, DialogClosed calls RefreshUIPart to reload and rebind the grid. The appraisal number
' field is shared state, read by RefreshUIPart, ExtendedDescriptn, FlexcelOuput and the Create and
' GenerateList commands.
Imports velvatix.BO.HR
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.Helper.Context

Imports System.Xml.XPath
Imports System.Xml.Linq
Imports System.Collections.Generic

Namespace HR
Partial Public Class EADQUI
    Inherits UISheetDGV

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Column set used on load both to decorate a saved layout and to rebuild a default layout when
    ''' loading that fails; every entry passes False as its second argument.
    ''' </summary>
    Public Shared GridExCol_EADQ() As GridExCol = _
      { _
      New GridExCol("Status", False), New GridExCol("LineNo", False), _
      New GridExCol("Descriptn", False), New GridExCol("EmplName", False), New GridExCol("AppraisalType", False), _
      New GridExCol("Rating", False), New GridExCol("SupervisorRating", False), New GridExCol("AprResult1", False), _
      New GridExCol("AprResult2", False), New GridExCol("AprResult3", False), New GridExCol("AprResult4", False), New GridExCol("AprResult5", False)}

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EAD")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EAD")
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' With no appraisal number the suffix is empty, so the title shows no appraisal part.
            If Not String.IsNullOrEmpty(_appraisalNo) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("Appraisal:"), _appraisalNo)
            End If
            Return String.Empty
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' A fixed string, so every instance of this sheet returns the same id.
        Return "EADQUI"
    End Function

    Private Sub EADQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Any exception from loading or decorating the saved layout falls back to building the
        ' grid from scratch: global properties, columns from GridExCol_EADQ, localization, then
        ' decoration. A failure there is only logged, so the form still opens.
        Try
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_EADQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_EADQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_EADQ)
            Catch ex0 As Exception
                TextLogger.Log(ex0)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell()
        ' Hidden after the layout work, so the query button stays hidden whichever branch ran.
        _specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' The cache is cleared before the fetch, so lines saved or re-statused in DialogClosed,
        ' which calls this method, are read again.
        EADInfoList.InvalidateCache()
        _List = EADInfoList.GetEADInfoListByAppraisalNo(_appraisalNo)
        BindBO()
        GridEX1.SetFirstCurrentCell()
        ' Called only after binding and setting the current cell.
        MyBase.UIReset()
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the bound object of the current grid row. When there is no current row or it has no
    ''' data, BusinessRuleStop is called with a prompt to select a row.
    ''' </summary>
    Private Function GetCurrentEADInfo() As EADInfo
        If GridEX1.CurrentRow IsNot Nothing Then
            If GridEX1.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
                Return GridEX1.DataRow(GridEX1.CurrentRow)
            End If
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
    End Function

    ''' <summary>
    ''' Collects the checked rows whose bound object is an EADInfo; rows that are Nothing or bound
    ''' to other types are skipped.
    ''' </summary>
    Private Function GetSelectedEADEntries() As List(Of EADInfo)
        Dim ls As New List(Of EADInfo)
        Dim dgvrs = GridEX1.GetCheckedRows()
        For Each dgvr In dgvrs
            If dgvr IsNot Nothing Then
                If GridEX1.DataRow(dgvr) IsNot Nothing AndAlso TypeOf GridEX1.DataRow(dgvr) Is EADInfo Then
                    ls.Add(GridEX1.DataRow(dgvr))
                End If
            End If
        Next
        ' With nothing checked it falls back to the current row, so a command acts on at least
        ' that line or stops in GetCurrentEADInfo.
        If ls.Count = 0 Then
            ls.Add(GetCurrentEADInfo)
        End If
        Return ls
    End Function


    ''' <summary>
    ''' cmd picks the output: "Print" and "Report" send the data to the report viewer, "ExcelF" and
    ''' "Excel" build a FlexCel workbook, and "Word" builds an RTF document for download.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim xls As String
        Dim flexeldatas As New List(Of DataTable)
        Dim app As EAH
        Dim appname As String
        ' Report data comes from the appraisal header, not from the grid, so the output covers the
        ' whole appraisal whatever rows are selected.
        app = EAH.GetEAH(_appraisalNo)
        flexeldatas = app.GetMyReportDataset()
        appname = app.AppraisalType
        ' With no appraisal type the name falls back to the business entity, e.g. code HQ gives
        ' "AppraisalForm_HQ".
        If String.IsNullOrEmpty(appname) Then
            appname = "AppraisalForm_" & Context.velvatixContext.CurrentBECode
        End If
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' From RouteCommand only Report, Print and Excel arrive here; RouteCommand resets the wait
        ' cursor set above once this returns.
        If cmd = "Print" OrElse cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = appname, .Data = flexeldatas})
        ElseIf cmd = "ExcelF" OrElse cmd = "Excel" Then
            xls = FlexelReporter.CreateReport(flexeldatas, appname, Nothing)
            Process_Start(xls)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), appname)
        ElseIf cmd = "Word" Then
            Dim doc = RtfReporter.CreateReport(flexeldatas, appname, Nothing)
            DownloadGateway.Start(doc, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), appname)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    ' The new line is given this sheet's appraisal number before it is handed to
                    ' the EAD part, so it belongs to the appraisal shown.
                    Dim f = EAD.NewEAD(0)
                    f.AppraisalNo = Me._appraisalNo
                    SendCmd("EAD", f)
                Case "Amend"
                    Dim f = EAD.GetEAD(GetCurrentEADInfo.LineNo)
                    ' Runs before the dialog opens; if it throws, the Catch below reports the
                    ' error and no dialog appears.
                    f.CheckStatusBeforeEditing()
                    Dialog("EAD", f, Nothing)
                Case "Lock"
                    Dim ls As List(Of EADInfo) = GetSelectedEADEntries()
                    ' Drops lines already DONE, compared without regard to case. E.g. a selection
                    ' with statuses "done" and "OPEN" passes only the OPEN line. If nothing
                    ' remains, no dialog opens.
                    Dim todo = ls.Where(Function(info) Not info.Status.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msg As String = String.Empty
                    If todo.Count > 0 Then
                        ' The dialog name "Lock" is what DialogClosed matches to mark the lines
                        ' done.
                        ConfirmDialog.Confirm1("Lock", todo, Me, SatResourceProxy.ResStr("Mark selected line as DONE?"))
                    End If
                Case "UnLock"
                    Dim ls = GetSelectedEADEntries()
                    ' The mirror of Lock: only lines currently DONE are offered for un-marking.
                    Dim doit = ls.Where(Function(info) info.Status.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msg As String = String.Empty
                    If doit.Count > 0 Then
                        ConfirmDialog.Confirm1("UnLock", doit, Me, SatResourceProxy.ResStr("Un-Mark selected line as DONE?"))
                    End If
                Case "GenerateList"
                    ' Loads the compressed template stored under the appraisal type, parses it as
                    ' XML, and builds unsaved EAD topics from it for preview.
                    If _appraisalNo > 0 Then
                        Dim aph = EAH.GetEAH(_appraisalNo)
                        aph.CheckStatusBeforeEditing()
                        Dim ph As New RFMSCRepository
                        Dim x As String = Compressor.Decompress(ph.LoadFromRepository(aph.AppraisalType, False))
                        Dim xml As XElement = XElement.Parse(x)
                        Dim al As List(Of EAD) = aph.BuildTopicsFromSample(xml)
                        Dim d As New PreviewList(al, "EAHPreview", String.Format(SatResourceProxy.ResStr("Do you want to create the topics below for appraisal no {0}"), aph.AppraisalNo))
                        Try
                            ' The built topics ride on the dialog so DialogClosed can save them.
                            ' The handler is attached before ShowDialog, and the Finally disposes
                            ' the dialog even if showing it throws.
                            d._attachedData = al
                            AddHandler d.FormClosing, AddressOf DialogClosed
                            d.ShowDialog()
                        Finally
                            If d IsNot Nothing Then
                                DirectCast(d, IDisposable).Dispose()
                            End If
                        End Try
                    End If
                Case "Report", "Print", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    ' Any command not handled here, including Create-like base actions, goes to
                    ' the base sheet.
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then
            Exit Sub
        End If
        Try
            ' On OK each previewed topic that IsSavable is saved. The EAD part is then sent the
            ' integer from _attachedString, and the grid is reloaded.
            If TypeOf Sender Is PreviewList Then
                Dim wd As PreviewList = Sender

                If wd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim al As List(Of EAD) = wd._attachedData
                    For Each ph As EAD In al
                        If ph.IsSavable Then
                            ph.Save()
                        End If
                    Next
                    SendCmd("EAD", wd._attachedString.ToInteger)
                    RefreshUIPart()
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim d As ConfirmDialog = Sender
                ' The dialog name set in RouteCommand selects the action; a cancelled Lock or
                ' UnLock falls through to the base handler.
                If d.Name = "Lock" AndAlso d.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim vm = d.GetAttachedData
                    Dim msg = String.Empty
                    MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    ' Each line is re-read by LineNo and handled in its own Try, so one failure
                    ' does not stop the rest. E.g. two lines where the second throws produce one
                    ' "closed" line and one "Cannot process" line, with ex.Message filling {3}.
                    For Each o In vm
                        Try
                            Dim ph As EAD = EAD.GetEAD(o.LineNo)
                            ph.MarkedAsDone()
                            msg += String.Format(SatResourceProxy.ResStr("Appraisal# {0}-{1} has been closed .{2}"), o.AppraisalNo, o.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            msg += String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), o.AppraisalNo, o.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    RefreshUIPart()
                    SendMsg(msg)
                ElseIf d.Name = "UnLock" AndAlso d.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim vm = d.GetAttachedData
                    Dim msg = String.Empty
                    MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    ' Same per-line pattern as Lock, but each line is marked pending with
                    ' MarkedAsUnDone.
                    For Each o In vm
                        Try
                            Dim ph As EAD = EAD.GetEAD(o.LineNo)
                            ph.MarkedAsUnDone()
                            msg += String.Format(SatResourceProxy.ResStr("Appraisal# {0}-{1} has been marked as pending .{2}"), o.AppraisalNo, o.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            msg += String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), o.AppraisalNo, o.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    RefreshUIPart()
                    SendMsg(msg)
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors from any branch are reported as a message, and the cursor is reset after the
            ' Try whatever happened.
            SendMsg(ex)
        End Try
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class
End Namespace
