' Code-behind for a sales-order detail screen. It keeps the loaded order header (_SOH) and the
' current detail line (_SOD) in step, exports and imports detail lines, blocks edits on locked
' orders, picks status images, shows item stock figures, and acts on closed dialogs. When a
' ValueSelector named "Select" closes with OK, DialogClosed loads the chosen header and calls
' UpdateOrder, which rebinds the form. myQueryList then supplies that order's lines. TransferOut
' switches the SmartDate default format only for the duration of the export.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper

Namespace SO

Partial Public Class SODUI

    ''' <summary>
    ''' With a header loaded, this rebinds the caption, status image, binding source and customer
    ''' name. Without one, it resets the caption and still calls GoFirst, so the detail view
    ''' repositions in both branches.
    ''' </summary>
    Private Sub UpdateOrder()
        If Not _SOH Is Nothing AndAlso Not String.IsNullOrEmpty(_SOH.TransRef) Then
            miniSOH.Text = String.Format(velvatix.Helper.SatResourceProxy.ResStr("Order#:{0}-({1})"), _SOH.OrderNo, _SOH.TransCode)
            miniSOH.Image() = GetImage_ByStatus(_SOH.Status)
            SOHInfoBindingSource.DataSource = _SOH
            labCustName.Text = _SOH.GetCLInfo.Description

            If Not _SOD.TransRef.Equals(_SOH.TransRef) Then
                GoFirst() ' only call when transaction is change
            End If
            ShowNavigation()
            DecorateForm()
        Else
            miniSOH.Text = velvatix.Helper.SatResourceProxy.ResStr("Select a Sales Order")
            GoFirst()
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        ItemCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ItemCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _SOD.CancelEdit()
    End Sub

    ''' <summary>
    ''' Returns Nothing when no order is selected, which leaves the list empty rather than raising
    ''' an error. Otherwise it returns all detail lines sharing the header's TransRef.
    ''' </summary>
    Protected Overrides Function myQueryList() As System.Collections.IList
        If Not _SOH Is Nothing AndAlso Not String.IsNullOrEmpty(_SOH.TransRef) Then
            Return velvatix.BO.SO.SODInfoList.GetSODInfoList_ByRef(_SOH.TransRef)
        End If
        Return Nothing
    End Function

    Protected Overrides Sub TransferOut()
        ' Captures the current date format so the Finally block can restore it even if the export
        ' throws. During the export, dates are written as yyyy-MM-dd.
        Dim fmt_str As String = velvatix.Helper.Context.velvatixContext.FormatStr_Date
        Try
            SmartDate.SetDefaultFormatString("yyyy-MM-dd")
            ' If the current line belongs to an order, only that TransRef is exported, with an
            ' empty upper bound. Otherwise the TODL dialog supplies a code range and a file name.
            If Not _SOD Is Nothing AndAlso Not String.IsNullOrEmpty(_SOD.TransRef) Then
                Dim sFileName As String = AskSaveAsFileName("Enter export file name")

                If Not String.IsNullOrEmpty(sFileName) Then
                    ' iCount is the value TransferOut returns, and it is reported together with
                    ' the file name through the Result_Transfer_Out resource format.
                    Dim iCount As Integer = velvatix.BO.SO.SODInfoList.TransferOut(_SOD.TransRef, String.Empty, sFileName)
                    SendMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Result_Transfer_Out"), iCount, sFileName))
                End If
            Else
                Using dlg As New TODL(velvatix.Helper.SatResourceProxy.ResStr("TransferOutPrompt"))
                    Dim sDlgResult As DialogResult = dlg.ShowDialog

                    If sDlgResult = DialogResult.OK Then
                        Dim iCount As Integer = velvatix.BO.SO.SODInfoList.TransferOut(dlg._codeFrom, dlg._codeTo, dlg._filename)
                        SendMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Result_Transfer_Out"), iCount, dlg._filename))
                    End If
                End Using
            End If

        Catch ex As Exception
            SendMsg(ex)
        Finally
            SmartDate.SetDefaultFormatString(fmt_str)
        End Try
    End Sub

    ''' <summary>Asks for the name of the file to write; empty when the user cancels.</summary>
    Private Function AskSaveAsFileName(ByVal prompt As String) As String
        ' The ".+" pattern rejects an empty entry, so any non-empty return is usable as a file
        ' name. The prompt text is itself used as a resource key.
        Return GetUserInputValue.GetStringMatchRegex(".+", String.Empty, velvatix.Helper.SatResourceProxy.ResStr(prompt), String.Empty)
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The import dialog is keyed on TransRef and TransLine, with BlankSOD as the template
            ' row. TransLine is named as the auto-index column, but the seed and start settings
            ' below turn the increment off.
            Dim tidl As New TIDL(Of velvatix.BO.SO.SOD)("TransRef", "TransLine", velvatix.BO.SO.SOD.BlankSOD,
                                                   velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            tidl._autoIndexColumn = "TransLine"
            tidl._seed = -1 ' disable auto increase in line number
            tidl._start = -1 ' disable auto increase in line number
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Private Sub miniSalesOrder_Click(sender As Object, e As EventArgs)
        RouteCommand("Select")
    End Sub
    ''' <summary>
    ''' Raises a business-rule stop when the header is missing or has no TransRef, so later steps
    ''' can rely on _SOH.TransRef.
    ''' </summary>
    Private Sub checkCurrentOrder()
        If _SOH Is Nothing OrElse String.IsNullOrEmpty(_SOH.TransRef) Then
            velvatix.Helper.ExceptionThower.BusinessRuleStop("Please select an Order first. (Command S)")
        End If
    End Sub


    ''' <summary>
    ''' The interface check comes first, so an order that is both interfaced and locked reports the
    ''' ledger message. A missing header passes without any stop.
    ''' </summary>
    Private Sub CheckLock()
        If Not _SOH Is Nothing AndAlso _SOH.IsInterface Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Sales Order {0} is locked after interfacing to ledger."), _SOH.OrderNo)
        ElseIf Not _SOH Is Nothing AndAlso _SOH.isLocked Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Sales order {0} is locked already."), _SOH.OrderNo)
        End If
    End Sub
    Protected Overrides Function GetImage_ByStatus(pStatus As String) As ResourceHandle

        ' Locked or interfaced orders get the lock image whatever their status. Example: Status
        ' "Approved" maps to the base "Green" image, and any unlisted status falls through to
        ' pStatus.
        If (Not _SOH Is Nothing AndAlso _SOH.isLocked) OrElse _SOH.IsInterface Then
            Return velvatixRes.ResImg("miniLock")
        End If
        Select Case _SOH.Status
            Case "Cancel"
                Return MyBase.GetImage_ByStatus("White")
            Case "Approved"
                Return MyBase.GetImage_ByStatus("Green")
            Case "Reject"
                Return MyBase.GetImage_ByStatus("Red")
            Case Else
                Return MyBase.GetImage_ByStatus(pStatus)
        End Select

    End Function

    ''' <summary>
    ''' Runs after either the item code box or the location box validates, because the balance
    ''' lookup needs both values.
    ''' </summary>
    Private Sub ItemCodeKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ItemCodeKryptonTextBox.Validated, LocationKryptonTextBox.Validated
        ShowItemBalance()
    End Sub

    Private Sub ShowItemBalance()
        If SODBindingSource Is Nothing Then Return
        Dim currentSOD As velvatix.BO.SO.SOD = SODBindingSource.Current
        ' If either the item code or the location is empty, nothing is changed. For example, with
        ' a code but no location, both boxes keep their earlier figures.
        If Not currentSOD Is Nothing AndAlso Not String.IsNullOrEmpty(currentSOD.ItemCode) AndAlso Not String.IsNullOrEmpty(currentSOD.Location) Then
            Dim ibdyn As velvatix.BO.PB.IBDynamicInfo = velvatix.BO.PB.IBDynamicInfo.GetIBDynamicInfo(currentSOD.ItemCode, currentSOD.Location, True)
            Me.ItemBalanceTextBox.Text = ibdyn.Free.ToBusinessAmountStr
            Me.OnOrderTextBox.Text = ibdyn.OnOrder.ToBusinessAmountStr
        End If
    End Sub

    ''' <summary>
    ''' Routes a closed dialog by its type and Name. Anything not handled here is passed to the base
    ''' class.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = Sender
                If vs.DialogResult = DialogResult.OK Then
                    If vs.Name = "Select" Then
                        Dim myCode As String = vs.Code
                        If Not String.IsNullOrEmpty(myCode) Then
                            ' The header is reloaded only when none is loaded or the code differs.
                            ' UpdateOrder runs even when the returned code is empty.
                            If _SOH Is Nothing Then
                                _SOH = velvatix.BO.SO.SOHInfoList.GetSOHInfo_Direct(myCode)
                            ElseIf Not _SOH.TransRef.Equals(myCode) Then
                                _SOH = velvatix.BO.SO.SOHInfoList.GetSOHInfo_Direct(myCode)
                            End If
                        End If
                        UpdateOrder()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cfm As ConfirmDialog = Sender
                Select Case cfm.Name
                    Case "CheckCreditLimit"
                        ' The attached data is the amount over the limit. On OK, the line is saved
                        ' first and Complete runs only if SaveSOD succeeds. Otherwise a stop is
                        ' raised quoting the amount.
                        Dim overAmount As Decimal = cfm.GetAttachedData
                        If cfm.DialogResult = DialogResult.OK Then
                            Dim o As Object = WP.Tag
                            If SaveSOD() Then
                                Complete(CStr(o))
                            End If
                        Else
                            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Over Credit Limit: {0:#,###.##}"), overAmount)
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Any exception raised in the branches above, including a business-rule stop, goes to
            ' SendMsg instead of propagating to the caller.
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
