' Runs the contract maintenance screen. It binds a CTR business object to the form, routes toolbar
' commands to print, export, payment-plan, transaction and status actions, and locks the contract
' around editing. Loading, creating, copying, deleting and existence checks all use the trimmed
' text of the contract id box. Loading, creating, copying and saving then rebind CTRBindingSource
' to the new object. The _CTR property is a typed view over the base class's shared _obj field, so
' every method here reads and writes that same object.
Imports System.ComponentModel
Imports velvatix.BO
Imports velvatix.BO.RE
Imports velvatix.Helper
Imports velvatix.Parts
Imports velvatix.BO.TSK
Imports Gizmox.WebGUI.Forms

Namespace RE
Partial Public Class CTRUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return CType(SatResourceProxy.ResImg("Contract", Nothing), Gizmox.WebGUI.Common.Resources.ResourceHandle)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("CTR")
        End Get
    End Property

    ''' <summary>
    ''' UIReset runs after binding and releases any lock on the current contract before the
    ''' navigator, action bar and labels are set up.
    ''' </summary>
    Private Sub CTRUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        BindBO()
        UIReset()
        CTRNavigator.SelectedItem = navGeneral
        MyBase.ActionBar1.SpecCmd2 = "Print"
        MyBase.ActionBar1.MakeupMyButtons()
        DecorateLabels()
    End Sub

    ''' <summary>
    ''' Replaces the captions of the ten extended-description labels with site-defined texts from
    ''' RELAB.GetLBL. The indexes are shifted by one: CtrExtDesc0 goes to ExtDesc01Label and
    ''' CtrExtDesc9 goes to ExtDesc10Label. A null or empty text keeps the label's existing caption.
    ''' </summary>
    Private Sub DecorateLabels()
        Dim lFT As RELAB = RELAB.GetLBL()
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc0) Then
            ExtDesc01Label.Text = lFT.CtrExtDesc0
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc1) Then
            ExtDesc02Label.Text = lFT.CtrExtDesc1
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc2) Then
            ExtDesc03Label.Text = lFT.CtrExtDesc2
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc3) Then
            ExtDesc04Label.Text = lFT.CtrExtDesc3
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc4) Then
            ExtDesc05Label.Text = lFT.CtrExtDesc4
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc5) Then
            ExtDesc06Label.Text = lFT.CtrExtDesc5
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc6) Then
            ExtDesc07Label.Text = lFT.CtrExtDesc6
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc7) Then
            ExtDesc08Label.Text = lFT.CtrExtDesc7
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc8) Then
            ExtDesc09Label.Text = lFT.CtrExtDesc8
        End If
        If Not String.IsNullOrEmpty(lFT.CtrExtDesc9) Then
            ExtDesc10Label.Text = lFT.CtrExtDesc9
        End If
    End Sub

    ''' <summary>
    ''' The tag is read before the action runs. In DataAccept state, Complete is called only when
    ''' SaveCTR returns True, so a failed save reports its error and stays on the form. Any other
    ''' state executes the tagged action directly.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim lTag As Object = Me.WP.Tag
        If _state = State.DataAccept Then
            If SaveCTR() Then
                Me.Complete(lTag)
            End If
        Else
            Me.Execute(lTag)
        End If
    End Sub

    ''' <summary>
    ''' Only commands that add, remove or change contracts clear the cached contract list. Print and
    ''' export commands keep the cache.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            CTRInfoList.InvalidateCache()
        End If
    End Sub

    ''' <summary>
    ''' Commands that need a stored contract first call BOExists, which checks the id typed in the
    ''' box rather than the loaded object. When that contract does not exist, the command quietly
    ''' does nothing. Any exception becomes a message, and the cursor is reset afterwards because
    ''' the output helpers set a wait cursor.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Print", "Word"
                    If Not BOExists() Then
                        Exit Select
                    End If
                    WordOutput(cmd, _CTR.ContrTemplate)

                Case "ExcelF"
                    If Not BOExists() Then
                        Exit Select
                    End If
                    FlexcelOutput(cmd, _CTR.ContrTemplate)

                ' The template depends on how many CTRLST layouts exist. With none, the full type
                ' name of CTR is used as the code. With one, its code is used. With two or more, a
                ' selector opens and no output is produced in this call.
                Case "Report", "Excel"
                    Dim lReportInfoList As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("CTRLST")
                    Dim lRdCode As String = String.Empty
                    If lReportInfoList.Count = 0 Then
                        lRdCode = GetType(CTR).ToString
                    ElseIf lReportInfoList.Count = 1 Then
                        lRdCode = lReportInfoList(0).Code
                    Else
                        ValueSelector.SelectValue(lReportInfoList, Me, SatResourceProxy.ResStr("Select report template for contract list from the list below"), cmd, Nothing, Nothing, "")
                        Exit Select
                    End If
                    Me.FlexcelOutput(cmd, lRdCode)

                Case "ClearDown"
                    ' This clears locks by class name, so it releases every lock recorded for the
                    ' CTR type, not only this contract's.
                    LOCK.UnLockClass(_CTR.GetType.ToString)

                Case "PaymentPlan"
                    If Not BOExists() Then
                        Exit Select
                    End If
                    ' The contract info is reloaded by id, and both state-machine checks run
                    ' before CreatePaymentPlan. If any step throws, the rest is skipped and the
                    ' Catch reports the error. The new ARJ goes to the ARJE command, and the part
                    ' is refreshed.
                    Dim lCTRInfo As CTRInfo = CTRInfoList.GetCTRInfo(_CTR.ContractId)
                    CTRStateMachine.CheckIfPaymentPosted(lCTRInfo)
                    CTRStateMachine.CheckIfCanGenerateARJ(lCTRInfo)
                    Dim lARJ As ARJ = lCTRInfo.CreatePaymentPlan()
                    SendCmd("ARJE", lARJ)
                    RefreshUIPart()

                Case "Transactions"
                    If Not BOExists() Then
                        Exit Select
                    End If
                    SendCmd("ARQSHEET", _CTR.ContractId)
                Case "Suspend"
                    If Not BOExists() Then
                        Exit Select
                    End If
                    ' Suspend and Recall only open a confirmation with the command name as key.
                    ' Recall is offered only when the contract's status is Suspended.
                    ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr("Suspend contract# {0}?"), _CTR.ContractId)
                Case "Recall"
                    If Not BOExists() OrElse _CTR.ContrStatus <> CTRStatus.Suspended Then Exit Select
                    ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr("Recall Suspended contract# {0}?"), _CTR.ContractId)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Print and Report send the data to the DGUI command in an RD_ParamsBag. ExcelF and Excel
    ''' build a Flexcel file and open it. Print and ExcelF use the single contract's dataset, while
    ''' Report and Excel use the whole contract list. An empty template stops with a message before
    ''' the cursor changes.
    ''' </summary>
    Private Sub FlexcelOutput(cmd As String, pTemplate As String)
        Dim lTemplate As String = pTemplate
        If String.IsNullOrEmpty(lTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim lDatas As New List(Of DataTable)
        If cmd = "Print" Then
            lDatas = _CTR.GetMyReportDataset(True)
            SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = lTemplate, .Data = lDatas})
        ElseIf cmd = "Report" Then
            lDatas = CTRInfoList.GetMyReportDataset
            SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = lTemplate, .Data = lDatas})
        ElseIf cmd = "ExcelF" Then
            lDatas = _CTR.GetMyReportDataset(True)
            Dim lFileName As String = FlexelReporter.CreateReport(lDatas, lTemplate, Nothing)
            Process_Start(lFileName)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), lTemplate)
        ElseIf cmd = "Excel" Then
            lDatas = CTRInfoList.GetMyReportDataset
            Dim lFileName As String = FlexelReporter.CreateReport(lDatas, lTemplate, Nothing)
            Process_Start(lFileName)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), lTemplate)
        End If

    End Sub

    ''' <summary>
    ''' Always uses the single contract's dataset. The RTF file is handed to DownloadGateway, so the
    ''' user receives it as a download.
    ''' </summary>
    Private Sub WordOutput(cmd As String, pTemplate As String)
        Dim lTemplate As String = pTemplate
        If String.IsNullOrEmpty(lTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim lDatas As New List(Of DataTable)
        lDatas = _CTR.GetMyReportDataset(True)
        Dim lFileName As String = RtfReporter.CreateReport(lDatas, lTemplate, Nothing)
        DownloadGateway.Start(lFileName, Me)
        SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), lTemplate)
    End Sub

    Protected Overrides Sub UIReset()
        ' Releases the lock taken in UIAmend before the base reset.
        LOCK.UnLock(_CTR)
        MyBase.UIReset()
    End Sub

    ''' <summary>
    ''' If locking fails, the lock holder's name returned by LockObject is passed to
    ''' BusinessRuleStop. After the base amend, the five key fields are editable only while the
    ''' state machine allows it and read-only otherwise. The other fields follow the base class
    ''' behaviour.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        Dim lLockedBy As String = String.Empty
        If Not LOCK.LockObject(_CTR, lLockedBy) Then
            ExceptionThower.BusinessRuleStop("Contract# {0} is locked for editing by {1}", _CTR.ContractId, lLockedBy)
        End If
        MyBase.UIAmend()
        If CTRStateMachine.IsEditable(_CTR) Then
            AmountKryptonTextBox.ToEditMode()
            ClientIdKryptonTextBox.ToEditMode()
            PropertyIdKryptonTextBox.ToEditMode()
            PaymtTermsKryptonTextBox.ToEditMode()
            ConvCodeKryptonTextBox.ToEditMode()
        Else
            AmountKryptonTextBox.ReadOnlyMode()
            ClientIdKryptonTextBox.ReadOnlyMode()
            PropertyIdKryptonTextBox.ReadOnlyMode()
            PaymtTermsKryptonTextBox.ReadOnlyMode()
            ConvCodeKryptonTextBox.ReadOnlyMode()
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' This can disagree with the loaded _CTR when the user has retyped the id.
        Return CTR.Exists(ContractIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the id currently typed in the box. It replaces the bound object and
            ' goes straight into amend mode, which locks the copy.
            Dim lBO As CTR = _CTR.CloneCTR(ContractIdKryptonTextBox.Text.Trim)
            _CTR = lBO
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim lSaved As Boolean = False
        Try
            ' Returns True only when NewCTR did not throw. BindBO is skipped on failure, so the
            ' form keeps its previous object.
            _CTR = CTR.NewCTR(ContractIdKryptonTextBox.Text.Trim)
            lSaved = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return lSaved
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim lSaved As Boolean = False
        Try
            ' Same pattern as NewBO: a failed fetch leaves the old object bound and returns False.
            _CTR = CTR.GetCTR(ContractIdKryptonTextBox.Text.Trim)
            lSaved = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return lSaved
    End Function
    ''' <summary>
    ''' Deletes by the typed id and does not rebind, so _CTR still holds the deleted object
    ''' afterwards.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim lSaved As Boolean = False
        Try
            CTR.DeleteCTR(ContractIdKryptonTextBox.Text.Trim)
            lSaved = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return lSaved
    End Function

    ''' <summary>
    ''' The cast throws if _obj holds an object of a different type.
    ''' </summary>
    Private Property _CTR As CTR
        Get
            Return CType(_obj, CTR)
        End Get
        Set(value As CTR)
            _obj = value
        End Set
    End Property

    Private Function SaveCTR() As Boolean
        Dim lSaved As Boolean = False
        Try
            ' ApplyEdit commits the pending edit before saving. The object returned by Save
            ' replaces _CTR and is rebound, so the form shows the saved state. Any failure returns
            ' False, which keeps CommitCommand from completing.
            _CTR.ApplyEdit()
            _CTR = _CTR.Save()
            lSaved = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return lSaved
    End Function

    Protected Overrides Sub BindBO()
        CTRBindingSource.DataSource = _CTR
    End Sub
    Protected Overrides Sub FocusFirstKey()
        ContractIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        TitleKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _CTR.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return CTRInfoList.GetMyReportDataset
    End Function


    Protected Overrides Sub TransferIn()
        Try
            ' Opens the transfer-in dialog keyed on the ContractId column, with a blank CTR as the
            ' row template.
            Dim lTRW As New TIDL(Of CTR)("ContractId", CTR.BlankCTR, SatResourceProxy.ResStr("TransferInPrompt"))
            lTRW.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    ''' <summary>
    ''' When the user enters the client id or notes box during the PartContent stage, the tab page
    ''' holding that control is brought to the front.
    ''' </summary>
    Private Sub KryptonTextBox_Enter(sender As Object, e As EventArgs) Handles ClientIdKryptonTextBox.Enter, NotesKryptonTextBox.Enter
        If _uiStage = PartStages.PartContent Then
            TabControlExtension.ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
        End If
    End Sub

    ''' <summary>
    ''' Maps contract status to an indicator colour: Pending is red, Active is yellow, PastDeposit
    ''' is blue and Completed is green. Any other status, including an empty one, shows white.
    ''' </summary>
    Protected Overrides Function GetImage_ByStatus(pStatus As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Select Case pStatus
            Case CTRStatus.Pending
                Return MyBase.GetImage_ByStatus("Red")
            Case CTRStatus.Active
                Return MyBase.GetImage_ByStatus("Yellow")
            Case CTRStatus.PastDeposit
                Return MyBase.GetImage_ByStatus("Blue")
            Case CTRStatus.Completed
                Return MyBase.GetImage_ByStatus("Green")
            Case Else
                Return MyBase.GetImage_ByStatus("White")
        End Select
    End Function
End Class
End Namespace
