' Lists appraisal header rows in a grid and routes the screen's commands to the selected rows. The
' constructor takes its source from the arguments: _qd when they carry a QD, and the employee code
' from their ID. RefreshUIPart reloads the list from that source and rebinds the grid. Commands
' that need confirmation or approval only open a dialog with the affected rows attached; the work
' runs later in DialogClosed, and only when that dialog closes with OK. Grid layouts are loaded,
' saved and reset under one key: _qd.QdId for a QD whose DAG is "SYSTM", otherwise
' IsolatedFileName.
#Region "Imports section"

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR

Imports System.Xml.Linq

#End Region
Namespace HR

Public Class EAHQUI
    Inherits UISheetDGV

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EAH", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EAH")
        End Get
    End Property

    ''' <summary>
    ''' The employee code is checked before _qd, although RefreshUIPart prefers _qd. So when the
    ''' arguments carried both a QD and an ID, the text shows the localized "EmplCode" label, a
    ''' colon and the code, not the QD description.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            End If

            If _qd IsNot Nothing Then
                Return _qd.Description
            End If

            Return String.Empty
        End Get
    End Property
    ''' <summary>
    ''' Returns the same constant for every instance, whatever arguments the screen was opened with.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "EAHQUI"
    End Function

    ''' <summary>
    ''' Column list handed to DecorateMeWithLayout and ArrangeMyColumnsWithLayout when the grid is
    ''' set up. It is Shared, so all instances use the same array, and each entry pairs a column
    ''' name with False.
    ''' </summary>
    Private Shared GridExCol_EAHQ() As GridExCol = _
    {
        New GridExCol("LineNo", False), _
        New GridExCol("EmplCode", False), _
        New GridExCol("AppraisalNo", False), _
        New GridExCol("AppraisalDate", False), _
        New GridExCol("EmplCode", False), _
        New GridExCol("EmplName", False), _
        New GridExCol("WorkLocation", False), _
        New GridExCol("AppraisalType", False), _
        New GridExCol("ApprStatus", False), _
        New GridExCol("Superior", False), _
        New GridExCol("AnalL0", False), _
        New GridExCol("AnalL2", False), _
        New GridExCol("AnalL3", False), _
        New GridExCol("AnalL4", False), _
        New GridExCol("AnalL1", False), _
        New GridExCol("AnalL5", False), _
        New GridExCol("AnalL6", False), _
        New GridExCol("AnalL7", False), _
        New GridExCol("AnalL8", False), _
        New GridExCol("AnalL9", False) _
    }

    ''' <summary>The employee whose appraisals the screen lists where no query is given.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>
    ''' Lists the appraisals of the query the arguments hand over (the selection screen's Extract), else
    ''' those of the employee they name.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' With no arguments both sources stay empty, and RefreshUIPart loads the unfiltered list.
        ' _qd is set only when BO is a QD, but _emplCode takes ID in either case.
        If args IsNot Nothing Then
            If TypeOf args.BO Is BO.SQLBuilder.QD Then _qd = args.BO
            _emplCode = args.ID
        End If
    End Sub

    Private Sub EAHQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The saved layout is tried first. If loading or decorating throws, the grid is rebuilt
        ' from GridExCol_EAHQ (properties, column order, localization, decoration). A failure
        ' there is only logged, so the screen still opens with the query button hidden.
        Try
            LoadLayout()
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_EAHQ)
        Catch ex As Exception
            Try
                SetGridGlobalProperties(Me.GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, GridExCol_EAHQ)
                Localization.Localize(Me.GridEX1)
                DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_EAHQ)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        _specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' Invalidation comes before any of the three fetches, so the refreshes that Delete, Lock
        ' and UnLock trigger fetch the list again.
        EAHInfoList.InvalidateCache()

        ' Source priority: _qd first, then the employee code, and the full list only when neither
        ' is set.
        If _qd IsNot Nothing Then
            _List = EAHInfoList.GetEAHInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = EAHInfoList.GetEAHInfoListByEmpl(_emplCode)
        Else
            _List = EAHInfoList.GetEAHInfoList()
        End If

        BindBO()
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        MyBase.UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub
#Region "Methods"

    ''' <summary>
    ''' Returns the item bound to the grid's current row. With no current row, or no bound item, it
    ''' calls BusinessRuleStop with a prompt to select a row, and Nothing is returned after it.
    ''' </summary>
    Private Function GetCurrentEAHInfo() As EAHInfo
        If (Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing) Then
            Return DirectCast(DGVExtension.DataRow(Me.GridEX1.CurrentRow), EAHInfo)
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Checked rows take precedence over the current row. Three checked rows give those three
    ''' items, and no checked rows give a one-item list holding the current row. Checked rows whose
    ''' bound item is not an EAHInfo are skipped.
    ''' </summary>
    Private Function GetSelectedEAHEntries() As List(Of EAHInfo)
        Dim sel1 As List(Of EAHInfo) = New List(Of EAHInfo)

        'get collection of multi-select
        For Each dgvr As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If (dgvr IsNot Nothing AndAlso DGVExtension.DataRow(dgvr) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(dgvr) Is EAHInfo) Then
                sel1.Add(DirectCast(DGVExtension.DataRow(dgvr), EAHInfo))
            End If
        Next

        'if no collection, get row current selected 
        If sel1.Count = 0 Then
            sel1.Add(GetCurrentEAHInfo())
        End If
        Return sel1
    End Function

#End Region

    ''' <summary>
    ''' Works on the current row only and ignores checked rows. The template name is the appraisal's
    ''' AppraisalType, or "AppraisalForm_" plus the current BE code when that is empty (BE code "X1"
    ''' gives "AppraisalForm_X1"). The full EAH is loaded so its report dataset, a list of
    ''' DataTables, can be built.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)

        Dim info As EAHInfo = GetCurrentEAHInfo()
        Dim templateName As String = info.AppraisalType

        If String.IsNullOrEmpty(templateName) Then
            templateName = String.Format("AppraisalForm_{0}", Helper.Context.velvatixContext.CurrentBECode)
        End If


        Me.Cursor = Cursors.WaitCursor

        Dim ds As List(Of DataTable) = New List(Of DataTable)
        Dim eaph As EAH = BO.HR.EAH.GetEAH(info.AppraisalNo)
        ds = eaph.GetMyReportDataset

        ' Print and Report take the same path: the template name and dataset go to "DGUI" as an
        ' RD_ParamsBag.
        If cmd = "Print" OrElse cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = templateName, .Data = ds})
            Return
        End If

        If cmd = "Excel" Then
            ' The Excel and Word branches write a file from the same dataset and template, then
            ' open or download it and report the template name in a message.
            Dim temp As String = FlexelReporter.CreateReport(ds, templateName, Nothing)
            Process_Start(temp)

            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), templateName)
            Return
        End If

        If cmd = "Word" Then
            Dim temp As String = RtfReporter.CreateReport(ds, templateName, Nothing)

            DownloadGateway.Start(temp, Me)

            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), templateName)
            Return
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow
        ' Any exception from a command is shown to the user by SendMsg, and the cursor is reset
        ' after the Try. Commands not listed here go to the base class.
        Try
            Select Case cmd
                Case "Create"
                    SendCmd("EAH", EAH.NewEAH(0))

                Case "Amend"
                    ' CheckStatusBeforeEditing runs before the appraisal is handed to the "EAH"
                    ' editor.
                    Dim eaph As EAH = BO.HR.EAH.GetEAH(GetCurrentEAHInfo.AppraisalNo)
                    eaph.CheckStatusBeforeEditing()
                    SendCmd("EAH", eaph)

                Case "Delete"
                    Dim sel1 As List(Of EAHInfo) = GetSelectedEAHEntries()
                    ' Appraisals with status DONE are left out. With three selected and one of
                    ' them DONE, the confirmation lists two. Deletion happens in DialogClosed,
                    ' once a ConfirmDialog named "Delete" closes with OK.
                    Dim sel2 As List(Of EAHInfo) = sel1.Where(Function(info) info.ApprStatus <> "DONE").ToList

                    If sel2.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, sel2, Me, "Delete selected appraisals?")
                    Else
                        SendMsg("Cannot delete any entry from your selection")
                    End If

                Case "Lock"
                    Dim sel1 As List(Of EAHInfo) = GetSelectedEAHEntries()
                    ' DONE is compared ignoring case here. The dialog is named "Lock" so that
                    ' DialogClosed sends it to the lock branch, and the rows it will close ride
                    ' along in _attachedData.
                    Dim sel2 As List(Of EAHInfo) = sel1.Where(Function(info) Not info.ApprStatus.Equals("DONE", StringComparison.OrdinalIgnoreCase)).ToList

                    Dim re As String = String.Empty
                    If sel2.Count > 0 Then
                        Using ad As ApprovalDlg = New ApprovalDlg(Me)
                            ad.Name = "Lock"
                            ad._attachedData = sel2
                            AddHandler ad.FormClosing, AddressOf DialogClosed
                            ad.ShowDialog()
                        End Using
                    End If
                Case "Reset", "UnLock"
                    Dim eaph As EAH = BO.HR.EAH.GetEAH(GetCurrentEAHInfo.AppraisalNo)
                    ' Only an appraisal already DONE is reopened. For any other status the command
                    ' does nothing, and no refresh happens.
                    If eaph.ApprStatus <> "DONE" Then
                        Exit Select
                    End If
                    eaph.MarkedAsUnDone()
                    RefreshUIPart()
                Case "GenerateList"

                    Dim info As EAHInfo = GetCurrentEAHInfo()
                    Dim eaph As EAH = BO.HR.EAH.GetEAH(info.AppraisalNo)
                    eaph.CheckStatusBeforeEditing()
                    ' After the status check, an appraisal number of zero or less ends the command
                    ' without looking up a template.
                    If eaph.AppraisalNo <= 0 Then
                        Exit Select
                    End If

                    Dim frms As New BO.RFMSCRepository
                    ' The template is stored compressed in the repository under the appraisal's
                    ' AppraisalType, so it is decompressed before being parsed.
                    Dim tmpl As String = Helper.Compressor.Decompress(frms.LoadFromRepository(eaph.AppraisalType, False))

                    If String.IsNullOrEmpty(tmpl) Then
                        SendMsg("No appraisal template availabel for '{0}'", info.AppraisalType)
                        Exit Select
                    End If

                    ' If the template text is not well-formed XML, XElement.Parse throws, and the
                    ' outer Catch shows the error.
                    Dim xml As XElement = XElement.Parse(tmpl)
                    Dim lst As List(Of EAD) = eaph.BuildTopicsFromSample(xml)

                    Using pl As PreviewList = New PreviewList(lst, "EAHPreview", _
                                                              String.Format(SatResourceProxy.ResStr("Do you want to create the topics below for appraisal no {0}"), eaph.AppraisalNo))
                        pl._attachedData = lst
                        ' The appraisal number travels as a string. DialogClosed turns it back
                        ' with ToInteger and sends it with "EAD" once the topics are saved.
                        pl._attachedString = CStr(eaph.AppraisalNo)
                        AddHandler pl.FormClosing, AddressOf DialogClosed
                        pl.ShowDialog()
                    End Using

                Case "AmendDetails"
                    Dim info As EAHInfo = GetCurrentEAHInfo()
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
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' LoadLayout, SaveLayout and ResetLayout must choose the key the same way, or a layout saved
    ''' under one key would not be found on load.
    ''' </summary>
    Private Sub LoadLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.LoadLayout(Me.GridEX1, _qd.QdId)
        Else
            DGVExtension.LoadLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    Private Sub SaveLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.SaveLayout(Me.GridEX1, _qd.QdId)
        Else
            DGVExtension.SaveLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    Private Sub ResetLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.ResetLayout(Me.GridEX1, _qd.QdId)
        Else
            DGVExtension.ResetLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the type of dialog that closed; PreviewList and ConfirmDialog act only on OK.
    ''' ApprovalDlg results other than OK return at once, and an OK with any name but "Lock" goes to
    ''' the base class, as does any other sender. Errors are shown by SendMsg.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is PreviewList Then
                Dim pl As PreviewList = DirectCast(Sender, PreviewList)
                If pl.DialogResult = DialogResult.OK Then
                    Dim lst As List(Of EAD) = pl._attachedData
                    For Each ead As EAD In lst
                        ' Only topics reporting IsSavable are saved; the appraisal's topics are
                        ' then opened through "EAD".
                        If ead.IsSavable Then ead.Save()
                    Next
                    SendCmd("EAD", pl._attachedString.ToInteger)
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cf As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                If cf.Name = "Delete" AndAlso cf.DialogResult = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim attachedData As List(Of EAHInfo) = cf.GetAttachedData
                    For Each info As EAHInfo In attachedData
                        ' Each selected appraisal is deleted by number. The list is refreshed
                        ' once, after all the deletions.
                        BO.HR.EAH.DeleteEAH(info.AppraisalNo)
                    Next
                    RefreshUIPart()
                    Me.Cursor = Cursors.Arrow
                End If
            ElseIf (TypeOf Sender Is ApprovalDlg) Then
                Dim ad As ApprovalDlg = DirectCast(Sender, ApprovalDlg)
                If ad.DialogResult <> DialogResult.OK Then Return

                Select Case ad.Name
                    Case "Lock"

                        Me.Cursor = Cursors.WaitCursor
                        Dim attachedData As List(Of EAHInfo) = ad.GetAttachedData
                        Dim ss As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        ' Each appraisal is closed inside its own Try, so a failure on one does
                        ' not stop the rest. With two selected and the second failing, the message
                        ' holds one "closed" line and one error line carrying the exception text.
                        For Each info As EAHInfo In attachedData
                            Try
                                Dim eaph As EAH = BO.HR.EAH.GetEAH(info.AppraisalNo)
                                eaph.MarkedAsDone()
                                ss += String.Format(SatResourceProxy.ResStr("Appraisal# {0} has been closed .{1}"), info.AppraisalNo, Environment.NewLine)
                            Catch ex As Exception
                                ' In this format string {1} is the line break and {2} the
                                ' exception message.
                                ss += String.Format(SatResourceProxy.ResStr("Cannot process appraisal {0}: {2}.{1}"), info.AppraisalNo, Environment.NewLine, ex.Message)
                            End Try
                        Next

                        Me.Cursor = Cursors.Arrow
                        RefreshUIPart()
                        SendMsg(ss)

                    Case Else
                        MyBase.DialogClosed(Sender, e)

                End Select

            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As System.Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
