' Sets up the command bar, shows validation errors next to bound controls, and acts on closed
' dialogs for a record whose lines are edited through MlinesBindingSource. For error display,
' SetupErrorProvider hooks the binding source so that each new current item gets a PropertyChanged
' handler, and that handler refreshes the error icon of every bound control. DialogClosed chooses
' a branch by the sender's type and then its Name, and passes anything it does not match to the
' base class. The script methods pick the CMDInfo entries with Status 0 whose CallingPoint
' contains a given text, build DataTables from _m.Mlines and pass them to Validate_UpdateBO or
' RunTemplateBaseCommand.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace PI
Partial Class MEUI
    Inherits velvatix.UI.cmdUIPart

    ''' <summary>
    ''' Commands are passed to ActionBar1 in the order written here, and MakeupMyButtons runs last,
    ''' after every command and SpecCmd1 have been set.
    ''' </summary>
    Private Sub DecorateActionBar()
        Try
            ActionBar1.ShortCmdMap = shortCmdMap
            ActionBar1.AddCommand("Create")
            ActionBar1.AddCommand("Amend")
            ActionBar1.AddCommand("Delete")
            ActionBar1.AddCommand("Copy")
            ActionBar1.AddCommand("TransferOut")
            ActionBar1.AddCommand("View")

            ActionBar1.AddCommand("Seperator")
            ActionBar1.AddCommand("Hold")
            ActionBar1.AddCommand("Post")
            ActionBar1.AddCommand("Seperator")

            ' User-defined line commands are looked up by MLine's schema name, not by the type's
            ' ToString as in the script methods below, and suspended ones are dropped.
            Dim cmdsLine As List(Of BO.CMDInfo) = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.PI.MLine).ToClassSchemaName()).Where(Function(_cmd) Not _cmd.IsSuspended).ToList
            If cmdsLine.Count > 0 Then
                ' Each command with a ButtonName gets its own entry, so ButtonName "Recalc"
                ' becomes "cmd_Recalc".
                Dim dropDownCMDs = cmdsLine.Where(Function(cmd) Not String.IsNullOrEmpty(cmd.ButtonName)).ToList()
                If (dropDownCMDs.Count > 0) Then
                    For Each cmd In dropDownCMDs
                        Dim btnName = String.Format("cmd_{0}", cmd.ButtonName)
                        ActionBar1.AddCommand(btnName)
                    Next
                End If

                ' One shared "Command" entry stands for all commands without a button name, e.g. 5
                ' active commands with 3 named give three cmd_ entries plus one "Command"; its
                ' selector result is handled in the "Command" branch of DialogClosed.
                If dropDownCMDs.Count < cmdsLine.Count Then
                    ActionBar1.AddCommand("Command")
                End If

            End If

            ActionBar1.AddCommand("Document")
            ActionBar1.SpecCmd1 = "Print"
            ActionBar1.MakeupMyButtons()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works only when the ErrorProvider is bound to a BindingSource, and each call adds another
    ''' CurrentItemChanged subscription, so it is meant to be called once.
    ''' </summary>
    Private Sub SetupErrorProvider()
        If (Not ErrorProvider1.DataSource Is Nothing) Then
            If (TypeOf (ErrorProvider1.DataSource) Is BindingSource) Then
                Dim ed As BindingSource = CType(ErrorProvider1.DataSource, BindingSource)
                AddHandler ed.CurrentItemChanged, AddressOf FixErrorProvider
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs each time the current item changes and attaches the property-change handler to the new
    ''' current object.
    ''' </summary>
    Private Sub FixErrorProvider(ByVal sender As Object, ByVal e As EventArgs)
        Dim ed As BindingSource = CType(ErrorProvider1.DataSource, BindingSource)
        If (ed.Current Is Nothing) Then Return
        If TypeOf (ed.Current) Is System.ComponentModel.INotifyPropertyChanged Then
            Dim n As System.ComponentModel.INotifyPropertyChanged = ed.Current
            ' Removing before adding keeps at most one subscription on an object that becomes
            ' current more than once.
            RemoveHandler n.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
            AddHandler n.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
        End If
    End Sub
    ''' <summary>
    ''' On any property change, errors are worked out again for every bound control, not just the
    ''' changed property, so an error that depends on several fields shows on each of them.
    ''' </summary>
    Private Sub ErrorProviderHandlesNotifyPropertyChanged(ByVal myObject As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        Dim ctrl As Gizmox.WebGUI.Forms.Control = ActiveControl
        If (TypeOf (myObject) Is System.ComponentModel.IDataErrorInfo) Then
            Dim d As System.ComponentModel.IDataErrorInfo = CType(myObject, System.ComponentModel.IDataErrorInfo)
            If (TypeOf (ErrorProvider1.DataSource) Is BindingSource) Then
                Dim bs As BindingSource = CType(ErrorProvider1.DataSource, BindingSource)
                For Each b As Binding In bs.CurrencyManager.Bindings
                    Dim bindingField As String = b.BindingMemberInfo.BindingMember
                    ErrorProvider1.SetIconPadding(b.Control, 3)
                    ErrorProvider1.SetIconAlignment(b.Control, Gizmox.WebGUI.Forms.ErrorIconAlignment.MiddleLeft)
                    ' The message for a control comes from IDataErrorInfo's indexer with the
                    ' binding's member name, e.g. a control bound to "Quantity" shows
                    ' d.Item("Quantity").
                    ErrorProvider1.SetError(b.Control, d.Item(bindingField))
                Next
                ' Focus goes back to the control that was active before the error icons were
                ' updated.
                If (Not ctrl Is Nothing) Then ctrl.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handle the confirm is yes(Close button clicked) by dialog on related UI part
    ''' But not each dialog has different values, it will ask different dialog from the specified UI part.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Any exception from a branch is caught below and shown through SendMsg.
        Try
            'this is more clear structure than the method in cmdPart
            If (Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector) Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                Select Case vs.Name
                    Case "Report", "Print", "Excel", "Word"
                        ' The selector's Name is passed on as the output kind and ReturnID as the
                        ' template id; the attached string, or "" when nothing is attached, is the
                        ' extra argument.
                        If (vs.DialogResult = DialogResult.OK) Then
                            Dim reportTemplateID As String = vs.ReturnID
                            If Not vs.GetAttachedData Is Nothing Then
                                Dim AdditionalString As String = vs.GetAttachedDataAsString
                                FlexcelOuput_Asked(vs.Name, reportTemplateID, AdditionalString)
                            Else
                                FlexcelOuput_Asked(vs.Name, reportTemplateID, "")
                            End If
                        Else
                            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                        End If
                    Case "Command"
                        If vs.DialogResult = DialogResult.OK Then
                            ' A command always runs against the current line together with _m;
                            ' with no current line or an empty ReturnID, nothing happens.
                            Dim curM As BO.PI.MLine = MlinesBindingSource.Current
                            If (Not curM Is Nothing) Then
                                Dim cmdId As String = vs.ReturnID
                                If Not String.IsNullOrEmpty(cmdId) Then
                                    Dim aCmd As BO.CMDInfo = BO.CMDInfoList.GetCMDInfoByID(cmdId)
                                    ' Status 1 (closed) and 2 (suspended) only produce a message;
                                    ' any other status runs the command and refreshes the part if
                                    ' the command asks for it.
                                    If (aCmd.Status = 1) Then
                                        SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                                    ElseIf (aCmd.Status = 2) Then
                                        SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                                    Else
                                        RunUserDefinedCommandME(aCmd, _m, curM)
                                        If aCmd.RefreshAfterRunning Then RefreshUIPart()
                                    End If
                                End If
                            End If

                        End If
                    Case "ClearDown", "Clear"
                        If (vs.DialogResult = DialogResult.OK) Then
                            ' ReturnID here is a user code, and that user's locking transactions
                            ' are released before the part refreshes.
                            Dim userCodeWithLockingTrans As String = vs.ReturnID
                            BO.LA.LQList.UnlockTransForUser(userCodeWithLockingTrans)
                            SendMsg(SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), userCodeWithLockingTrans)
                            RefreshUIPart()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf (Not Sender Is Nothing AndAlso TypeOf (Sender) Is ConfirmDialog) Then
                Dim cfdlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                Select Case cfdlg.Name
                    Case "CheckQuantity"
                        ' OK accepts the quantity; otherwise the attached text is shown and focus
                        ' returns to the quantity box.
                        If (cfdlg.DialogResult = DialogResult.OK) Then
                            Exit Sub
                        Else
                            Dim msg As String = cfdlg.GetAttachedDataAsString
                            SendMsg(msg)
                            QuantityTextBox.Focus()
                        End If
                    Case "CheckQuantityOfM"
                        If (cfdlg.DialogResult = DialogResult.OK) Then
                            Exit Sub
                        Else
                            Dim msg As String = cfdlg.GetAttachedDataAsString
                            ' Declining at the whole-record level passes the attached text to
                            ' BusinessRuleStop instead of only showing it.
                            ExceptionThower.BusinessRuleStop(msg)

                        End If
                    ' The two zero-quantity branches differ only in the reported action:
                    ' cancelling returns to the quantity box, OK commits the edit, stores the line
                    ' as PrevLine and resets the form.
                    Case "ZeroQuantityConfirmed_Create"
                        If (cfdlg.DialogResult <> DialogResult.OK) Then
                            QuantityTextBox.Focus()
                            Exit Sub
                        Else
                            MlinesBindingSource.EndEdit()
                            _m.Mlines.PrevLine = MlinesBindingSource.Current
                            UIReset()
                            SendMsg(String.Format(SatResourceProxy.ResStr("AmendCreateResult {0}"), SatResourceProxy.ResStr("Create")))
                        End If
                    Case "ZeroQuantityConfirmed_Amend"
                        If (cfdlg.DialogResult <> DialogResult.OK) Then
                            QuantityTextBox.Focus()
                            Exit Sub
                        Else
                            MlinesBindingSource.EndEdit()
                            _m.Mlines.PrevLine = MlinesBindingSource.Current
                            UIReset()
                            SendMsg(String.Format(SatResourceProxy.ResStr("AmendCreateResult {0}"), SatResourceProxy.ResStr("AMEND")))

                        End If
                    Case "Delete"
                        If (cfdlg.DialogResult = DialogResult.OK) Then
                            ' The tag and PrevLine are set before RemoveCurrent, because
                            ' afterwards Current no longer points at the deleted line; CommitEntry
                            ' then runs with the "Delete" tag.
                            Me.btnOK.Tag = "Delete"
                            _m.Mlines.PrevLine = MlinesBindingSource.Current
                            MlinesBindingSource.RemoveCurrent()
                            CommitEntry(Nothing, Nothing)
                        End If
                    Case "Copy" 'ask copy line or not
                        If cfdlg.DialogResult = DialogResult.OK Then
                            ' The attached data is the line chosen for copying; the binding source
                            ' moves to its clone before CommitEntry runs.
                            Dim lineNeedToBeCopied As BO.PI.MLine = cfdlg.GetAttachedData
                            Dim newClonedLine = lineNeedToBeCopied.CloneLine()
                            MlinesBindingSource.Position = MlinesBindingSource.IndexOf(newClonedLine)
                            CommitEntry(Nothing, Nothing)
                        End If
                    Case "Print"
                        If cfdlg.DialogResult = DialogResult.OK Then
                            ' Lists the "JL" layouts in a selector named "Print", and its result
                            ' comes back through the ValueSelector "Print" branch above; the
                            ' attached integer is passed through to the selector.
                            Dim availableLayouts As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("JL")
                            Dim S1 As Integer = cfdlg.GetAttachedDataAsInteger
                            ValueSelector.SelectValueNondialog(availableLayouts, Me, SatResourceProxy.ResStr("Ledger definition doesn't have a default layout. Please select one layout below"), "Print", S1, Nothing, "")
                        End If
                    Case "Close"
                        If (cfdlg.DialogResult = DialogResult.OK) Then
                            MyBase.Close()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select

            ElseIf (Not Sender Is Nothing AndAlso TypeOf (Sender) Is ListSelector) Then
                Dim ls As ListSelector = CType(Sender, ListSelector)
                If (ls.DialogResult = DialogResult.OK) Then
                    If Not String.IsNullOrEmpty(ls.RetID) Then
                        ' The selector's RetID is matched against each item's ToString; if several
                        ' items match, each match refreshes and the last one stays current.
                        For Each item In CType(MlinesBindingSource.DataSource, IEnumerable)
                            If item.ToString = ls.RetID Then
                                MlinesBindingSource.Position = MlinesBindingSource.IndexOf(item)
                                RefreshUIPart()
                            End If
                        Next
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' Reached after normal completion or a caught exception; the Exit Sub branches above
        ' return without reaching it.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Without a current line the result is an empty list. Otherwise it holds the record's dataset
    ''' tables plus one table named "line" with just the current line, so templates see the record
    ''' and the line being edited.
    ''' </summary>
    Protected Overrides Function GetDataForBackingTemplate() As List(Of DataTable)
        Dim tbs As New List(Of DataTable)
        If Not MlinesBindingSource Is Nothing AndAlso Not MlinesBindingSource.Current Is Nothing Then

            tbs = BO.DataSetFactory.GetMQDataset(_m)
            Dim mline As BO.PI.MLine = CType(MlinesBindingSource.Current, BO.PI.MLine)
            Dim mlines As New List(Of BO.PI.MLine)
            mlines.Add(mline)
            Dim shredder As New BO.ObjectShredder(Of BO.PI.MLine)()
            ' Shredding with OverwriteChanges loads the line's values as the table's current
            ' values.
            Dim mlinetable As DataTable = shredder.Shred(mlines, Nothing, LoadOption.OverwriteChanges)
            mlinetable.TableName = "line"
            tbs.Add(mlinetable)

        End If
        Return tbs
    End Function

    ''' <summary>
    ''' Values coming back from a template are copied by name onto the properties of the current
    ''' line; without a current line they are ignored.
    ''' </summary>
    Protected Overrides Sub PushVariablesBacktoTheForm(_variables As System.Collections.Generic.Dictionary(Of String, String))
        If Not MlinesBindingSource Is Nothing AndAlso Not MlinesBindingSource.Current Is Nothing Then
            Dim line As BO.PI.MLine = CType(MlinesBindingSource.Current, BO.PI.MLine)
            Csla.Data.DataMapper.Map(_variables, line, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs each active record-level command whose CallingPoint contains "BeforePosting"; the check
    ''' is a substring test, so "BeforePosting,AfterPosting" matches here and in the after-posting
    ''' pass.
    ''' </summary>
    Private Sub Script_M_Validation()
        If _m Is Nothing Then Exit Sub
        Dim ci_list As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.PI.M).ToString)
        For Each ci In ci_list
            If ci.Status = 0 AndAlso ci.CallingPoint.Contains("BeforePosting") Then
                ProcessM(ci)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds one table of all lines plus a BatchNo column whose default value is the record's
    ''' batch number, names it after the record type and validates it against _m.
    ''' </summary>
    Private Sub ProcessM(info As BO.CMDInfo)
        If (_m Is Nothing) Then Return
        Dim table As DataTable = BO.List2Table.CreateTable(_m.Mlines, "")
        Dim column As New DataColumn("BatchNo")
        column.DefaultValue = _m.BatchNo
        table.Columns.Add(column)
        table.TableName = _m.GetType().ToString().Leaf
        Dim tbls As New List(Of DataTable)
        tbls.Add(table)
        Validate_UpdateBO(info, tbls, _m)
    End Sub

    ''' <summary>
    ''' The _m parameter hides the field of the same name, so the posted record passed in is what
    ''' gets scripted, not the form's current record.
    ''' </summary>
    Private Sub Script_M_AfterPosting(_m As BO.PI.M, postTarget As String)
        If _m Is Nothing Then Exit Sub
        Dim ci_list As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.PI.M).ToString)
        For Each ci In ci_list
            ' Builds the same table as ProcessM for each matching command, but runs it as a
            ' template command instead of validating.
            If ci.Status = 0 AndAlso ci.CallingPoint.Contains("AfterPosting") Then
                Dim table As DataTable = BO.List2Table.CreateTable(_m.Mlines, "")
                Dim column As New DataColumn("BatchNo")
                column.DefaultValue = _m.BatchNO
                table.Columns.Add(column)
                table.TableName = _m.GetType().ToString().Leaf
                Dim tbls As New List(Of DataTable)
                tbls.Add(table)

                RunTemplateBaseCommand(ci, tbls, Nothing, False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Commands are found by the line's runtime type name, and those whose CallingPoint contains
    ''' "Edit" run for this line.
    ''' </summary>
    Private Sub Script_MLine_Validation(line As BO.PI.MLine)
        Dim ci_list As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(line.GetType.ToString)
        For Each ci In ci_list
            If ci.Status = 0 AndAlso ci.CallingPoint.Contains("Edit") Then
                ProcessMLine(ci, line)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs only in the Draft stage; in any other stage the line is not scripted.
    ''' </summary>
    Private Sub ProcessMLine(info As BO.CMDInfo, line As BO.PI.MLine)
        If line Is Nothing Then Exit Sub

        If (_uiStage = PartStages.Draft) Then
            ' The first table holds all of the record's lines with a JrnalNo column defaulting to
            ' the batch number, and is named after the record type.
            Dim tableM As DataTable = BO.List2Table.CreateTable(_m.Mlines, "")
            Dim columnM As New DataColumn("JrnalNo")
            columnM.DefaultValue = _m.BatchNo
            tableM.Columns.Add(columnM)
            tableM.TableName = _m.GetType().ToString().Leaf

            Dim lines As New List(Of BO.PI.MLine)
            lines.Add(line)
            ' The second table holds only the edited line and is named after the line type, so a
            ' script can tell the whole set from the edited row.
            Dim tableLine As DataTable = BO.List2Table.CreateTable(lines, "")
            tableLine.TableName = line.GetType.ToString().Leaf


            Dim tableList As New List(Of DataTable)
            tableList.Add(tableM)
            tableList.Add(tableLine)

            ' Unlike ProcessM, the result is applied to the line rather than to _m.
            Validate_UpdateBO(info, tableList, line)
        End If

    End Sub

End Class
End Namespace
