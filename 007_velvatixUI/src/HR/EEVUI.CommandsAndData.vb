' Drives commands and the record lifecycle for an editor whose records are keyed by the text in
' LineNoKryptonTextBox and always belong to a selected employee held in _emp. Commands and data
' operations that need an employee call checkCurrentEmployee first; it raises a business-rule
' stop, which the surrounding Try blocks turn into a message. Choosing an employee opens a
' ValueSelector, and DialogClosed handles the answer by loading the employee, refreshing the
' header through UpdateEmp and, for Create, routing the command again. BindBO is the common step
' after any load, copy or save: it binds the record, resyncs _emp from it and redecorates the
' form.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Namespace HR
Partial Public Class EEVUI
    Inherits velvatix.UI.UIGenPart

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                ' Navigation is refused when no employee is chosen, because the stop thrown by
                ' checkCurrentEmployee lands in the Catch below before the base class moves.
                Case "Next", "Previous", "Last", "First"
                    checkCurrentEmployee()
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    ' _currentEmp is set only by UpdateEmp, so an employee that has not yet been
                    ' shown in the header still triggers the selector. The command string is
                    ' handed to the selector so that DialogClosed can recognise "Create" by the
                    ' selector's Name.
                    If _emp Is Nothing OrElse String.IsNullOrEmpty(_currentEmp) Then
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), cmd, Nothing, Nothing, "")
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case "Delete"
                    ' Delete happens only for a record saved under the current LineNo.
                    ' CheckStatusBeforeEditing can throw, which cancels the delete before the base
                    ' class acts.
                    If BOExists() Then
                        _EEV.CheckStatusBeforeEditing()
                        MyBase.RouteCommand(cmd)
                    End If

                Case "Print", "ExcelF", "Word"
                    If BOExists() Then
                        ' The record's EventType serves as the report template name.
                        FlexcelOutput(cmd, _EEV.EventType)
                    End If
                Case Me.miniEmployee.Name, "Select"
                    ' The permission key is SecurityKey plus ".ViewOtherEmployee". For example, a
                    ' key of "HR.EEV" checks "HR.EEV.ViewOtherEmployee".
                    If velvatix.UsrMan.Permission.isPermited(String.Format("{0}.ViewOtherEmployee", Me.SecurityKey)) = False Then
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                    Else
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), cmd, Nothing, Nothing, "")
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' This runs after the Catch as well, so the wait cursor set by FlexcelOutput is cleared
        ' even when output fails.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub FlexcelOutput(ByVal cmd As String, ByVal pTemplate As String)
        Dim rdName As String = pTemplate
        Select Case rdName
            ' An empty template ends the call before the wait cursor is set, so the cursor never
            ' stays stuck.
            Case ""
                Me.SendMsg(SatResourceProxy.ResStr("Event Type (report template) is not defined"))
                Exit Sub
            Case Else
        End Select
        Me.Cursor = Cursors.WaitCursor
        Dim al As New List(Of DataTable)
        al = _EEV.GetMyReportDataset
        If cmd = "Print" Then
            ' Print hands the template code and the tables to the "DGUI" command instead of
            ' writing a file here.
            Me.SendCmd("DGUI", New UI.RD_ParamsBag With {.RdCode = rdName, .Data = al})
        Else
            If cmd = "ExcelF" Then
                ' The Excel file is opened with Process_Start, while the Word file below goes
                ' through DownloadGateway. In both messages rdName fills the {0} placeholders.
                Dim fileName As String = velvatix.BO.FlexelReporter.CreateReport(al, rdName, Nothing)
                Process_Start(fileName)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rdName)
            ElseIf cmd = "Word" Then
                Dim fileName As String = velvatix.BO.RtfReporter.CreateReport(al, rdName, Nothing)
                DownloadGateway.Start(fileName, Me)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), rdName)
            End If
        End If
    End Sub

    Protected Overrides Sub UIDefineCriteria()
        checkCurrentEmployee()
        MyBase.UIDefineCriteria()
    End Sub


    Protected Overrides Sub UIAmend()
        ' Only a record that is already saved gets the status check, so a new record can always be
        ' amended.
        If BOExists() Then
            _EEV.CheckStatusBeforeEditing()
        End If
        MyBase.UIAmend()
    End Sub

    Private Sub checkCurrentEmployee()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            ExceptionThower.BusinessRuleStop("Please select an employee first. (Command S)")
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence depends only on the trimmed LineNo text, so it follows whatever the form shows
        ' at the moment.
        Return velvatix.BO.HR.EEV.Exists(Me.LineNoKryptonTextBox.Text.Trim)
    End Function


    Protected Overrides Sub Copy()

        Try
            checkCurrentEmployee()
            ' The clone is bound before UIAmend so that the form, and the LineNo text that
            ' BOExists reads, already show the copy when edit mode starts.
            _EEV = _EEV.CloneEEV(0)
            BindBO()
            UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim success As Boolean = False
        ' This check sits outside the Try, so its stop goes to the caller rather than to SendMsg
        ' here.
        checkCurrentEmployee()
        Try
            _EEV = velvatix.BO.HR.EEV.NewEEV(0)
            If Not _emp Is Nothing Then
                ' A new record takes the code of the employee currently chosen.
                _EEV.EmplCode = _emp.EmplCode
            End If
            success = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False
        Try
            checkCurrentEmployee()
            _EEV = velvatix.BO.HR.EEV.GetEEV(Me.LineNoKryptonTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim success As Boolean = False
        Try
            checkCurrentEmployee()
            velvatix.BO.HR.EEV.DeleteEEV(Me.LineNoKryptonTextBox.Text.Trim)
            success = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return success
    End Function

    Private Function SaveEEV() As Boolean
        Dim success As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save. Save returns the object to keep, so the
            ' field is replaced and then bound again.
            Me._EEV.ApplyEdit()
            Me._EEV = Me._EEV.Save()
            success = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Sub BindBO()
        Me.EEVBindingSource.DataSource = _EEV
        ' Reloading the employee from the record means that navigating to a record of another
        ' employee also switches the header.
        If Not String.IsNullOrEmpty(_EEV.EmplCode) Then
            Me._emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_EEV.EmplCode)
        End If
        UpdateEmp()
        DecorateForm()
    End Sub

    Private Sub UpdateEmp()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            Me.miniEmployee.Text = SatResourceProxy.ResStr("Click here to select an employee")
            _currentEmp = String.Empty
        Else
            ' The header and navigation are refreshed only when the employee code differs from the
            ' cached _currentEmp, which avoids redundant redraws.
            If _emp.EmplCode <> _currentEmp Then
                Me.miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
                _currentEmp = _emp.EmplCode
                ShowNavigation()
                Me.Update()
            End If
        End If
    End Sub


    Protected Overrides Sub FocusFirstKey()
        Me.EventTypeKryptonTextBox.Focus()
    End Sub


    Protected Overrides Sub FocusDataFields()
        Me.EventTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _EEV.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' All of the employee's records are flattened into one DataTable, and that table is the
        ' only entry in the list.
        Dim reportData As System.Collections.IList = myQueryList()
        Dim shredder As New velvatix.BO.ObjectShredder(Of velvatix.BO.HR.EEVInfo)
        Dim rd As New System.Collections.Generic.List(Of System.Data.DataTable)
        rd.Add(shredder.Shred(reportData, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return rd
    End Function

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' With no employee chosen, the employee from the session context is used and is kept in
        ' _emp for later commands.
        If Not _emp Is Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return velvatix.BO.HR.EEVInfoList.GetEEVInfoListByEmpl(_emp.EmplCode)
        Else
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(Helper.Context.velvatixContext.EmplCode)
            Return velvatix.BO.HR.EEVInfoList.GetEEVInfoListByEmpl(_emp.Code)
        End If
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Line is unique to this table
            Dim tid As New TIDL(Of velvatix.BO.HR.EEV)("LineNo", velvatix.BO.HR.EEV.BlankEEV, SatResourceProxy.ResStr("TransferInPrompt"))
            ' LineNo is numbered automatically, with both the start and the seed set to -1.
            tid._autoIndexColumn = "LineNo"
            tid._start = -1
            tid._seed = -1
            tid.ShowDialog()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is redecorated on each queued text change of the event type.
    ''' </summary>
    Private Sub EventTypeKryptonTextBox_Validated(sender As Object, e As System.EventArgs) Handles EventTypeKryptonTextBox.TextChangedQueued
        DecorateForm()
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If (Not Sender Is Nothing) AndAlso TypeOf Sender Is ValueSelector Then
            Dim UC As ValueSelector = DirectCast(Sender, ValueSelector)
            If UC.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                Select Case UC.Name
                    Case "Create", "Select", Me.miniEmployee.Name
                        ' For Create, routing the command again now finds _currentEmp set and
                        ' continues into the base create.
                        _emp = BO.HR.EMPInfoList.GetEMPInfo(UC.Code)
                        UpdateEmp()
                        If UC.Name = "Create" Then
                            RouteCommand("Create")
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                ' Any selector dialog closed without OK shows this prompt, whatever its Name.
                Me.SendMsg(SatResourceProxy.ResStr("Please select an employee first"))
            End If
        Else
            ' Other dialogs go to the base handler.
            MyBase.DialogClosed(Sender, e)
        End If
    End Sub
End Class
End Namespace
