' Lists appraisal headers in a grid and turns toolbar commands into actions on them. The rows come
' from a query definition, an employee code or the full list. Load restores the saved column
' layout. RefreshUIPart reloads the rows and binds them. Commands that need confirmation run in
' two steps: RouteCommand attaches the chosen rows to a dialog, names the dialog after the command
' and hooks its FormClosing to DialogClosed. DialogClosed reads the rows back and only deletes,
' locks or saves once the dialog closes with OK. Single-row commands use the grid's current row,
' while Delete and Lock use the checked rows.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.HR

Namespace HR
Partial Public Class EAHQUI
    Inherits velvatix.UI.UISheetDGV
    ''' <summary>
    ''' Shared column descriptors, one per bound property name, that the layout helpers use when the
    ''' form loads.
    ''' </summary>
    Private Shared Global0000_HDR_2_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("LineNo")
    Private Shared Global0004_HDR_6_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("EmplCode")
    Private Shared Global0003_HDR_5_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AppraisalNo")
    Private Shared Global0016_HDR_18_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AppraisalDate")
    Private Shared Global0014_HDR_16_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("EmplCode")
    Private Shared Global0015_HDR_17_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("EmplName")

    Private Shared Global0011_HDR_13_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("WorkLocation")
    Private Shared Global0005_HDR_7_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AppraisalType")
    Private Shared Global0008_HDR_10_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("ApprStatus")
    Private Shared Global0007_HDR_9_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("Superior")
    Private Shared GlobalE0002_HDR_2_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL0")
    Private Shared GlobalE0004_HDR_4_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL2")
    Private Shared GlobalE0005_HDR_5_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL3")
    Private Shared GlobalE0006_HDR_6_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL4")
    Private Shared GlobalE0003_HDR_3_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL1")
    Private Shared GlobalE0007_HDR_7_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL5")
    Private Shared GlobalE0008_HDR_8_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL6")
    Private Shared GlobalE0009_HDR_9_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL7")
    Private Shared GlobalE0010_HDR_10_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL8")
    Private Shared GlobalE0011_HDR_11_Left As ListViewExtension.GridExCol = New ListViewExtension.GridExCol("AnalL9")

    ''' <summary>
    ''' All instances share this one array, and the fallback path of EAHQUI_Load passes it when
    ''' arranging columns.
    ''' </summary>
    Private Shared GridExCol_EAHQ() As ListViewExtension.GridExCol = {Global0000_HDR_2_Left, _
                                                              Global0004_HDR_6_Left, _
                                                              Global0003_HDR_5_Left, _
                                                              Global0016_HDR_18_Left, _
                                                              Global0014_HDR_16_Left, _
                                                              Global0015_HDR_17_Left, _
                                                              Global0011_HDR_13_Left, _
                                                              Global0005_HDR_7_Left, _
                                                              Global0008_HDR_10_Left, _
                                                              Global0007_HDR_9_Left, _
                                                              GlobalE0002_HDR_2_Left, _
                                                              GlobalE0004_HDR_4_Left, _
                                                              GlobalE0005_HDR_5_Left, _
                                                              GlobalE0006_HDR_6_Left, _
                                                              GlobalE0003_HDR_3_Left, _
                                                              GlobalE0007_HDR_7_Left, _
                                                              GlobalE0008_HDR_8_Left, _
                                                              GlobalE0009_HDR_9_Left, _
                                                              GlobalE0010_HDR_10_Left, _
                                                              GlobalE0011_HDR_11_Left}

#Region " WebGUI Form Designer generated code "

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            ' The image and the part title both use the resource key "EAH".
            Return velvatixRes.ResImg("EAH")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EAH")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' The employee code takes priority over the query definition. With code "E01" set, the
            ' result is the localized "EmplCode" label, a colon and "E01". With neither set, the
            ' result is an empty string.
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            End If
            Return String.Empty
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' Every instance returns the same fixed id.
        Return "EAHQUI"
    End Function

    ''' <summary>
    ''' Builds the grid appearance at load time. Errors are caught, so the form opens even when a
    ''' saved layout cannot be applied.
    ''' </summary>
    Private Sub EAHQUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            LoadLayout()
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_EAHQ)
        Catch ex As Exception
            ' Fallback when the saved layout fails to load or apply: set the global grid
            ' properties, arrange the columns from the descriptor array, localize, then decorate.
            ' A failure here is only logged.
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_EAHQ)
                Localization.Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_EAHQ)
            Catch exx As Exception
                TextLogger.Log(exx)
            End Try
        End Try
        ' Runs whichever branch succeeded. The query button is hidden on this part.
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        _specButtons.btnQuery.Visible = False
    End Sub

    ''' <summary>
    ''' Picks the row source in a different order from ExtendedDescriptn: here the query definition
    ''' wins over the employee code, and all appraisals are loaded only when both are absent.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' Clears the cache first so the reload fetches current data, for example after a delete or
        ' lock from DialogClosed.
        EAHInfoList.InvalidateCache()
        If _qd IsNot Nothing Then
            _List = EAHInfoList.GetEAHInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = velvatix.BO.HR.EAHInfoList.GetEAHInfoListByEmpl(_emplCode)
        Else
            _List = EAHInfoList.GetEAHInfoList()
        End If
        Me.BindBO()
        ' The current cell is reset after each rebind, just as it is after load.
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the business object bound to the current grid row. If there is none, the
    ''' business-rule stop is called. Nothing is returned only when that call returns normally.
    ''' </summary>
    Private Function GetCurrentEAHInfo() As EAHInfo
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(Me.GridEX1.CurrentRow)
        Else
            Helper.ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Gathers the checked rows whose bound object is an EAHInfo. If none qualify, it falls back to
    ''' the current row. Three checked rows give three entries; none checked gives just the current
    ''' row.
    ''' </summary>
    Private Function GetSelectedEAHEntries() As List(Of EAHInfo)
        Dim l As New List(Of EAHInfo)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(row) Is EAHInfo Then
                l.Add(DGVExtension.DataRow(row))
            End If
        Next
        If l.Count = 0 Then
            l.Add(GetCurrentEAHInfo)
        End If
        Return l
    End Function

    ''' <summary>
    ''' Exports the current appraisal. The report name is the appraisal type, or "AppraisalForm_"
    ''' plus the current BE code when the type is empty; a code of "HQ" gives "AppraisalForm_HQ".
    ''' The cursor is set to waiting here and restored by RouteCommand afterwards.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim info As EAHInfo = GetCurrentEAHInfo()
        Dim rptName As String = info.AppraisalType
        If String.IsNullOrEmpty(rptName) Then
            rptName = String.Format("AppraisalForm_{0}", velvatixContext.CurrentBECode)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim l As New List(Of DataTable)
        ' The report tables come from the full appraisal reloaded by number, not from the grid
        ' row.
        l = EAH.GetEAH(info.AppraisalNo).GetMyReportDataset
        ' Print and Report go to the "DGUI" part. The Excel commands write a file and start it,
        ' and "Word" builds an RTF file for download. Any other value produces nothing.
        Select Case cmd
            Case "Print", "Report"
                SendCmd("DGUI", New RD_ParamsBag With {.RdCode = rptName, .Data = l})
            Case "ExcelF", "Excel"
                Dim result As String = FlexelReporter.CreateReport(l, rptName)
                Process_Start(result)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rptName)
            Case "Word"
                Dim result As String = RtfReporter.CreateReport(l, rptName)
                DownloadGateway.Start(result, Me)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), rptName)
        End Select
    End Sub

    ''' <summary>
    ''' Every branch runs inside one handler. Exceptions, including the stop from GetCurrentEAHInfo
    ''' and the status checks, become a message, and the cursor is always restored at the end.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    SendCmd("EAH", EAH.NewEAH(0))
                Case "Amend"
                    ' The full appraisal is reloaded and its status checked before it is handed to
                    ' the "EAH" editor.
                    Dim topic As EAH = EAH.GetEAH(GetCurrentEAHInfo().AppraisalNo)
                    topic.CheckStatusBeforeEditing()
                    SendCmd("EAH", topic)
                Case "Delete"
                    Dim l As List(Of EAHInfo) = GetSelectedEAHEntries()

                    ' Rows whose status is exactly "DONE" are dropped before the confirmation.
                    ' This comparison is case-sensitive.
                    Dim selection As List(Of EAHInfo) = l.Where(Function(info) info.ApprStatus <> "DONE").ToList
                    If selection.Count > 0 Then
                        ' The dialog carries the command name "Delete", which is the case
                        ' DialogClosed matches before deleting the attached rows.
                        ConfirmDialog.Confirm1(cmd, selection, Me, "Delete selected appraisals?")
                    Else
                        SendMsg("Cannot delete any entry from your selection")
                    End If
                Case "Lock"
                    Dim selection As List(Of EAHInfo) = GetSelectedEAHEntries()
                    ' The Lock filter ignores case, so "done" is also excluded here. If nothing
                    ' remains, no dialog opens and no message is shown.
                    Dim l As List(Of EAHInfo) = selection.Where(Function(info) Not info.ApprStatus.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msg As String = ""
                    If l.Count > 0 Then
                        Dim _confirmDlg As New ApprovalDlg(Me)
                        Using _confirmDlg
                            ' The name "Lock" and the attached list are what DialogClosed reads to
                            ' close each appraisal.
                            _confirmDlg.Name = "Lock"
                            _confirmDlg._attachedData = l
                            AddHandler _confirmDlg.FormClosing, AddressOf DialogClosed
                            _confirmDlg.ShowDialog()
                        End Using
                    End If
                ' Acts only on the current row, and only when its status is exactly "DONE".
                ' Otherwise nothing happens and nothing is reported.
                Case "Reset", "UnLock"
                    Dim appr As EAH = EAH.GetEAH(GetCurrentEAHInfo().AppraisalNo)
                    If appr.ApprStatus = "DONE" Then
                        appr.MarkedAsUnDone()
                        RefreshUIPart()
                    End If
                Case "GenerateList"
                    Dim info As EAHInfo = GetCurrentEAHInfo()
                    Dim appr As EAH = EAH.GetEAH(info.AppraisalNo)
                    appr.CheckStatusBeforeEditing()
                    ' Skips appraisals with no positive number. The topic template is stored under
                    ' the appraisal type and kept compressed, so it is decompressed before use.
                    If appr.AppraisalNo > 0 Then
                        Dim rp As New RFMSCRepository()
                        Dim schema As String = Compressor.Decompress(rp.LoadFromRepository(appr.AppraisalType))
                        If String.IsNullOrEmpty(schema) Then
                            SendMsg("No appraisal template availabel for '{0}'", info.AppraisalType)
                        Else
                            ' The template is parsed as XML and used to build the detail topics.
                            ' These are only previewed here; they are saved in DialogClosed when
                            ' the preview closes with OK.
                            Dim _schema As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Parse(schema)
                            Dim _builtTopics As List(Of EAD) = appr.BuildTopicsFromSample(_schema)

                            Dim dlg As PreviewList = New PreviewList(_builtTopics, "EAHPreview", String.Format(SatResourceProxy.ResStr("Do you want to create the topics below for appraisal no {0}"), appr.AppraisalNo))
                            Using dlg
                                dlg._attachedData = _builtTopics
                                ' The appraisal number travels as a string and is converted back
                                ' to an integer in DialogClosed to open the details.
                                dlg._attachedString = appr.AppraisalNo
                                AddHandler dlg.FormClosing, AddressOf DialogClosed
                                dlg.ShowDialog()
                            End Using
                        End If
                    End If
                Case "AmendDetails"
                    Dim info As EAHInfo = GetCurrentEAHInfo()
                    ' Passes the list row itself, not a reloaded appraisal, to the details query
                    ' part.
                    SendCmd("EADQ", info)
                Case "Report", "Print", "Excel"
                    FlexcelOuput(cmd)
                Case "cmnSaveLayout"
                    SaveLayout()
                Case "cmnResetLayout"
                    ResetLayout()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' System query definitions (DAG "SYSTM") keep their layout under the query id, and all other
    ''' cases use the isolated file name. Save and Reset apply the same rule so all three use the
    ''' same storage key.
    ''' </summary>
    Private Sub LoadLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.LoadLayout(GridEX1, _qd.QdId)
        Else
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
        End If
    End Sub

    Private Sub SaveLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.SaveLayout(GridEX1, _qd.QdId)
        Else
            DGVExtension.SaveLayout(GridEX1, IsolatedFileName)
        End If
    End Sub

    Private Sub ResetLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.ResetLayout(GridEX1, _qd.QdId)
        Else
            DGVExtension.ResetLayout(GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the type of the closing dialog. Anything unrecognised goes to the base class.
    ''' Errors become a message, and the cursor is restored at the end.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub

        Try
            'if typeof PreviewList then update detaillis
            If TypeOf Sender Is PreviewList Then
                Dim psender As PreviewList = DirectCast(Sender, PreviewList)
                If psender.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim newDetails As List(Of EAD) = DirectCast(psender._attachedData, List(Of EAD))
                    For Each detail In newDetails
                        ' Only details that report themselves savable are saved. The details part
                        ' then opens for the appraisal number carried in the attached string.
                        If detail.IsSavable Then
                            detail.Save()
                        End If
                    Next
                    SendCmd("EAD", psender._attachedString.ToInteger())

                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim confirm1 As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                Select Case confirm1.Name
                    ' Only the "Delete" name is handled for a ConfirmDialog; any other name closes
                    ' with no action. Each selected appraisal is deleted by number, then the list
                    ' is reloaded once.
                    Case "Delete"
                        If confirm1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Me.Cursor = Cursors.WaitCursor
                            Dim l As List(Of EAHInfo) = DirectCast(confirm1.GetAttachedData(), List(Of EAHInfo))
                            For Each item As EAHInfo In l
                                velvatix.BO.HR.EAH.DeleteEAH(item.AppraisalNo)
                            Next
                            RefreshUIPart()
                            Me.Cursor = Cursors.Arrow
                        End If
                End Select
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim confirmDlg As ApprovalDlg = DirectCast(Sender, ApprovalDlg)
                ' A non-OK result from the approval dialog does nothing, and the base class is not
                ' called in that case.
                If confirmDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case confirmDlg.Name
                        Case "Lock"
                            Me.Cursor = Cursors.WaitCursor
                            Dim e0s As List(Of EAHInfo) = DirectCast(confirmDlg.GetAttachedData(), List(Of EAHInfo))
                            Dim msg As String = String.Empty
                            Me.Cursor = Cursors.WaitCursor
                            ' Each appraisal is reloaded and marked done on its own. A failure is
                            ' caught per item, so the rest still run. With three selected and the
                            ' second failing, the message holds two "closed" lines and one error
                            ' line.
                            For Each item In e0s
                                Try
                                    Dim appr As EAH = EAH.GetEAH(item.AppraisalNo)
                                    appr.MarkedAsDone()
                                    msg += String.Format(SatResourceProxy.ResStr("Appraisal# {0} has been closed .{1}"), item.AppraisalNo, Environment.NewLine)
                                Catch ex As Exception
                                    ' In this format, {1} is the line break and {2} is the
                                    ' exception text.
                                    msg += String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}: {2}.{1}"), item.AppraisalNo, Environment.NewLine, ex.Message)
                                End Try
                            Next
                            Me.Cursor = Cursors.Arrow
                            ' The list is refreshed before the summary is shown, so the new
                            ' statuses are visible alongside it.
                            RefreshUIPart()
                            SendMsg(msg)
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
End Namespace
