' Handles the command strings sent to the journal-entry form. RouteCommand maps each one to a line
' operation (create, amend, copy, delete), a navigation step, an export or a posting of the whole
' journal. Line-editing commands store their name in btnOK.Tag and call UIAmend to enter the Amend
' stage. CommitEntry later reads that tag to choose how the current line is validated and applied,
' and UIReset returns the form to the Normal stage and clears the tag. Navigation is refused
' outside the Normal stage, and posting commands run validation scripts before closing the form.
Imports System.Text.RegularExpressions
Imports Csla
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.UI.DM
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UsrMan

Namespace LA
Partial Public Class JEUI
    Inherits cmdUIPart

    ''' <summary>
    ''' The command name is written to btnOK.Tag before dispatch, so CommitEntry can tell which
    ''' operation is pending. A nested call such as the recursive "Create" below overwrites it. Any
    ''' exception thrown inside a case is logged and shown as a message instead of propagating.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        btnOK.Tag = cmd
        Try
            Select Case cmd

                ' The dialog opens modelessly on a clone of the line's ESR rather than the line's
                ' own object, and its result comes back through DialogClosed when the dialog
                ' closes.
                Case "ExtendedDescriptn"
                    If Me.LinesBindingSource.Current Is Nothing Then Exit Try
                    Dim line As JLine = LinesBindingSource.Current
                    Dim myESR As ESR = line.GetMyESR
                    Dim myESRTemplate As String = line.GetMyESRTemplateCode
                    Dim diag As New ESRDialog(myESR.Clone(), myESRTemplate.Clone())
                    AddHandler diag.FormClosing, AddressOf DialogClosed
                    diag.Show()

                Case "ZView"
                    SendCmd("DTVIEWER", LedgerPosting.GetTemporaryTable)

                ' After the temporary allocation table is cleared, the user picks from the users
                ' still locking the ledger. The choice is returned under the same command name.
                Case "ClearDown", "Clear"
                    LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))

                    Dim users As List(Of SimpleInfo) = LQList.GetUsersWhoLockingLedger()
                    ValueSelector.SelectValue(users, Me, "Select user, whose transactions are still locked", cmd)

                ' Opens the source document of the current line, identified by its DOL reference
                ' and transaction type.
                Case "Document"
                    Dim line As JLine = LinesBindingSource.Current
                    If line Is Nothing Then Exit Try
                    Me.SendCmd("DQUI", New DM.DQ_ParamsBag() With {.Reference = line.Get_DOL_Reference, .TransType = line.Get_TransType})

                Case "Exit"
                    Me.Close()

                ' Escape cancels the pending edit on the current line, applies the journal-level
                ' edit and drops back to the Normal stage.
                Case "Escape"
                    Me.LinesBindingSource.CancelEdit()
                    Me._journal.ApplyEdit()
                    UIReset()

                ' Adds a blank line with _SuppressPreset set, so no journal preset is applied. It
                ' is refused while the journal has broken rules.
                Case "CreateSuppress"
                    If Not _journal.IsValid Then
                        SendMsg(SatResourceProxy.ResStr("Current line is not valid. Please finish editing current line before create a new line.{0}{1}"), vbCrLf, _journal.BrokenRulesMsg)
                        Exit Try
                    End If
                    With CType(Me.LinesBindingSource.AddNew(), JLine)
                        ._SuppressPreset = True
                    End With
                    btnOK.Tag = cmd
                    UIAmend()
                    _specButtons.ExtendedDesc.Text = SatResourceProxy.ResStr("Creating a new line without preset")

                Case "Create"
                    If Not _journal.IsValid Then
                        SendMsg(SatResourceProxy.ResStr("Current line is not valid. Please finish editing current line before create a new line.{0}{1}"), vbCrLf, _journal.BrokenRulesMsg)
                        Exit Try
                    End If
                    Dim newLine As JLine = Me.LinesBindingSource.AddNew


                    Dim lineRef As Integer = Me._journal.Lines.PrevLine.ReferenceLine + 1
                    With JPLInfoList.GetJPLInfo(Me._journal.JrnalTypeInfo.JournalPresetCode, lineRef)
                        .ApplyPreset(newLine)
                    End With
                    Dim txt As String = newLine.Prompt
                    ' A prompt starting with ">" or "<" is meant as description text: ">Rent" puts
                    ' "Rent" into Descriptn. Any other prompt is shown on the extended-description
                    ' button as a hint.
                    If txt.MatchesRegExp("^\>|^\<", True) Then
                        Descriptn.Text = Regex.Replace(txt, "^\<|^\>", String.Empty)
                    Else
                        _specButtons.ExtendedDesc.Text = newLine.Prompt
                    End If
                    If Me._journal.JrnalTypeInfo.CreateWithoutPause AndAlso _
                       newLine.IsValid Then
                        If newLine.SAmount <> 0 OrElse _
                           newLine.SOtherAmt <> 0 Then
                            If lineRef > 1 Then
                                Me.CommitEntry()
                                Me.Cursor = Cursors.WaitCursor
                                Me.RouteCommand("Create")
                                Me.Cursor = Cursors.Arrow
                                Exit Try
                            End If
                        End If
                    End If

                    btnOK.Tag = cmd
                    UIAmend()

                ' Amend is refused with no selection or when the line's Allocation marks it as
                ' allocated. _SuppressPreset stops presets from being re-applied to the existing
                ' line.
                Case "Amend"
                    If LinesBindingSource.Current Is Nothing Then
                        SendMsg(SatResourceProxy.ResStr("You must select a record first, then Amend it"))
                        Exit Try
                    End If
                    If CType(LinesBindingSource.Current, JLine).Allocation.MatchesRegExp("[A,P,C,R]", True) Then
                        SendMsg(SatResourceProxy.ResStr("This line has been allocated, if you want to amend it, please unallocate it first"))
                        Exit Try
                    End If
                    With CType(LinesBindingSource.Current, JLine)
                        ._SuppressPreset = True
                    End With
                    UIAmend()
                    TreferenceTextBox.ReadOnlyMode

                Case "AmendReference"
                    If LinesBindingSource.Current Is Nothing Then
                        SendMsg(SatResourceProxy.ResStr("You must select a record first, then Amend it"))
                        Exit Try
                    End If
                    ' The reference is changed through a separate prompt limited by the pattern
                    ' .{1,15}, and the answer is returned under the "AmendReference" command name.
                    GetUserInputValue.GetStringMatchRegex(cmd, Me, _
                                                        ".{1,15}", "", _
                                                        SatResourceProxy.ResStr("Enter new Transaction Reference"))


                ' Nothing is removed here. The user is only asked to confirm deletion of the
                ' numbered line, with the command name passed as the confirmation key. Allocated
                ' lines are refused first.
                Case "Delete"
                    Dim deleteLine As JLine = LinesBindingSource.Current
                    If deleteLine Is Nothing Then
                        SendMsg(SatResourceProxy.ResStr("You must select a record first"))
                        Exit Try
                    Else
                        If deleteLine.Allocation.MatchesRegExp("[A,P,C,R]", True) Then
                            SendMsg(SatResourceProxy.ResStr("This line has been allocated, if you want to delete it, please unallocate it first"))
                            Exit Try
                        End If
                        ConfirmDialog.Confirm1(cmd, Nothing, Me, _
                             SatResourceProxy.ResStr("Do you want to Delete line {0} ?"), _
                             deleteLine.JrnalLine)
                    End If

                ' An invalid journal raises an exception, which the Catch below turns into a
                ' message. The clone's Allocation is cleared so the copy is not treated as
                ' allocated, and the binding source moves to the clone before CommitEntry applies
                ' it under the "Copy" tag.
                Case "Copy"
                    If Not Me._journal.IsValid Then
                        Throw New Exception(String.Format(SatResourceProxy.ResStr("RequireFinishCurrentLine"), SatResourceProxy.ResStr("Copy")))
                    End If
                    If LinesBindingSource.Current Is Nothing Then Exit Sub
                    With CType(LinesBindingSource.Current, JLine)
                        Dim clone As JLine = .CloneLine
                        clone.Allocation = String.Empty
                        LinesBindingSource.Position = LinesBindingSource.IndexOf(clone)
                    End With
                    btnOK.Tag = cmd
                    CommitEntry()

                Case "Report", "Print", "Excel", "Word"
                    FlexcelOuput(cmd)

                Case "TransferOut"
                    ' Cancelling the save dialog leaves fn empty and does nothing. Otherwise the
                    ' message reports how many items Export wrote and to which file.
                    Dim fn As String = FileName.AskSaveAsFileName("Lanletec data File", "*.xml", "Select / enter the file name to save data into")
                    If String.IsNullOrEmpty(fn) Then Exit Try
                    Dim count As Integer = _journal.Export(fn)
                    SendMsg(SatResourceProxy.ResStr("Result_Transfer_Out"), count, fn)

                ' Hold checks that lines exist and runs the validation script before holding. The
                ' value returned by Hold is shown in the "JHeld" message, then the after-posting
                ' script runs and the form closes.
                Case "Hold"
                    _journal.CheckLineExists()
                    Script_J_Validation()
                    SendMsg(String.Format(SatResourceProxy.ResStr("JHeld"), _journal.Hold))
                    Script_J_AfterPosting(_journal, cmd)
                    MyBase.Close()

                ' If the journal type reverses in the next period and the journal is new or has
                ' origin RECNo, posting is handed to a confirmation keyed "Post_ReverseNextPeriod"
                ' with the journal attached. This case then stops without posting.
                Case "Post"
                    _journal.CheckLineExists()
                    Script_J_Validation()
                    If _journal.JrnalTypeInfo.ReverseInNextPeriod Then
                        If _journal.IsNew OrElse _journal.MyOrigin = JOrigin.RECNo Then
                            ConfirmDialog.Confirm1("Post_ReverseNextPeriod", _journal, Me, _
                                     SatResourceProxy.ResStr("DOREVERSAL"))
                            Exit Try
                        End If
                    End If
                    Dim jnlNo As Integer = _journal.Post()
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), jnlNo))
                    Script_J_AfterPosting(_journal, cmd)
                    MyBase.Close()
                    ' When the ledger forces a journal listing, the posted journal is printed by
                    ' the number Post returned, after the form has been closed.
                    If LDInfo.GetLDInfo.ForceJL Then
                        FlexcelOuputPostedJournal(jnlNo)
                    End If

                ' Same flow as "Post" but through PostRough, with its own confirmation key for the
                ' reversal case.
                Case "PostRough"
                    _journal.CheckLineExists()
                    Script_J_Validation()
                    If _journal.JrnalTypeInfo.ReverseInNextPeriod Then
                        If _journal.IsNew OrElse _journal.MyOrigin = JOrigin.RECNo Then
                            ConfirmDialog.Confirm1("PostRough_ReverseNextPeriod", _journal, Me, _
                                     SatResourceProxy.ResStr("DOREVERSAL"))
                            Exit Try
                        End If
                    End If
                    Dim jnlNo As Integer = _journal.PostRough

                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), jnlNo))
                    Script_J_AfterPosting(_journal, "PostRough")
                    MyBase.Close()
                    If LDInfo.GetLDInfo.ForceJL Then
                        FlexcelOuputPostedJournal(jnlNo)
                    End If

                ' Same flow again through zPost, except no forced journal listing is printed.
                Case "zPost"
                    _journal.CheckLineExists()
                    Script_J_Validation()
                    If _journal.JrnalTypeInfo.ReverseInNextPeriod Then
                        If _journal.IsNew OrElse _journal.MyOrigin = JOrigin.RECNo Then
                            ConfirmDialog.Confirm1("ZPost_ReverseNextPeriod", _journal, Me, _
                                     SatResourceProxy.ResStr("DOREVERSAL"))
                            Exit Try
                        End If
                    End If
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), _journal.zPost()))
                    Script_J_AfterPosting(_journal, "zPost")
                    MyBase.Close()

                ' Only available in the Normal stage. It shows all journal lines in a modal list
                ' using the JE_PREVIEW layout, and the Using block disposes the list when it
                ' closes.
                Case "View", "Query", "NavPosition"
                    If _uiStage = PartStages.Normal Then
                        Using journalEntries As New ListSelector With {.IconID = "JEUI", _
                                                                        .ListTitle = SatResourceProxy.ResStr("All journal lines"), _
                                                                        .LayoutCode = "JE_PREVIEW", _
                                                                        ._theList = Me._journal.Lines, _
                                                                        .GridExCol_Layout = GridExCol_JE}
                            AddHandler journalEntries.FormClosing, AddressOf DialogClosed
                            journalEntries.ShowDialog()
                        End Using
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other line"))
                    End If

                ' Each navigation case moves the binding source and then refreshes the form, so
                ' the controls follow the new current line.
                Case "First"
                    If _uiStage = PartStages.Normal Then
                        Me.LinesBindingSource.MoveFirst()
                        Me.RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other line"))
                    End If

                Case "Previous"
                    If _uiStage = PartStages.Normal Then
                        Me.LinesBindingSource.MovePrevious()
                        Me.RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other line"))
                    End If

                Case "Next"
                    If _uiStage = PartStages.Normal Then
                        Me.LinesBindingSource.MoveNext()
                        Me.RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other line"))
                    End If

                Case "Last"
                    If _uiStage = PartStages.Normal Then
                        Me.LinesBindingSource.MoveLast()
                        Me.RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other line"))
                    End If

                ' The commands offered depend on the class schema name of the current line's type.
                ' An empty list gives a message instead of a selector.
                Case "Command"
                    Dim lineData As Object = LinesBindingSource.Current
                    If lineData Is Nothing Then Exit Try
                    Dim commands As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(lineData.GetType.ToClassSchemaName)
                    If commands.Count > 0 Then
                        ValueSelector.SelectValue(commands, Me, SatResourceProxy.ResStr("Please select command"), cmd)
                    Else
                        SendMsg(SatResourceProxy.ResStr("No command availables"))
                    End If

                ' Any command not matched here is handled by cmdUIPart.
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            ' The cursor is reset before the message is shown, so a wait cursor left by the
            ' chained "Create" does not stay on during the message.
            TextLogger.Log(ex)
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up the preset by journal type and the current line's ReferenceLine, using 0 when there
    ''' is no current line, and applies its due-date preset after the transaction date is validated.
    ''' </summary>
    Private Sub TransDateTextBox_Validated(sender As Object, e As EventArgs) Handles TransDateTextBox.Validated
        Dim lineRef As Integer = 0
        If LinesBindingSource.Current Is Nothing Then
        Else : lineRef = LinesBindingSource.Current.ReferenceLine
        End If
        With JPLInfoList.GetJPLInfo(_journal.JrnalType, lineRef)
            .ApplyDueDatePreset(LinesBindingSource.Current)
        End With
    End Sub

    ''' <summary>
    ''' The pending operation is chosen by btnOK.Tag. For "Create" and "Amend", the line validation
    ''' script runs before IsValid, so script-added rules count. A valid line is ended, applied and
    ''' reset, and the ESR dialog opens if the line needs one. An invalid line keeps the form in the
    ''' Amend stage: focus returns to the reference and Exit Sub skips the shared tail.
    ''' </summary>
    Private Sub CommitEntry()
        Select Case Me.btnOK.Tag
            Case "Create", "CreateSuppress"
                If LinesBindingSource.Current Is Nothing Then Exit Select
                With CType(LinesBindingSource.Current, JLine)
                    Script_JLine_Validation(CType(LinesBindingSource.Current, JLine))
                    If .IsValid Then
                        LinesBindingSource.EndEdit()
                        .ApplyEdit()
                        UIReset()
                        If .NeedESR Then
                            RouteCommand("ExtendedDescriptn")
                        End If
                        SendMsg(String.Format(SatResourceProxy.ResStr("JEAmendCreateResult"), SatResourceProxy.ResStr("Create")))
                    Else
                        Me.TreferenceTextBox.Focus()
                        SendMsg(SatResourceProxy.ResStr("JELineInvalid") & _
                            Environment.NewLine & .BrokenRulesMsg)
                        Exit Sub
                    End If
                End With
            Case "Amend"
                If LinesBindingSource.Current Is Nothing Then Exit Select
                With CType(LinesBindingSource.Current, JLine)
                    Script_JLine_Validation(CType(LinesBindingSource.Current, JLine))
                    If .IsValid Then
                        LinesBindingSource.EndEdit()
                        .ApplyEdit()
                        UIReset()
                        If .NeedESR Then
                            RouteCommand("ExtendedDescriptn")
                        End If
                    Else
                        Me.TreferenceTextBox.Focus()
                        SendMsg(SatResourceProxy.ResStr("JELineInvalid") & _
                        Environment.NewLine & .BrokenRulesMsg)
                        Exit Sub
                    End If
                End With
            ' A copied line is applied directly. If it needs an ESR, it gets a blank one before
            ' the dialog opens, so the copy does not reuse the source's extended description.
            Case "Copy"
                If LinesBindingSource.Current Is Nothing Then Exit Select
                With CType(LinesBindingSource.Current, JLine)
                    .ApplyEdit()
                    If .NeedESR Then
                        .AssignESR(ESR.BlankESR)
                        RouteCommand("ExtendedDescriptn")
                    End If
                End With
            ' Reached after the delete confirmation under the "Delete" tag. It only ends the edit,
            ' resets the form and reports the deletion.
            Case "Delete"
                LinesBindingSource.EndEdit()
                UIReset()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Deleted"), SatResourceProxy.ResStr("JEUI")))
        End Select
        ' This shared tail runs for every tag, including an empty one, unless an invalid line
        ' exited early. It ends the binding edit, applies the journal-level edit and refreshes the
        ' form.
        LinesBindingSource.EndEdit()
        _journal.ApplyEdit()
        Me.RefreshUIPart()
    End Sub

    Public Overrides Sub Close()
        If Not _journal.IsDirty OrElse _
          _journal.Lines.Count = 0 Then  '- No line to lose
            MyBase.Close()
        Else
            MyBase.Close()
        End If

    End Sub

    Private Sub lnkDocumentLink_Click(sender As Object, e As EventArgs) Handles lnkDocumentLink.Click

        RouteCommand("Document")
    End Sub

    ''' <summary>
    ''' Returns to the Normal stage. Clearing btnOK.Tag means a later CommitEntry runs only the
    ''' shared tail. The navigation button shows a one-based position, for example "Line #3/7" when
    ''' Position is 2 of 7 lines.
    ''' </summary>
    Protected Overrides Sub UIReset()

        _uiStage = PartStages.Normal
        btnOK.Tag = ""
        ActionBar1.Enabled = True
        ActionBar1.FocusActionBox()


        WP.ReadOnlyMode()

        Dim line As Object = LinesBindingSource.Current
        ErrorProviderHandlesNotifyPropertyChanged(line, Nothing)

        ActionBar1.FocusActionBox()

        _specButtons.btnNavPosition.Text = String.Format(SatResourceProxy.ResStr("Line #{0}/{1}"), LinesBindingSource.Position + 1, LinesBindingSource.Count)
        Me.Update()
        SendMsg(SatResourceProxy.ResStr("Ready"))
    End Sub

    ''' <summary>
    ''' Switches the line fields to edit mode. The reference stays read-only for "Amend" and becomes
    ''' editable for other tags. On the basic tab, Amend puts the cursor in the period field. The
    ''' conversion-rate box is a tab stop only when amending, and the reporting amount is editable
    ''' only for users granted "&lt;J type&gt;.AmendReportAmt". The AR link source is "AR" for
    ''' ledger "A" and "AB" for any other ledger.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        _uiStage = PartStages.Amend
        navExtendedInfo.ToEditMode()
        If Me.JNavigator.SelectedItem.Equals(Me.navBasic) Then
            If btnOK.Tag = "Amend" Then
                TreferenceTextBox.ReadOnlyMode()
                Me.PeriodTextBox.Focus()
            Else
                TreferenceTextBox.ToEditMode()
                Me.TreferenceTextBox.Focus()
            End If
        ElseIf Not (btnOK.Tag = "Amend") Then
            TreferenceTextBox.ToEditMode()
            Me.TreferenceTextBox.Focus()
        End If
        JrnalLineTextBox.ReadOnlyMode()
        AccntCodeTextBox.ToEditMode()
        AmountTextBox.ToEditMode()
        OtherAmtTextBox.ToEditMode()
        ConvCodeTextBox.ToEditMode()
        ConvRateTextBox.ToEditMode()
        If btnOK.Tag = "Amend" Then
            ConvRateTextBox.TabStop = True
        Else
            ConvRateTextBox.TabStop = False
        End If

        TransDateTextBox.ToEditMode()
        PeriodTextBox.ToEditMode()
        DescriptnTextBox.ToEditMode()

        ExtDesc0TextBox.ToEditMode()
        ExtDate0TextBox.ToEditMode()

        AssetCodeTextBox.ToEditMode()
        AssetIndTextBox.ToEditMode()
        AssetSubTextBox.ToEditMode()
        DueDateTextBox.ToEditMode()
        DebitCreditTextBox.ToEditMode()

        If Permission.isPermited(String.Format("{0}.AmendReportAmt", GetType(J).ToString)) Then
            ReportAmtTextBox.ToEditMode()
        End If
        MemoAmtTextBox.ToEditMode()

        AnalT0TextBox.ToEditMode()
        AnalT1TextBox.ToEditMode()
        AnalT2TextBox.ToEditMode()
        AnalT3TextBox.ToEditMode()
        AnalT4TextBox.ToEditMode()
        AnalT5TextBox.ToEditMode()
        AnalT6TextBox.ToEditMode()
        AnalT7TextBox.ToEditMode()
        AnalT8TextBox.ToEditMode()
        AnalT9TextBox.ToEditMode()

        ActionBar1.Enabled = False
        If velvatixContext.CurrentLDG = "A" Then
            ARLink.LinkSourceCode = "AR"
        Else
            ARLink.LinkSourceCode = "AB"
        End If
        Me.ActionBar1.Update()
        Me.WP.Update()
        SendMsg(SatResourceProxy.ResStr("Amending"), SatResourceProxy.ResStr("Journal Line"))
    End Sub

End Class
End Namespace
