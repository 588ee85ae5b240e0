' Runs the commands of a movement-entry screen for a movement (_m) and its lines, which are shown
' through MlinesBindingSource, and switches the screen between a read-only view stage and an amend
' stage. Commands from the action bar and the document link go into RouteCommand, which stores the
' command name in btnOK.Tag. When OK is clicked, CommitEntry reads that tag to decide how to
' finish the pending edit, then applies the movement's edits and refreshes. RefreshUIPart rebuilds
' the line counter, the document link and Post availability, then calls UIReset, which puts the
' screen back into view stage. The Decorate methods show or hide fields according to the movement
' type's settings.
Imports Csla
Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.BO.PB
Imports velvatix.BO.DM
Imports velvatix.DAO
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.UI.DM

Namespace PI
Partial Public Class MEUI
    Inherits cmdUIPart

    ''' <summary>
    ''' Dispatches one command name. The tag is stored first so that a later OK click, handled by
    ''' CommitEntry, knows which command it is completing. Any exception from a branch, including
    ''' the validation exceptions thrown below, is reported through SendMsg and does not propagate.
    ''' Names not listed here fall through to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Me.btnOK.Tag = cmd
            Select Case cmd
                Case "Complete"
                    ' Runs the same finishing logic as pressing OK, using whatever command the tag
                    ' currently holds.
                    CommitEntry(Nothing, Nothing)
                Case "Exit", "Close"
                    ' Discards uncommitted changes to the current line before closing. Close still
                    ' asks for confirmation when the movement is dirty and has lines.
                    MlinesBindingSource.CancelEdit()
                    Me.Close()
                Case "Escape"
                    MlinesBindingSource.CancelEdit()
                    UIReset()
                    SendMsg(ResStr("Ready"))
                Case "Create"
                    ' A new line cannot be started while the movement itself is invalid. The
                    ' message is formatted with the command name.
                    If Not _m.IsValid Then Throw New Exception(String.Format(ResStr("FINISHMOVLINE"), cmd))
                    ' AddNew appends a line and makes it current. Presets for the movement type
                    ' are applied first, then the presets from _dic.
                    Dim aMLine As MLine = MlinesBindingSource.AddNew
                    MPInfoList.GetMPInfo(_m.MvmntType).ApplyPreset(aMLine)
                    BOFactory.ApplyPreset(aMLine, _dic)
                    ' keep view mode here to keep the Me.btnOK.Tag which was set above
                    ' so commitentry will get the correct ending.
                    ' then amend mode will control the layout
                    Me.btnOK.Tag = cmd
                    ' The new line is edited in amend stage and committed later through
                    ' CommitEntry with the "Create" tag.
                    UIAmend()
                Case "Amend"
                    ' keep view mode here to keep the Me.btnOK.Tag which was set above
                    ' so commitentry will get the correct ending 
                    ' then amend mode will control the layout
                    Me.btnOK.Tag = cmd
                    UIAmend()
                Case "Delete"
                    ' Only a confirmation is raised here; the dialog receives the command name and
                    ' the current line.
                    ConfirmDialog.Confirm1(cmd, MlinesBindingSource.Current, Me, String.Format(ResStr("CONFIRM_DELETE"), MlinesBindingSource.Current.ToString))

                Case "Copy"
                    Me.btnOK.Tag = cmd
                    ' Copy with no current line is ignored without a message.
                    If MlinesBindingSource.Current Is Nothing Then Exit Sub
                    If Not _m.IsValid Then Throw New Exception(String.Format(ResStr("RequireFinishCurrentLine"), ResStr("Copy")))
                    Dim cm As MLine = MlinesBindingSource.Current
                    ConfirmDialog.Confirm1(cmd, cm, Me, ResStr("Copy line {0} to line {1}?"), cm.BatchLine, cm.BatchLine + 1)

                Case "Report", "Print", "Excel"
                    FlexcelOuput(cmd, "")

                Case "TransferOut"
                    Dim sFN As String = FileName.AskSaveAsFileName("Lanletec Movement File", "*.xml", "Select / enter the file name to save data into", "")
                    ' A cancelled save dialog returns an empty name, so nothing is exported.
                    If String.IsNullOrEmpty(sFN) Then Exit Select
                    Dim nCount As Integer = _m.Export(sFN)
                    SendMsg(ResStr("Result_Transfer_Out"), nCount, sFN)

                Case "Post"
                    ' Posting order: validation script, then the movement-wide quantity check,
                    ' then Post, an optional printout, closing, and finally the after-posting
                    ' script. A quantity failure throws only when overriding insufficient stock is
                    ' not allowed; the catch below reports it, and _m.Post is never reached.
                    Script_M_Validation()
                    CheckQuantityOfM()
                    SendMsg(String.Format(ResStr("BPOSTED"), _m.Post))
                    If _m.MvmntTypeInfo.PrintDoc Then FlexcelOuput("Print", "")
                    ' MyBase.Close bypasses this class's Close override, so no unsaved-changes
                    ' prompt appears after posting.
                    MyBase.Close()
                    Script_M_AfterPosting(_m, cmd)

                Case "Hold"
                    ' Unlike Post, Hold runs no quantity check.
                    Script_M_Validation()
                    SendMsg(String.Format(ResStr("BHELD"), _m.Hold))
                    MyBase.Close()
                    Script_M_AfterPosting(_m, cmd)

                Case "Explode"
                    ' Shows the exploded lines in a preview list, then closes the screen whatever
                    ' the dialog result.
                    Dim ml As MLines = _m.ExplodeM.Mlines
                    Using lsM9 = New ListSelector With {.IconID = "MEUI", _
                                                        .ListTitle = ResStr("All movement lines"), _
                                                        .LayoutCode = STR_ME_PREVIEW, _
                                                        ._theList = ml, _
                                                        .GridExCol_Layout = Preview_Layout}
                        lsM9.ShowDialog()
                    End Using
                    Me.Close()

                Case "View", "Query", "NavPosition"

                    ' Jumping to another line is allowed only in view stage, so a line being
                    ' edited is not left half-finished.
                    If _uiStage = PartStages.ViewStage Then
                        Dim mlist As List(Of MLine) = New List(Of MLine)
                        ' The selector is given clones, not the bound lines.
                        For Each m As MLine In _m.Mlines
                            mlist.Add(m.Clone)
                        Next
                        Using lsM9 = New ListSelector With {.IconID = "MEUI", _
                                                            .ListTitle = ResStr("All movement lines"), _
                                                            .LayoutCode = STR_ME_PREVIEW, _
                                                            ._theList = mlist, _
                                                            .GridExCol_Layout = Preview_Layout}
                            If lsM9.ShowDialog() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                If Not String.IsNullOrEmpty(lsM9.RetID) Then
                                    ' Matches by ToString against the returned ID and moves to
                                    ' each match. If several lines render the same text, the last
                                    ' one wins.
                                    For Each o As Object In MlinesBindingSource.DataSource
                                        If o.ToString = lsM9.RetID Then
                                            MlinesBindingSource.Position = MlinesBindingSource.IndexOf(o)
                                            RefreshUIPart()
                                        End If
                                    Next
                                End If
                            End If
                        End Using
                    Else
                        SendMsg(ResStr("Please finished editing before navigate to other line"))
                    End If

                Case "Document"
                    Dim aM As MLine = MlinesBindingSource.Current
                    If aM Is Nothing Then Exit Select
                    ' Opens the document query part for the current line's reference and
                    ' transaction type.
                    SendCmd("DQUI", New DM.DQ_ParamsBag With {.Reference = aM.Get_DOL_Reference, .TransType = aM.Get_TransType})
                Case "First"
                    If _uiStage = PartStages.ViewStage Then
                        ' PrevLine records the line being left. The explicit refresh still runs
                        ' when the position does not change, for example when the first line is
                        ' already current, because PositionChanged then does not fire.
                        _m.Mlines.PrevLine = MlinesBindingSource.Current
                        MlinesBindingSource.MoveFirst()
                        RefreshUIPart()
                    Else
                        SendMsg(ResStr("Please finished editing before navigate to other line"))
                    End If
                Case "Previous"
                    If _uiStage = PartStages.ViewStage Then
                        _m.Mlines.PrevLine = MlinesBindingSource.Current
                        MlinesBindingSource.MovePrevious()
                        RefreshUIPart()
                    Else
                        SendMsg(ResStr("Please finished editing before navigate to other line"))
                    End If
                Case "Next"
                    If _uiStage = PartStages.ViewStage Then
                        _m.Mlines.PrevLine = MlinesBindingSource.Current
                        MlinesBindingSource.MoveNext()
                        RefreshUIPart()
                    Else
                        SendMsg(ResStr("Please finished editing before navigate to other line"))
                    End If
                Case "Last"
                    If _uiStage = PartStages.ViewStage Then
                        _m.Mlines.PrevLine = MlinesBindingSource.Current
                        MlinesBindingSource.MoveLast()
                        RefreshUIPart()
                    Else
                        SendMsg(ResStr("Please finished editing before navigate to other line"))
                    End If
                Case "Command"
                    Dim obj As Object = MlinesBindingSource.Current
                    If obj Is Nothing Then Exit Select
                    ' Looks up the commands registered for the current object's class schema name.
                    ' The user picks one only when at least one exists.
                    Dim infoList = CMDInfoList.GetCMDInfoListByObjType(ToClassSchemaName(obj.GetType))
                    If infoList.Count > 0 Then
                        ValueSelector.SelectValue(infoList, Me, ResStr("Please select command"), cmd, Nothing, Nothing, "")
                    Else
                        SendMsg(ResStr("No command availables"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs after the quantity box is validated. When the current line's quantity fails the check,
    ''' the user is either offered to ignore it (if the stock override is allowed) or shown the
    ''' message, with focus returned to the quantity box. Without a current line nothing happens.
    ''' </summary>
    Private Sub CheckQuantity()
        Dim aMLine As MLine = MlinesBindingSource.Current
        If aMLine Is Nothing Then Exit Sub
        Dim msg As String = String.Empty
        If Not aMLine.IsQuantityValid(msg) Then
            If MLine.CanOverrideInsufficientStock Then
                ConfirmDialog.Confirm1("CheckQuantity", _
                               msg, Me, _
                                msg & Environment.NewLine & ResStr("Ignore and continue data entry?"))
            Else
                SendMsg(msg)
                QuantityTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the whole movement rather than one line. In the non-override case it throws a
    ''' business-rule exception, which the catch in RouteCommand reports, so that exception stops
    ''' the posting.
    ''' </summary>
    Private Sub CheckQuantityOfM()
        Dim msg As String = String.Empty
        If Not _m.IsQuantityValid(msg) Then
            If MLine.CanOverrideInsufficientStock Then
                ConfirmDialog.Confirm1("CheckQuantityOfM", _
                               msg, Me, _
                                msg & vbCrLf & ResStr("Process posting?"))
            Else
                ExceptionThower.BusinessRuleStop(msg)
            End If
        End If
    End Sub

    Private Sub ActionBar1_BarCommand(command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub
    Private Sub ActionBar1_ActionBoxCommandCommand(shortCmd As String) Handles ActionBar1.ActionBoxCommand
        SendCmd(shortCmd) ' the command name can be full name or short name
    End Sub

    ''' <summary>
    ''' Finishes whatever command btnOK.Tag records. Both Create and Amend ask for confirmation on a
    ''' zero quantity: if cost is non-zero, it asks whether this is a cost adjustment; if cost is
    ''' zero, it asks whether quantity and value were forgotten. An invalid line sends focus back to
    ''' the item code. After the Select, ApplyEdit runs for every tag, including an empty one.
    ''' RefreshUIPart runs even after an error, and it returns the screen to view stage.
    ''' </summary>
    Private Sub CommitEntry(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' refresh data entered into the business object behind the grid
            Select Case btnOK.Tag
                Case "Create"
                    If Me.MlinesBindingSource.Current Is Nothing Then Exit Select
                    Dim aMLine As MLine = MlinesBindingSource.Current
                    If aMLine.IsValid Then
                        If aMLine.SQuantity = 0 Then
                            If aMLine.Cost <> 0 Then
                                ConfirmDialog.Confirm1("ZeroQuantityConfirmed_Amend", Nothing, Me, _
                                                       ResStr("The movement quantity = zero. This line is a cost adjustment line ?"))
                            Else
                                ConfirmDialog.Confirm1("ZeroQuantityConfirmed_Amend", Nothing, Me, _
                                                       ResStr("Did you forget to enter quantity and value?"))
                            End If
                        End If
                    Else
                        ItemCodeTextBox.Focus()
                        SendMsg(ResStr("mLineInvalid"))
                    End If
                Case "Amend"
                    If Me.MlinesBindingSource.Current Is Nothing Then Exit Select
                    Dim mline As MLine = MlinesBindingSource.Current
                    ' Amend runs the line validation script before checking IsValid; Create does
                    ' not run it.
                    Script_MLine_Validation(mline)

                    If mline.IsValid Then
                        If mline.SQuantity = 0 Then
                            If mline.Cost <> 0 Then
                                ConfirmDialog.Confirm1("ZeroQuantityConfirmed_Amend", Nothing, Me, _
                                                       ResStr("The movement quantity = zero. This line is a cost adjustment line ?"))
                            Else
                                ConfirmDialog.Confirm1("ZeroQuantityConfirmed_Amend", Nothing, Me, _
                                                       ResStr("Did you forget to enter quantity and value?"))
                            End If
                        End If
                    Else
                        ItemCodeTextBox.Focus()
                        SendMsg(ResStr("mLineInvalid"))
                    End If
                Case "Copy"
                    ' Records the current line as PrevLine. The copy itself is not performed in
                    ' this method.
                    _m.Mlines.PrevLine = MlinesBindingSource.Current
                    SendMsg(String.Format(ResStr("Result_Copy"), ResStr("MEUI")))
                Case "Delete"
                    ' EndEdit commits any pending binding change before returning to view stage.
                    MlinesBindingSource.EndEdit()
                    UIReset()
                    SendMsg(String.Format(ResStr("Result_Deleted"), ResStr("MEUI")))
            End Select
            _m.ApplyEdit()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        RefreshUIPart()

    End Sub

    Public Overrides Sub Close()
        ' Closes at once when nothing has changed or there are no lines. Otherwise it asks before
        ' leaving. Both conditions are evaluated because Or does not short-circuit.
        If Not _m.IsDirty Or (_m.Mlines.Count = 0) Then
            MyBase.Close()
        Else
            ConfirmDialog.Confirm1("Close", Nothing, Me, "PartLeaveWithoutSaving")
        End If
    End Sub

    Private Sub QuantityTextBox_Validated(sender As Object, e As EventArgs) Handles QuantityTextBox.Validated
        CheckQuantity()
    End Sub

    Private Sub lnkDocumentLink_Click(sender As Object, e As EventArgs) Handles lnkDocumentLink.Click
        RouteCommand("Document")
    End Sub

    Private Sub MlinesBindingSource_PositionChanged(sender As Object, e As EventArgs) Handles MlinesBindingSource.PositionChanged
        Try
            RefreshUIPart()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' Position is zero-based, so a current position of 0 in five lines shows "1/5 lines". An
        ' empty source has position -1 and shows "0/0 lines".
        _specButtons.btnNavPosition.Text = String.Format(ResStr("{0}/{1} lines"), MlinesBindingSource.Position + 1, MlinesBindingSource.Count)
        Dim aML As MLine = MlinesBindingSource.Current
        If aML Is Nothing Then
            lnkDocumentLink.Visible = False
        Else
            lnkDocumentLink.Visible = True
            Dim sObjRef As String = aML.Get_DOL_Reference
            ' The link text depends on how many documents are attached to the line's reference.
            Dim ni As Integer = DOLs.GetNumberOfDOLs_ByReference(sObjRef)
            If ni = 0 Then
                lnkDocumentLink.Text = String.Format(ResStr("{0} has no document attached yet"), sObjRef)
            Else
                lnkDocumentLink.Text = String.Format(ResStr("There are {0} document(s) attached to {1}"), ni, sObjRef)
            End If
        End If
        ' Post needs a valid movement with at least one line. Hold is enabled in both branches.
        If _m.IsValid And _m.Mlines.Count <> 0 Then
            ActionBar1.EnableCommand("Post")
            ActionBar1.EnableCommand("Hold")
        Else
            ActionBar1.DisableCommand("Post")
            ActionBar1.EnableCommand("Hold")
        End If

        ' Shows the description for whatever item code is currently in the text box.
        lbItemCode.Text = IRInfoList.GetDescription(ItemCodeTextBox.Text).ToUnicode
        UIReset()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Sub UIReset()
        ' The stage is set before the design-mode check, so it is correct even in the designer.
        _uiStage = PartStages.ViewStage
        If Me.DesignMode Then Return
        DecorateCostBoxes()

        ' Clearing the tag means a later OK click finishes no specific command and only applies
        ' edits and refreshes.
        Me.btnOK.Tag = ""
        ActionBar1.Enabled = True
        ActionBar1.FocusActionBox(False)
        Me.WP.ReadOnlyMode()
    End Sub

    ''' <summary>
    ''' Enters amend stage and disables the action bar so that no other command can run mid-edit.
    ''' The screen leaves this stage through UIReset, either via Escape or via the refresh at the
    ''' end of CommitEntry.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        ' enable some and diable some
        _uiStage = PartStages.AmendStage
        If Me.DesignMode Then Return
        WP.ToEditMode()

        DecorateCostBoxes()
        MvmntDateTextBox.Focus()
        ' Focus is placed on the date box and then moved to the next control in tab order.
        Me.SelectNextControl(ActiveControl, True, True, True, True)
        SendMsg("Amending", ResStr("Movement Line"))
        ActionBar1.Enabled = False
    End Sub

    ''' <summary>
    ''' With no movement type the whole panel is hidden. Otherwise, each optional per-line field
    ''' (asset code, description, account, receipt reference, audit date) is shown only when the
    ''' movement type's settings enable it.
    ''' </summary>
    Private Sub DecorateTextBoxes()
        If String.IsNullOrEmpty(_m.MvmntType) Then
            Me.WP.Visible = False
            Exit Sub
        Else
            Me.WP.Visible = True
        End If

        Dim aMDDInfo As MDDInfo
        Dim aMDInfo As MDInfo
        Dim bVisible As Boolean
        aMDInfo = _m.MvmntTypeInfo
        bVisible = aMDInfo.AssetCodePerLine
        AssetCodeTextBox.Visible = bVisible

        aMDDInfo = aMDInfo.GetMddInfo

        bVisible = Not String.IsNullOrEmpty(aMDDInfo.IcexMovDesc1)
        MovDesc1Label.Text = aMDDInfo.IcexMovDesc1
        MovDesc1Label.Visible = bVisible
        MovDesc1KryptonTextBox.Visible = bVisible
        Dim bv As Boolean = aMDInfo.AccntPerLine
        AccntCodeTextBox.Visible = bv
        AccntCode.Visible = bv
        bv = aMDInfo.ReceiptRef
        RecptRefTextBox.Visible = bv
        RecptRef.Visible = bv
        RecptRef.Text = _m.MvmntTypeInfo.RefDesc
        bv = aMDInfo.AuditDate
        AuditDateTextBox.Visible = bv
        AuditDate.Visible = bv
    End Sub

    ''' <summary>
    ''' Cost fields follow the movement type's visibility flags. Currency conversion fields appear
    ''' only when costs are visible and the type is multi-currency. Of the input flags, only the
    ''' third cost's is applied, and it makes Val05TextBox read-only.
    ''' </summary>
    Private Sub DecorateCostBoxes()
        Dim aMDInfo As MDInfo = _m.MvmntTypeInfo
        Dim bv As Boolean
        bv = aMDInfo.isVisibleCost
        Cost1.Visible = bv
        Cost1.Text = aMDInfo.Cost1
        CostTextBox.Visible = bv
        TxnAmountTextBox.Visible = bv
        labTransAmt.Visible = bv

        ' For example, when cost is hidden, the currency fields stay hidden even for a
        ' multi-currency type.
        bv = bv AndAlso aMDInfo.IsMultiCurrency
        ConvCodeKryptonTextBox.Visible = bv
        ConvCodeLabel.Visible = bv
        ConvRateKryptonTextBox.Visible = bv
        ConvRateLabel.Visible = bv
        AmountKryptonTextBox.Visible = bv
        AmountLabel.Visible = bv

        Dim bv2 As Boolean = aMDInfo.isCostInput
        bv = aMDInfo.isVisibleCost2
        Cost2.Visible = bv
        Cost2.Text = aMDInfo.Cost2
        Val04TextBox.Visible = bv

        ' The transaction-amount label stays visible if any of the three cost groups is visible.
        labTransAmt.Visible = labTransAmt.Visible Or bv
        bv2 = aMDInfo.isCost2Input
        bv = aMDInfo.isVisibleCost3
        Cost3.Visible = bv
        Cost3.Text = aMDInfo.Cost3
        Val05TextBox.Visible = bv
        labTransAmt.Visible = labTransAmt.Visible Or bv

        bv2 = aMDInfo.isCost3Input
        Val05TextBox.ReadOnly = Not bv2
    End Sub


    Private Sub DecorateMBoxes()
        ' A movement type whose Rit is "T" is a transfer. Only transfers show the destination
        ' location and destination analysis fields.
        Dim IsTransfer As Boolean = _m.MvmntTypeInfo.Rit = "T"
        ToLocationTextBox.Visible = IsTransfer
        ToLocation.Visible = IsTransfer
        ToAnal1.Visible = IsTransfer

        Dim aMDInfo As MDInfo = _m.MvmntTypeInfo
        Try
            ' Each analysis box M0 to M9 is shown when the type needs it, and its destination twin
            ' also needs a transfer. If NeedM throws, the error is only logged, and the boxes not
            ' yet reached keep their previous visibility.
            Dim bVisible As Boolean = aMDInfo.NeedM("M0")
            AnalM0TextBox.Visible = bVisible
            ToAnalM0TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M1")
            AnalM1TextBox.Visible = bVisible
            ToAnalM1TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M2")
            AnalM2TextBox.Visible = bVisible
            ToAnalM2TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M3")
            AnalM3TextBox.Visible = bVisible
            ToAnalM3TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M4")
            AnalM4TextBox.Visible = bVisible
            ToAnalM4TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M5")
            AnalM5TextBox.Visible = bVisible
            ToAnalM5TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M6")
            AnalM6TextBox.Visible = bVisible
            ToAnalM6TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M7")
            AnalM7TextBox.Visible = bVisible
            ToAnalM7TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M8")
            AnalM8TextBox.Visible = bVisible
            ToAnalM8TextBox.Visible = bVisible And IsTransfer

            bVisible = aMDInfo.NeedM("M9")
            AnalM9TextBox.Visible = bVisible
            ToAnalM9TextBox.Visible = bVisible And IsTransfer
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
End Namespace
