' Implements the commands, persistence and dialog results of the contract screen for `ELC`
' objects. `RouteCommand` dispatches action-bar commands. Several commands only open a dialog
' (approval, confirm, value selector), and `DialogClosed` finishes the work when that dialog
' returns OK. `_ELC` (the current contract) and `_emp` (the selected employee) are shared state:
' each load, create, copy or save method replaces `_ELC` and then calls `BindBO`, which keeps the
' binding source, the employee label and the Release/NewRevision buttons in step. Report output
' goes through `FlexcelOutput`, which uses the contract type as the template or lets the user pick
' a CTR layout.
Imports velvatix.BO
Imports velvatix.BO.HR
Imports Csla
Imports velvatix.BO.Shredder
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms
Imports Parts

Namespace HR
Partial Public Class ELCUI
    Inherits UIGenPart

    ''' <summary>
    ''' Any exception from a branch is reported through `SendMsg` instead of propagating, and the
    ''' cursor is reset to the arrow after the `Try`, whether the branch succeeded, failed or left
    ''' early.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Delete"
                    ' `BOExists` checks the number typed in the key box, so `Exit Try` skips the
                    ' command when no stored contract has that number.
                    If Not BOExists() Then Exit Try
                    ' The status check runs before the base delete handling; if it throws, the
                    ' `Catch` reports the error and the delete never reaches the base class.
                    _ELC.CheckStatusBeforeEditing()
                    MyBase.RouteCommand(cmd)
                Case "Lock"
                    If Not BOExists() Then Exit Try
                    _ELC.SwitchSuspend()
                    RefreshUIPart()
                Case "Release"
                    If Not BOExists() Then Exit Try
                    ' This only opens the approval dialog with prefilled notes (user code, version
                    ' and today's date as dd/MM/yy); the actual `Approve` call happens in
                    ' `DialogClosed` when the dialog returns OK.
                    If Not _ELC.IsReleased Then
                        Using aprv As New ApprovalDlg(Me)
                            aprv.NotesTextBox.Text = String.Format(velvatix.Helper.SatResourceProxy.ResStr("{2} released ver.{0}_{1}"), _ELC.Version, String.Format("{0:dd/MM/yy}", Today), velvatixContext.CurrentUserCode)
                            aprv.ShowDialog()
                        End Using
                    Else
                        SendMsg("Contract {0}_{1} has been released.", _ELC.CtrNo, _ELC.Version)
                    End If
                Case "NewRevision"
                    ' Both prompts use the dialog name "NewRevision", so `DialogClosed` creates
                    ' the revision the same way either way; only the wording differs.
                    If Not _ELC.IsReleased Then
                        ConfirmDialog.Confirm1("NewRevision", Nothing, Me, SatResourceProxy.ResStr("This contract has not been released yet. Do you still want to create a new revision?"))
                    Else
                        ConfirmDialog.Confirm1("NewRevision", Nothing, Me, SatResourceProxy.ResStr("Do you want to backup the current contract and create a new revision?"))
                    End If
                Case "Print", "ExcelF", "Word"
                    If Not BOExists() Then Exit Try
                    ' The contract type is passed as the template name; an empty type makes
                    ' `FlexcelOutput` offer a list to pick from.
                    FlexcelOutput(cmd, _ELC.CtrType)

                Case Me.miniEmployee.Name, "Select"
                    ' The permission key is the part's `SecurityKey` plus ".ViewOtherEmployee";
                    ' without it the employee selector is never shown.
                    If Not Permission.isPermited(String.Format("{0}.ViewOtherEmployee", Me.SecurityKey)) Then
                        Me.SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                        Exit Try
                    End If
                    ' The selector is named "EMP", which is the name `DialogClosed` matches to
                    ' apply the chosen employee.
                    ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"))


                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' An empty template only reports a message. Otherwise "Print" opens the DGUI popup with the
    ''' template code and data, "ExcelF" builds a file and starts it, and "Word" builds an RTF file
    ''' and hands it to the download gateway.
    ''' </summary>
    Private Sub FlexcelOutput_Confirmed(ByVal cmd As String, ByVal pTemplate As String)
        Select Case pTemplate
            Case ""
                SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Case Else
                Me.Cursor = Cursors.WaitCursor
                Dim dtSourceList As New List(Of DataTable)
                ' The data comes from the current contract's own report dataset, not from this
                ' part's `GetMyReportDataset`, which lists an employee's contracts.
                dtSourceList = _ELC.GetMyReportDataset()
                If cmd = "Print" Then
                    PopUp("DGUI", New RD_ParamsBag() With {.RdCode = pTemplate, .Data = dtSourceList})
                ElseIf cmd = "ExcelF" Then
                    Dim savedFile As String = FlexelReporter.CreateReport(dtSourceList, pTemplate)
                    Process_Start(savedFile)
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), pTemplate)
                ElseIf cmd = "Word" Then
                    Dim savedFile As String = RtfReporter.CreateReport(dtSourceList, pTemplate)
                    DownloadGateway.Start(savedFile, Me)
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), pTemplate)
                End If
        End Select
    End Sub

    Private Sub FlexcelOutput(ByVal cmd As String, ByVal pTemplate As String)
        Select Case pTemplate
            Case ""
                ' The selector name carries the command as a suffix (for example
                ' "ReportLayout_Word"), so `DialogClosed` can recover which output to build from
                ' the picked template.
                Dim list = RDInfoList.GetRDInfoList.Where(AddressOf isCTR).ToList
                ValueSelector.SelectValue(list, Me, "Select template from the list. Recommend to assign template to the Contract Type.", "ReportLayout_" & cmd)
            Case Else
                FlexcelOutput_Confirmed(cmd, pTemplate)
        End Select
    End Sub

    ''' <summary>
    ''' Filter used for the template picker: it keeps only layouts whose `LayoutType` is "CTR".
    ''' </summary>
    Private Shared Function isCTR(ByVal info As RDInfo) As Boolean
        Return info.LayoutType = "CTR"
    End Function

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.HR.ELC.Exists(Me.CtrNoKryptonTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' The clone takes the number currently in the key box, and `UIAmend` then puts the copy
    ''' straight into editing before it is saved.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            _ELC = _ELC.CloneELC(Me.CtrNoKryptonTextBox.Text.Trim())
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False after reporting the error if creation fails; an employee chosen earlier is
    ''' copied into the new contract.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim result = False
        Try
            _ELC = ELC.NewELC(Me.CtrNoKryptonTextBox.Text.Trim())
            If _emp IsNot Nothing Then _ELC.EmplCode = _emp.EmplCode
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result = False
        Try
            _ELC = ELC.GetELC(Me.CtrNoKryptonTextBox.Text.Trim())
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Deletes by the number in the key box; `_ELC` itself is left as it was.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim result = False
        Try
            velvatix.BO.HR.ELC.DeleteELC(Me.CtrNoKryptonTextBox.Text.Trim())
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' `ApplyEdit` commits the pending edit level before saving; `Save` returns a new object, which
    ''' is why `_ELC` is reassigned and rebound.
    ''' </summary>
    Private Function SaveELC() As Boolean
        Dim result = False
        Try
            _ELC.ApplyEdit()
            _ELC = _ELC.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Exactly one of NewRevision and Release is enabled: NewRevision only for a released contract,
    ''' Release only for an unreleased one.
    ''' </summary>
    Protected Overrides Sub BindBO()
        ELCBindingSource.DataSource = _ELC
        UpdateEmp()
        If _ELC.IsReleased Then
            Me.ActionBar1.EnableCommand("NewRevision")
            Me.ActionBar1.DisableCommand("Release")
        Else
            Me.ActionBar1.DisableCommand("NewRevision")
            Me.ActionBar1.EnableCommand("Release")
        End If
    End Sub

    Private Sub UpdateEmp()
        If (_emp Is Nothing) OrElse String.IsNullOrEmpty(_emp.EmplCode) Then _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_emp.EmplCode)
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' The label format is "First Mid Last-(Code)", for example "A B C-(E01)"; an employee
            ' with an empty code shows the "ALL" text instead.
            Me.miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            Me.miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.CtrNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ELC.CancelEdit()
    End Sub

    ''' <summary>
    ''' The employee's contract list is turned into a single `DataTable`, with `OverwriteChanges` as
    ''' the load option.
    ''' </summary>
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim source As IList = myQueryList()
        Dim shredder = New ObjectShredder(Of velvatix.BO.HR.ELCInfo)()
        Dim dtSourceList As New List(Of DataTable)
        dtSourceList.Add(shredder.Shred(CType(source, IEnumerable(Of velvatix.BO.HR.ELCInfo)), Nothing, LoadOption.OverwriteChanges))
        Return dtSourceList
    End Function

    ''' <summary>
    ''' When no employee is selected, or the "ShowAll" path has set an empty one, the list falls
    ''' back to the employee code of the current context.
    ''' </summary>
    Protected Overrides Function myQueryList() As IList
        If (_emp IsNot Nothing) AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return velvatix.BO.HR.ELCInfoList.GetELCInfoListByEmpl(_emp.EmplCode)
        Else
            Return velvatix.BO.HR.ELCInfoList.GetELCInfoListByEmpl(velvatixContext.EmplCode)
        End If
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog is keyed on the "CtrNo" field and is given a blank `ELC` as its
            ' template.
            Dim oTIDL = New TIDL(Of velvatix.BO.HR.ELC)("CtrNo", ELC.BlankELC, SatResourceProxy.ResStr("TransferInPrompt"))
            oTIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two characters move between the pages of `ELCNavigator`; every other key goes to the base
    ''' handler.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case ChrW(33)
                TabControlExtension.SelectPreviousPage(ELCNavigator, True)
            Case ChrW(34)
                TabControlExtension.SelectNextPage(ELCNavigator, True)
            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Only in the amend stage does entering one of these fields bring the tab page that contains
    ''' it into view.
    ''' </summary>
    Private Sub MarketKryptonTextBox_Enter(sender As Object, e As EventArgs) Handles ElcValue01KryptonTextBox.Enter, IssuedDateKryptonTextBox.Enter
        If Me._uiStage = PartStages.amend Then
            TabControlExtension.ShowPageContainsControl(sender)
        End If
    End Sub

    ''' <summary>
    ''' Results are routed by the type of the sender. For value selectors, confirm dialogs and
    ''' approval dialogs, a non-OK result simply falls through and is not passed to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim vs = CType(Sender, ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case vs.Name
                        Case "EMP"
                            Dim code = vs.Code
                            ' An empty code from the employee selector asks whether to show all
                            ' employees instead of picking one.
                            If Not String.IsNullOrEmpty(code) Then
                                ' The employee info is fetched again only when the chosen code
                                ' differs from the current one.
                                If _emp Is Nothing Then
                                    _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(code)
                                ElseIf Not _emp.EmplCode.Equals(code) Then
                                    _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(code)
                                End If

                                UpdateEmp()
                            Else
                                ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show CV for all employees ?"))
                            End If
                        Case Else
                            If vs.Name.StartsWith("ReportLayout_") Then
                                Dim pTemplate = vs.Code
                                ' Strips the "ReportLayout_" prefix to get back the command that
                                ' opened this picker.
                                FlexcelOutput_Confirmed(vs.Name.Replace("ReportLayout_", String.Empty), pTemplate)
                            Else
                                MyBase.DialogClosed(Sender, e)
                            End If
                    End Select
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim cm = CType(Sender, ConfirmDialog)
                If cm.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case cm.Name
                        Case "ShowAll"
                            ' An empty employee makes `UpdateEmp` show "ALL" and makes
                            ' `myQueryList` use the context employee.
                            _emp = velvatix.BO.HR.EMPInfo.EmptyEMPInfo("")
                            UpdateEmp()
                        Case "NewRevision"
                            ' After creating the version, `GetBO` reloads by the number in the key
                            ' box, so the form shows the new revision before the message reports
                            ' its version.
                            Dim contractNoVersion = _ELC.NewVersion()
                            GetBO()
                            UIReset()
                            SendMsg(SatResourceProxy.ResStr("New revision# {0} of contract {1} has been created"), _ELC.Version, _ELC.CtrNo)
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ApprovalDlg Then
                Dim aprv = CType(Sender, ApprovalDlg)
                If aprv.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Approval uses the notes as edited in the dialog, and the contract is
                    ' reloaded afterwards so `BindBO` updates the Release/NewRevision buttons.
                    If _ELC IsNot Nothing Then _ELC.Approve(aprv.NotesTextBox.Text)
                    GetBO()
                    Exit Sub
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
