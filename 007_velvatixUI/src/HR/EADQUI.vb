' An appraisal-lines screen that lists the lines of one appraisal in a grid and turns toolbar
' commands into actions on them. The constructor fixes _appraisalNo, and every later step reads
' it: RefreshUIPart fetches and binds the lines, FlexcelOuput builds the reports, and Create and
' GenerateList stamp it on new lines. Lock, UnLock and GenerateList run in two steps. RouteCommand
' opens a confirm or preview dialog with the affected lines attached to it, and DialogClosed acts
' on those lines only when the dialog returns OK. After that, DialogClosed refreshes the grid and
' reports a result.
Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.HR

Namespace HR
Partial Public Class EADQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' This is the one column set for this grid. Both layout paths in EADQUI_Load apply it, so
    ''' adding a column here affects both the saved layout and the default layout.
    ''' </summary>
    Public Shared GridExCol_EADQ As GridExCol() = {New GridExCol("Status", False), New GridExCol("LineNo", False),
                                                   New GridExCol("Descriptn", False), New GridExCol("EmplName", False),
                                                   New GridExCol("AppraisalType", False),
                                                   New GridExCol("Rating", False), New GridExCol("SupervisorRating", False),
                                                   New GridExCol("AprResult1", False), New GridExCol("AprResult2", False),
                                                   New GridExCol("AprResult3", False), New GridExCol("AprResult4", False),
                                                   New GridExCol("AprResult5", False)}

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EAD", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EAD")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' _appraisalNo is an Integer, so this test sees its text form. For appraisal 42 the
            ' result is the localized "Appraisal:" text followed by ":42".
            If Not String.IsNullOrEmpty(_appraisalNo) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("Appraisal:"), _appraisalNo)
            Else
                Return String.Empty
            End If
        End Get
    End Property


    Public Overrides Function GetIdValue() As Object
        Return "EADQUI"
    End Function

    ''' <summary>The appraisal whose lines the screen lists.</summary>
    Private _appraisalNo As Integer

    ''' <summary>
    ''' Lists the lines of the appraisal the arguments hand over (the appraisals list's Detail), else
    ''' of the one they name.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' A full appraisal record passed as args.BO takes priority. Otherwise the number is read
        ' from args.ID, and with no args at all _appraisalNo stays 0.
        If args IsNot Nothing AndAlso TypeOf args.BO Is EAHInfo Then
            _appraisalNo = CType(args.BO, EAHInfo).AppraisalNo
        ElseIf args IsNot Nothing Then
            _appraisalNo = args.ID.ToInteger
        End If
    End Sub

    Private Sub EADQUI_Load(sender As Object, e As EventArgs) _
        Handles Me.Load
        ' First the user's saved layout is loaded from the isolated file. If that throws, the grid
        ' is rebuilt from defaults: global properties, column arrangement, localization and
        ' decoration, in that order. A failure in the rebuild is only logged, so the screen still
        ' opens.
        Try
            GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_EADQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_EADQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_EADQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell
        ' The query button is hidden because the lines always come from _appraisalNo rather than
        ' from a user query.
        Me._specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' The cache is cleared before the fetch so the grid shows current data, for example after
        ' lines have just been saved or marked.
        EADInfoList.InvalidateCache()
        _List = EADInfoList.GetEADInfoListByAppraisalNo(_appraisalNo)
        BindBO()
        GridEX1.SetFirstCurrentCell
        ' The cursor is reset only after binding, selecting the first cell and resetting the UI.
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function GetCurrentEADInfo() As EADInfo
        ' The bound object of the current row is returned. When there is no current row,
        ' BusinessRuleStop is called with the prompt to select a row.
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), EADInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If
        Return Nothing
    End Function

    Private Function GetSelectedEADEntries() As List(Of EADInfo)
        Dim rt As New List(Of EADInfo)
        ' Checked rows come first. If none is checked, the list holds the current row instead, so
        ' a command works on a single highlighted line without any ticking.
        For Each row As DataGridViewRow In GridEX1.GetCheckedRows
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(row) Is EADInfo Then
                rt.Add(CType(DGVExtension.DataRow(row), EADInfo))
            End If
        Next
        If rt.Count = 0 Then
            rt.Add(GetCurrentEADInfo())
        End If
        Return rt
    End Function


    Private Sub FlexcelOuput(cmd As String)
        Dim al As New List(Of DataTable)
        Dim eah As EAH = EAH.GetEAH(_appraisalNo)
        al = eah.GetMyReportDataset

        ' The report template is named after the appraisal type. When the type is blank the name
        ' falls back to "AppraisalForm_" plus the current BE code, so code HQ gives
        ' "AppraisalForm_HQ".
        Dim reportFileName = eah.AppraisalType
        If String.IsNullOrEmpty(reportFileName) Then
            reportFileName = String.Format("AppraisalForm_{0}", velvatixContext.CurrentBECode)
        End If
        Me.Cursor = Cursors.WaitCursor


        ' Print and Report send the data to the report viewer, ExcelF and Excel open a FlexCel
        ' workbook, and Word offers the RTF file for download.
        If cmd = "Print" OrElse cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = reportFileName, .Data = al})
        ElseIf cmd = "ExcelF" OrElse cmd = "Excel" Then
            Dim filename As String = BO.FlexelReporter.CreateReport(al, reportFileName, Nothing)
            Process_Start(filename)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), reportFileName)
        ElseIf cmd = "Word" Then
            Dim filename As String = BO.RtfReporter.CreateReport(al, reportFileName, Nothing)
            DownloadGateway.Start(filename, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), reportFileName)
        End If
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Each command is wrapped so that any exception is shown to the user through SendMsg
        ' instead of escaping the screen.
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    ' The new line is bound to this appraisal before it is handed to the EAD part.
                    Dim eadNew As EAD = EAD.NewEAD(0)
                    eadNew.AppraisalNo = _appraisalNo
                    SendCmd("EAD", eadNew)

                Case "Amend"
                    ' The full line is reloaded by the LineNo of the current row. Its status is
                    ' checked before the edit dialog opens.
                    Dim eadAmend As EAD = EAD.GetEAD(GetCurrentEADInfo.LineNo)
                    eadAmend.CheckStatusBeforeEditing()
                    Dialog("EAD", eadAmend, Nothing)

                Case "Lock"
                    Dim infoList = GetSelectedEADEntries()
                    ' Only lines not yet DONE are confirmed, and the match ignores case. If lines
                    ' "DONE", "Open" and "done" are selected, Lock confirms just "Open". When
                    ' nothing qualifies, no dialog appears.
                    Dim confirmList = (From info In infoList Where Not info.Status.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msg As String = String.Empty
                    If confirmList.Count > 0 Then
                        ConfirmDialog.Confirm1("Lock", confirmList, Me, SatResourceProxy.ResStr("Mark selected line as DONE?"))
                    End If

                Case "UnLock"
                    Dim infoList = GetSelectedEADEntries()
                    ' This is the reverse of the Lock filter. Lines whose status is DONE in any
                    ' case are confirmed, so in the example above UnLock offers the two DONE
                    ' lines.
                    Dim confirmList = (From info In infoList Where info.Status.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msg As String = String.Empty
                    If confirmList.Count > 0 Then
                        ConfirmDialog.Confirm1("UnLock", confirmList, Me, SatResourceProxy.ResStr("Un-Mark selected line as DONE?"))
                    End If

                Case "GenerateList"
                    ' Topics are generated only for an appraisal with a positive number. Its
                    ' status must also pass the editing check first.
                    If _appraisalNo > 0 Then
                        Dim eah As EAH = EAH.GetEAH(_appraisalNo)
                        eah.CheckStatusBeforeEditing()
                        Dim RR As New RFMSCRepository
                        ' The stored template is keyed by the appraisal type. It is loaded from
                        ' the repository, decompressed and parsed as XML, and then the appraisal
                        ' builds its EAD topics from it.
                        Dim src As String = Compressor.Decompress(RR.LoadFromRepository(eah.AppraisalType, False))
                        Dim node As XElement = XElement.Parse(src)
                        Dim eads As List(Of EAD) = eah.BuildTopicsFromSample(node)
                        Using newA As New UI.PreviewList(eads, "EAHPreview", String.Format(SatResourceProxy.ResStr("Do you want to create the topics below for appraisal no {0}"), eah.AppraisalNo))
                            ' The built lines travel with the preview dialog, and FormClosing is
                            ' routed to DialogClosed, which saves them only when the user accepts.
                            newA._attachedData = eads
                            AddHandler newA.FormClosing, AddressOf Me.DialogClosed
                            newA.ShowDialog()
                        End Using
                    End If
                Case "Report", "Print", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        ' With no sender there is nothing to act on.
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is PreviewList Then
                Dim Dlg As PreviewList = CType(Sender, PreviewList)
                If Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim newlist = CType(Dlg._attachedData, List(Of EAD))
                    For Each newEAD In newlist
                        ' On OK every previewed line that reports itself savable is saved, and the
                        ' others are skipped. Then the EAD part is sent the dialog's attached
                        ' string as an integer, and the grid is refreshed.
                        If newEAD.IsSavable Then
                            newEAD.Save()
                        End If
                    Next
                    SendCmd("EAD", Dlg._attachedString.ToInteger)
                    RefreshUIPart()
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim Dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If Dlg.Name = "Lock" AndAlso Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The attached list is untyped, so info.AppraisalNo and info.LineNo are
                    ' resolved late, at run time.
                    Dim infoList = CType(Dlg.GetAttachedData, System.Collections.IEnumerable)
                    Dim msg As String = String.Empty
                    Me.Cursor = Cursors.WaitCursor
                    For Each info In infoList
                        ' Each line is reloaded and marked on its own. A failure adds a "Cannot
                        ' process" entry to the message and the loop carries on with the rest. In
                        ' that format, {2} is the newline and {3} the error text.
                        Try
                            Dim eadCurrent As EAD = EAD.GetEAD(info.LineNo)
                            eadCurrent.MarkedAsDone()
                            msg &= String.Format(SatResourceProxy.ResStr("Appraisal# {0}-{1} has been closed .{2}"), info.AppraisalNo, info.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            msg &= String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), info.AppraisalNo, info.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    Me.Cursor = Cursors.Arrow
                    ' The grid is refreshed before one combined message reports every line's
                    ' outcome.
                    RefreshUIPart()
                    SendMsg(msg)
                ElseIf Dlg.Name = "UnLock" AndAlso Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim infoList = CType(Dlg.GetAttachedData, System.Collections.IEnumerable)
                    Dim msg As String = String.Empty
                    Me.Cursor = Cursors.WaitCursor
                    ' This loop matches the Lock branch but marks each line as pending. Per-line
                    ' failures are collected the same way.
                    For Each info In infoList
                        Try
                            Dim eadCurrent As EAD = EAD.GetEAD(info.LineNo)
                            eadCurrent.MarkedAsUnDone()
                            msg &= String.Format(SatResourceProxy.ResStr("Appraisal# {0}-{1} has been marked as pending .{2}"), info.AppraisalNo, info.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            msg &= String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), info.AppraisalNo, info.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    Me.Cursor = Cursors.Arrow
                    RefreshUIPart()
                    SendMsg(msg)
                Else
                    ' Any other confirm dialog, or one closed without OK, goes to the base
                    ' handler.
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
