' Drives the journal-entry screen for whichever journal line is current in LinesBindingSource. It
' shows, hides and relabels entry boxes based on the line's slot needs, its account's template and
' the journal type. It also reacts to field validation, keeps the balance and the "Line #n/m"
' counter up to date, and moves the navigator between the basic and extended pages as focus moves.
' A move to another line runs linesBindingSource_PositionChanged, which calls DecorateTBoxes,
' which calls DecorateExtInfo. That last step reuses the _currentTemplate cache. Error icons work
' only after SetupErrorProvider has hooked the binding source, which then feeds FixErrorProvider
' and the property-change handler.
Imports Gizmox.WebGUI.Forms

Namespace LA
    Partial Class JEUI
        Inherits velvatix.UI.cmdUIPart

        ''' <summary>
        ''' Asks the current line, via NeedT, whether each of the ten slot keys "T0" to "T9"
        ''' applies, and shows or hides the matching Anal box. With no current line it returns
        ''' before touching any control.
        ''' </summary>
        Private Sub DecorateTBoxes()
            Try
                Dim l As BO.LA.JLine
                ' CType of an empty BindingSource's Current yields Nothing, so the check below
                ' also covers an empty line list.
                l = CType(Me.LinesBindingSource.Current, BO.LA.JLine)
                If l Is Nothing Then Exit Sub
                Dim B As Boolean
                B = l.NeedT("T0")
                Me.AnalT0TextBox.Visible = B
                B = l.NeedT("T1")
                Me.AnalT1TextBox.Visible = B
                B = l.NeedT("T2")
                Me.AnalT2TextBox.Visible = B
                B = l.NeedT("T3")
                Me.AnalT3TextBox.Visible = B
                B = l.NeedT("T4")
                Me.AnalT4TextBox.Visible = B
                B = l.NeedT("T5")
                Me.AnalT5TextBox.Visible = B
                B = l.NeedT("T6")
                Me.AnalT6TextBox.Visible = B
                B = l.NeedT("T7")
                Me.AnalT7TextBox.Visible = B
                B = l.NeedT("T8")
                Me.AnalT8TextBox.Visible = B
                B = l.NeedT("T9")
                Me.AnalT9TextBox.Visible = B
                ' The extended panel depends on the same line's account, so it is refreshed here
                ' after the slot boxes. WP is repainted last, once all visibility changes are
                ' done.
                Me.DecorateExtInfo()
                Me.WP.Update()
            Catch ex As Exception
                ' Failures here are only written to the text log and are not shown to the user,
                ' unlike the handlers that call SendMsg.
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Sets journal-type-level visibility in three groups: the asset fields follow AssetEntry,
        ''' the conversion fields follow Conversion, and the due date follows DueDateEntry. With an
        ''' empty JrnalType it exits first, so the controls keep whatever state they had.
        ''' </summary>
        Private Sub DecorateTextBoxes()
            If String.IsNullOrEmpty(Me._journal.JrnalType) Then Exit Sub
            Dim Ji As BO.LA.JDInfo
            Ji = Me._journal.JrnalTypeInfo
            Me.JrnalTypeLabel.Text = Ji.JournalName
            Dim l As Boolean = Ji.AssetEntry
            Me.AssetCode.Visible = l
            Me.AssetCodeTextBox.Visible = l
            Me.AssetIndTextBox.Visible = l
            Me.AssetSubTextBox.Visible = l
            Me.AssetInd.Visible = l
            Me.AssetSub.Visible = l
            Me.AssetNameKLabel.Visible = l

            l = Ji.Conversion
            Me.ConvCode.Visible = l
            Me.ConvCodeTextBox.Visible = l
            Me.ConvRateTextBox.Visible = l
            Me.OtherAmtTextBox.Visible = l
            Me.OtherAmt.Visible = l
            Me.ConvRate.Visible = l

            l = Ji.DueDateEntry
            Me.DueDateTextBox.Visible = l

            Me.Update()
        End Sub

        ''' <summary>
        ''' Holds the template that was last applied to the extended panel, so DecorateExtInfo
        ''' relabels controls only when the template changes. It is reset to Nothing when there is
        ''' no template, so the next non-empty template is always applied.
        ''' </summary>
        Private _currentTemplate As String
        ''' <summary>
        ''' Takes the template code from the line's account, with the journal type's
        ''' ExtendedDescTemplate passed to Nz as the alternative. The template then decides whether
        ''' the extended page is shown and which of its fields appear.
        ''' </summary>
        Private Sub DecorateExtInfo()

            Dim acline As BO.LA.JLine
            acline = Me.LinesBindingSource.Current
            If acline Is Nothing Then Exit Sub
            Dim T As String = acline.AccntInfo.EsrTemplate
            T = Helper.StrUtilities.Nz(T, acline.JrnalTypeInfo.ExtendedDescTemplate)

            If String.IsNullOrEmpty(T) Then
                Me.navExtendedInfo.Visible = False
                Me._currentTemplate = Nothing
            ElseIf T <> _currentTemplate Then

                Me._currentTemplate = T

                Dim Sd As BO.LA.SDDInfo
                ' The SDDInfo found for the template supplies a caption for each extended field.
                ' An empty caption means that field is not used.
                Sd = BO.LA.SDDInfoList.GetSDDInfo(T)

                If Not Sd.ShowExtendedLedgerInfo Then
                    Me.navExtendedInfo.Visible = False
                Else

                    ' Each field follows the same rule: a non-empty caption becomes the label text
                    ' and shows both the label and its box, while an empty caption hides both and
                    ' leaves the old label text in place.
                    If Not String.IsNullOrEmpty(Sd.VchrNum) Then
                        VchrNumLabel.Text = Sd.VchrNum
                        Me.VchrNumLabel.Visible = True
                        Me.VchrNumKryptonTextBox.Visible = True
                    Else
                        Me.VchrNumLabel.Visible = False
                        Me.VchrNumKryptonTextBox.Visible = False
                    End If
                    Dim B As Boolean


                    ' The fields come in four numbered groups, each with a date, a document
                    ' number, a prefix and a description. For example, if ExtDate1 is "Posted" and
                    ' DocNumber1 is empty, ExtDate1Label reads "Posted" and both DocNumber1
                    ' controls are hidden.
                    B = Not String.IsNullOrEmpty(Sd.ExtDate1)
                    Me.ExtDate1Label.Visible = B
                    Me.ExtDate1KryptonTextBox.Visible = B
                    If B Then Me.ExtDate1Label.Text = Sd.ExtDate1
                    B = Not String.IsNullOrEmpty(Sd.DocNumber1)
                    Me.DocNumber1Label.Visible = B
                    Me.DocNumber1KryptonTextBox.Visible = B
                    If B Then Me.DocNumber1Label.Text = Sd.DocNumber1
                    B = Not String.IsNullOrEmpty(Sd.DocNumPref1)
                    Me.DocNumPref1Label.Visible = B
                    Me.DocNumPref1KryptonTextBox.Visible = B
                    If B Then Me.DocNumPref1Label.Text = Sd.DocNumPref1
                    B = Not String.IsNullOrEmpty(Sd.ExtDesc1)
                    If B Then ExtDesc1Label.Text = Sd.ExtDesc1
                    Me.ExtDesc1Label.Visible = B
                    Me.ExtDesc1KryptonTextBox.Visible = B

                    B = Not String.IsNullOrEmpty(Sd.ExtDate2)
                    Me.ExtDate2Label.Visible = B
                    Me.ExtDate2KryptonTextBox.Visible = B
                    If B Then Me.ExtDate2Label.Text = Sd.ExtDate2
                    B = Not String.IsNullOrEmpty(Sd.DocNumber2)
                    Me.DocNumber2Label.Visible = B
                    Me.DocNumber2KryptonTextBox.Visible = B
                    If B Then Me.DocNumber2Label.Text = Sd.DocNumber2
                    B = Not String.IsNullOrEmpty(Sd.DocNumPref2)
                    Me.DocNumPref2Label.Visible = B
                    Me.DocNumPref2KryptonTextBox.Visible = B
                    If B Then Me.DocNumPref2Label.Text = Sd.DocNumPref2
                    B = Not String.IsNullOrEmpty(Sd.ExtDesc2)
                    If B Then ExtDesc2Label.Text = Sd.ExtDesc2
                    Me.ExtDesc2Label.Visible = B
                    Me.ExtDesc2KryptonTextBox.Visible = B

                    B = Not String.IsNullOrEmpty(Sd.ExtDate3)
                    Me.ExtDate3Label.Visible = B
                    Me.ExtDate3KryptonTextBox.Visible = B
                    If B Then Me.ExtDate3Label.Text = Sd.ExtDate3
                    B = Not String.IsNullOrEmpty(Sd.DocNumber3)
                    Me.DocNumber3Label.Visible = B
                    Me.DocNumber3KryptonTextBox.Visible = B
                    If B Then Me.DocNumber3Label.Text = Sd.DocNumber3
                    B = Not String.IsNullOrEmpty(Sd.DocNumPref3)
                    Me.DocNumPref3Label.Visible = B
                    Me.DocNumPref3KryptonTextBox.Visible = B
                    If B Then Me.DocNumPref3Label.Text = Sd.DocNumPref3
                    B = Not String.IsNullOrEmpty(Sd.ExtDesc3)
                    If B Then ExtDesc3Label.Text = Sd.ExtDesc3
                    Me.ExtDesc3Label.Visible = B
                    Me.ExtDesc3KryptonTextBox.Visible = B

                    B = Not String.IsNullOrEmpty(Sd.ExtDate4)
                    Me.ExtDate4Label.Visible = B
                    Me.ExtDate4KryptonTextBox.Visible = B
                    If B Then Me.ExtDate4Label.Text = Sd.ExtDate4
                    B = Not String.IsNullOrEmpty(Sd.DocNumber4)
                    Me.DocNumber4Label.Visible = B
                    Me.DocNumber4KryptonTextBox.Visible = B
                    If B Then Me.DocNumber4Label.Text = Sd.DocNumber4
                    B = Not String.IsNullOrEmpty(Sd.DocNumPref4)
                    Me.DocNumPref4Label.Visible = B
                    Me.DocNumPref4KryptonTextBox.Visible = B
                    If B Then Me.DocNumPref4Label.Text = Sd.DocNumPref4
                    B = Not String.IsNullOrEmpty(Sd.ExtDesc4)
                    If B Then ExtDesc4Label.Text = Sd.ExtDesc4
                    Me.ExtDesc4Label.Visible = B
                    Me.ExtDesc4KryptonTextBox.Visible = B

                    ' The page is made visible only after every field in it has been set.
                    Me.navExtendedInfo.Visible = True
                End If
            End If
            ' This runs on every path, including the ones that hide the panel or leave it
            ' unchanged.
            Me.Update()
        End Sub


        Private Sub Check_Treference()
        End Sub

        ''' <summary>
        ''' Expands two shortcut values typed as a reference. "+" is replaced by the journal's
        ''' TakeTreference(True) result, and "?" by the latest reference found for the journal type.
        ''' Any other text is kept as typed, and errors go to SendMsg.
        ''' </summary>
        Private Sub TreferenceTextBox_Validated(sender As Object, e As EventArgs) Handles TreferenceTextBox.Validated
            Try
                Dim l As BO.LA.JLine
                l = Me.LinesBindingSource.Current
                If l Is Nothing Then Exit Sub
                If l.Treference = "+" Then
                    l.Treference = Me._journal.TakeTreference(True)
                ElseIf l.Treference = "?" Then
                    l.Treference = BO.LA.SNInfo.DetectLedgerLatestRef(Me._journal.JrnalType)
                End If
                Me.Check_Treference()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Once an account code is entered, the slot boxes and extended panel are redrawn for that
        ''' account. Then the preset chosen by the journal type's preset code and the line's
        ''' ReferenceLine is applied, and finally the conversion is set from the account code.
        ''' Nothing is caught here, so an exception reaches the caller.
        ''' </summary>
        Private Sub AccntCodeTextBox_Validated(sender As Object, e As EventArgs) Handles AccntCodeTextBox.Validated
            Dim ln As BO.LA.JLine
            ln = Me.LinesBindingSource.Current
            If ln Is Nothing Then Exit Sub
            Me.DecorateTBoxes()
            Dim sPi As BO.LA.JPLInfo
            sPi = BO.LA.JPLInfoList.GetJPLInfo(Me._journal.JrnalTypeInfo.JournalPresetCode, ln.ReferenceLine)
            sPi.ApplyPresetForTCode(ln)
            ln.SetConvByAccountCode()
            Me.Check_Treference()
        End Sub
        ''' <summary>
        ''' A blank or whitespace-only asset code makes the index and sub boxes read-only and clears
        ''' the asset name. Any other code makes them editable and shows the description from
        ''' ARInfoList. The sender and e arguments are not used, so PositionChanged calls this with
        ''' Nothing.
        ''' </summary>
        Private Sub AssetCodeTextBox_Validated(sender As Object, e As EventArgs) Handles AssetCodeTextBox.Validated
            Dim B As Boolean
            B = String.IsNullOrEmpty(Me.AssetCodeTextBox.Text.Trim)
            If B Then
                Me.AssetIndTextBox.ReadOnlyMode
                Me.AssetSubTextBox.ReadOnlyMode
            Else
                Me.AssetIndTextBox.ToEditMode
                Me.AssetSubTextBox.ToEditMode
            End If
            Me.AssetNameKLabel.Visible = Not B
            If Not B Then
                Me.AssetNameKLabel.Text = BO.FA.ARInfoList.GetDescription(Me.AssetCodeTextBox.Text.Trim)
            Else
                Me.AssetNameKLabel.Text = String.Empty
            End If
        End Sub
        ''' <summary>
        ''' Also handles OtherAmtTextBox gaining focus. With no conversion code, focus that lands on
        ''' the other-amount box is sent on to AmountTextBox. With a code, both conversion boxes
        ''' become editable and the other-amount box is selected.
        ''' </summary>
        Private Sub ConvCodeTextBox_Validated(sender As Object, e As EventArgs) Handles ConvCodeTextBox.Validated, OtherAmtTextBox.GotFocus
            Dim B As Boolean
            B = String.IsNullOrEmpty(Me.ConvCodeTextBox.Text.Trim)
            If B Then
                Me.ConvRateTextBox.ReadOnlyMode
                Me.OtherAmtTextBox.ReadOnlyMode
                If Me.OtherAmtTextBox.Focused Then
                    Me.AmountTextBox.Focus
                    Me.AmountTextBox.Select
                End If
            Else
                Me.ConvRateTextBox.ToEditMode
                Me.OtherAmtTextBox.ToEditMode
                'This screws autofocus.. when selecting course of account
                If Not Me.OtherAmtTextBox.Focused Then Me.OtherAmtTextBox.Select
            End If
            ' Only the basic page is repainted, because all the controls touched here are on it.
            Me.navBasic.Update()
        End Sub

        ''' <summary>
        ''' The balance is recalculated when a line is added or deleted, or when Amount, OtherAmt,
        ''' D_C or ConvRate changes. Adds and deletes exit early, so the line counter text is
        ''' refreshed only on the other change types.
        ''' </summary>
        Private Sub LinesBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles LinesBindingSource.ListChanged

            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemDeleted Or e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then
                Me._journal.RecalculateBalance()
                Exit Sub
            Else
                ' Changes without a PropertyDescriptor, such as list resets, skip the
                ' recalculation but still refresh the counter.
                If Not e.PropertyDescriptor Is Nothing Then
                    If e.PropertyDescriptor.Name = "Amount" Or e.PropertyDescriptor.Name = "OtherAmt" Or e.PropertyDescriptor.Name = "D_C" Or e.PropertyDescriptor.Name = "ConvRate" Then
                        Me._journal.RecalculateBalance()
                    End If
                End If
            End If

            ' The format string goes through ResStr before the numbers are filled in. Position is
            ' zero-based, so the second of five lines shows as "Line #2/5".
            Me._specButtons.btnNavPosition.Text = String.Format(velvatix.Helper.SatResourceProxy.ResStr("Line #{0}/{1}"), _
                                                                 Me.LinesBindingSource.Position + 1, _
                                                                 Me.LinesBindingSource.Count)

        End Sub

        ''' <summary>
        ''' Brings the whole screen in line with the newly current line: the prompt, the slot and
        ''' extended boxes, then the asset and conversion states (by calling their Validated
        ''' handlers directly), and finally UIReset.
        ''' </summary>
        Private Sub linesBindingSource_PositionChanged(sender As Object, e As EventArgs) Handles LinesBindingSource.PositionChanged
            Try
                Dim L As BO.LA.JLine
                L = Me.LinesBindingSource.Current
                If L Is Nothing Then Exit Sub
                Me._specButtons.ExtendedDesc.Text = L.Prompt
                Me.DecorateTBoxes()

                Me.AssetCodeTextBox_Validated(Nothing, Nothing)
                ' With a conversion code present, this selects OtherAmtTextBox, so moving to such
                ' a line can move focus there before UIReset runs.
                Me.ConvCodeTextBox_Validated(Nothing, Nothing)
                Me.UIReset()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' UIAmend runs only when CommitEntry throws, after the error has been shown.
        ''' </summary>
        Private Sub EndEntry(sender As Object, e As EventArgs) Handles btnOK.Click
            Try
                Me.CommitEntry()
            Catch ex As Exception
                SendMsg(ex)
                UIAmend()
            End Try
        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            ' Cancelling reuses the "Escape" command route and has no cancel logic of its own.
            Me.RouteCommand("Escape")
        End Sub

        Private Sub lbConvCode_LinkClicked(sender As Object, e As EventArgs) Handles ConvCode.LinkClicked
            ' The link labels send a lookup command with the box's text, trimmed at the end only:
            ' "CN" for conversion, "CA" for account and "AR" for asset.
            Me.SendCmd("CN", Me.ConvCodeTextBox.Text.TrimEnd)
        End Sub

        Private Sub AccntCode_LinkClicked(sender As Object, e As EventArgs) Handles AccntCode.LinkClicked
            Me.SendCmd("CA", Me.AccntCodeTextBox.Text.TrimEnd)
        End Sub

        Private Sub AssetCode_LinkClicked(sender As Object, e As EventArgs) Handles AssetCode.LinkClicked
            Me.SendCmd("AR", Me.AssetCodeTextBox.Text.TrimEnd)
        End Sub

        ''' <summary>
        ''' Entering any extended-info box while the basic page is selected switches the navigator
        ''' to the extended page. KryptonTextBox_Enter does the reverse for the reference, period
        ''' and date boxes.
        ''' </summary>
        Private Sub Extended_Enter(sender As Object, e As EventArgs) Handles VchrNumKryptonTextBox.Enter, ExtDesc1KryptonTextBox.Enter, ExtDesc2KryptonTextBox.Enter, ExtDesc3KryptonTextBox.Enter, ExtDesc4KryptonTextBox.Enter,
                                                                 ExtDate1KryptonTextBox.Enter, ExtDate2KryptonTextBox.Enter, ExtDate3KryptonTextBox.Enter, ExtDate4KryptonTextBox.Enter,
                                                                 DocNumber1KryptonTextBox.Enter, DocNumber2KryptonTextBox.Enter, DocNumber3KryptonTextBox.Enter, DocNumber4KryptonTextBox.Enter,
                                                                 DocNumPref1KryptonTextBox.Enter, DocNumPref2KryptonTextBox.Enter, DocNumPref3KryptonTextBox.Enter, DocNumPref4KryptonTextBox.Enter
            If Me.JNavigator.SelectedItem.Equals(Me.navBasic) Then
                Me.JNavigator.SelectedItem = Me.navExtendedInfo
                Exit Sub
            End If
        End Sub

        Private Sub KryptonTextBox_Enter(sender As Object, e As EventArgs) Handles TreferenceTextBox.Enter, PeriodTextBox.Enter, TransDateTextBox.Enter
            If Me.JNavigator.SelectedItem.Equals(Me.navExtendedInfo) Then
                Me.JNavigator.SelectedItem = Me.navBasic
                Exit Sub
            End If
        End Sub

        ''' <summary>
        ''' Does anything only when the error provider's DataSource is a BindingSource. Each call
        ''' adds another CurrentItemChanged handler, so it should run once.
        ''' </summary>
        Private Sub SetupErrorProvider()
            If Not Me.ErrorProvider1.DataSource Is Nothing AndAlso TypeOf Me.ErrorProvider1.DataSource Is BindingSource Then
                Dim bs As BindingSource = Me.ErrorProvider1.DataSource
                AddHandler bs.CurrentItemChanged, AddressOf FixErrorProvider
            End If
        End Sub

        ''' <summary>
        ''' Removing the handler before adding it keeps an item that becomes current again from
        ''' being subscribed twice.
        ''' </summary>
        Private Sub FixErrorProvider(ByVal sender As Object, ByVal e As EventArgs)
            Dim bs As BindingSource = DirectCast(Me.ErrorProvider1.DataSource, BindingSource)
            If bs.Current Is Nothing Then Exit Sub
            ' If the object in BindingSource has property Change support then...
            If TypeOf bs.Current Is System.ComponentModel.INotifyPropertyChanged Then
                Dim myObject As System.ComponentModel.INotifyPropertyChanged = DirectCast(bs.Current, System.ComponentModel.INotifyPropertyChanged)
                RemoveHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
                AddHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
            End If
        End Sub

        ''' <summary>
        ''' On any property change of an item that implements IDataErrorInfo, every binding of the
        ''' source is rechecked, not only the changed property. This way, errors that depend on
        ''' other fields are refreshed too.
        ''' </summary>
        Private Sub ErrorProviderHandlesNotifyPropertyChanged(ByVal myObject As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
            If Not TypeOf myObject Is System.ComponentModel.IDataErrorInfo Then
                Exit Sub
            End If
            Dim dataErrorInfo As System.ComponentModel.IDataErrorInfo = DirectCast(myObject, System.ComponentModel.IDataErrorInfo)
            If Not TypeOf Me.ErrorProvider1.DataSource Is BindingSource Then
                Exit Sub
            End If
            Dim bs As BindingSource = DirectCast(Me.ErrorProvider1.DataSource, BindingSource)
            ' myObject is the object on the Form with property change support
            For Each b As Binding In bs.CurrencyManager.Bindings
                ' The binding member, for example "Amount", is the key passed to the item's error
                ' indexer. The ErrorProvider treats an empty result as no error.
                Dim s As String = b.BindingMemberInfo.BindingMember
                ErrorProvider1.SetIconPadding(b.Control, 3)
                ErrorProvider1.SetIconAlignment(b.Control, ErrorIconAlignment.MiddleLeft)
                ErrorProvider1.SetError(b.Control, dataErrorInfo(s))
            Next
        End Sub


    End Class
End Namespace
