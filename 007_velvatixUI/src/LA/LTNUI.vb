' Edits one transaction record: a binding source shows the record, and a contract chosen by the
' user filters lists and reports and is given to new records. The record lives in the base class's
' _obj through the _LTN property, and the chosen contract in _ctr. Picking a contract is split
' into two steps: RouteCommand opens a ValueSelector, and DialogClosed reads the result, updates
' _ctr and relabels the contract button. RouteCommand also stores each command in WP.Tag, so
' CommitCommand can later either save and complete it or run it. On load the record is bound, put
' in amend or reset mode, bound again, and value fields with no caption are hidden.
Imports velvatix.BO.LA
Imports velvatix.BO
Imports velvatix.BO.RE
Imports velvatix.Helper

Namespace LA
Partial Public Class LTNUI

    ''' <summary>
    ''' Inserted first among the special buttons on load; its Name, together with "Select", is the
    ''' name RouteCommand and DialogClosed check for contract selection.
    ''' </summary>
    Private WithEvents miniContract As New Gizmox.WebGUI.Forms.Button ' mini contract

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            PartTitle = SatResourceProxy.ResStr("LTN")
        End Get
    End Property

    ''' <summary>The contract of the transaction, as the contract button shows it.</summary>
    Private _ctr As CTRInfo

    ''' <summary>
    ''' The transaction the loan inquiry hands over (to create or amend) comes as the arguments'
    ''' object, one to examine by its line id; else a new one is entered.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A record object passed in wins over an ID, and the ID must be integer text; for example,
        ' an ID of "42" with no record object loads GetLTN(42), and anything else starts a new
        ' record.
        If args IsNot Nothing AndAlso TypeOf args.BO Is LTN Then
            _LTN = args.BO
        ElseIf args IsNot Nothing AndAlso args.ID.isInteger Then
            _LTN = LTN.GetLTN(CInt(args.ID))
        Else
            _LTN = LTN.NewLTN(0)
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the base class's _obj, so the base class and this form always work on the same
    ''' record object.
    ''' </summary>
    Private Property _LTN() As LTN
        Get
            Return CType(_obj, LTN)
        End Get
        Set(ByVal value As LTN)
            _obj = value
        End Set
    End Property

    Private Sub LTNUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me._specButtons.insert(0, miniContract)
        miniContract.Text = "Select Contract"
        miniContract.Width = 300

        ' The first bind loads the record into the controls and looks up its contract before the
        ' mode is chosen; the second bind repeats this after the mode switch.
        BindBO()

        ' A new record opens straight in amend mode so it can be filled in; a stored record opens
        ' reset.
        If _LTN.IsNew() Then
            UIAmend() ' default new one for amendment
        Else
            UIReset()
        End If

        BindBO()

        DecorateValueLabels()

    End Sub


    ''' <summary>
    ''' Each of the five value fields and two extra dates is shown only when LEX defines a caption
    ''' for it, and that caption becomes the label text; otherwise both the label and the box are
    ''' hidden.
    ''' </summary>
    Private Sub DecorateValueLabels()
        Dim lexInfo As LEX = LEX.GetLEX()

        If Not String.IsNullOrEmpty(lexInfo.Value1) Then
            Value1KryptonTextBox.Visible = True
            Value1Label.Text = lexInfo.Value1
        Else
            Value1KryptonTextBox.Visible = False
            Value1Label.Visible = False
        End If

        If Not String.IsNullOrEmpty(lexInfo.Value2) Then
            Value2KryptonTextBox.Visible = True
            Value2Label.Text = lexInfo.Value2
        Else
            Value2KryptonTextBox.Visible = False
            Value2Label.Visible = False
        End If

        If Not String.IsNullOrEmpty(lexInfo.Value3) Then
            Value3KryptonTextBox.Visible = True
            Value3Label.Text = lexInfo.Value3
        Else
            Value3KryptonTextBox.Visible = False
            Value3Label.Visible = False
        End If

        If Not String.IsNullOrEmpty(lexInfo.Value4) Then
            Value4KryptonTextBox.Visible = True
            Value4Label.Text = lexInfo.Value4
        Else
            Value4KryptonTextBox.Visible = False
            Value4Label.Visible = False
        End If

        If Not String.IsNullOrEmpty(lexInfo.Value5) Then
            Value5KryptonTextBox.Visible = True
            Value5Label.Text = lexInfo.Value5
        Else
            Value5KryptonTextBox.Visible = False
            Value5Label.Visible = False
        End If


        If Not String.IsNullOrEmpty(lexInfo.LexExtDate1) Then
            ExtDate1Label.Text = lexInfo.LexExtDate1
        Else
            ExtDate1KryptonTextBox.Visible = False
            ExtDate1Label.Visible = False
        End If

        If Not String.IsNullOrEmpty(lexInfo.LexExtDate2) Then
            ExtDate2Label.Text = lexInfo.LexExtDate2
        Else
            ExtDate2KryptonTextBox.Visible = False
            ExtDate2Label.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' A new transaction handed over (or entered) stays open for its entry when the host refreshes
    ''' the part after showing it; a stored one is refreshed as any record screen's.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        ' Follows the same rule as Load, so a refresh does not take a new, unsaved record out of
        ' amend mode.
        If _LTN.IsNew Then
            UIAmend()
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' Read before saving: this is the command RouteCommand stored, passed on to Complete on
        ' save or to Execute in any other state.
        Dim rt = WP.Tag
        If (_state = UIGenPart.State.DataAccept) Then
            ' Complete runs only when SaveLTN returns True, so a failed save leaves the form in
            ' accept state with the user's edits.
            If SaveLTN() Then
                Me.Complete(rt)
            End If
        Else
            Me.Execute(rt)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' The cached list is cleared only for commands that can change which records exist or
            ' what they contain.
            Case "Create", "Delete", "Copy", "Amend"
                LTNInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case miniContract.Name, "Select"
                    ' The current command goes to the selector, and the answer comes back in
                    ' DialogClosed, which checks the same two names.
                    ValueSelector.SelectValue("CTR", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("CTR")), cmd, Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Routing errors are shown to the user as messages instead of being raised to the
            ' caller.
            Me.SendMsg(ex)
        End Try
    End Sub


    Protected Overrides Sub UIAmend()
        ' A new record skips the existence check; a stored one must still exist under the line id
        ' text, otherwise the method returns without entering amend mode.
        If Not _LTN Is Nothing AndAlso _LTN.IsNew() Then
            ' do nothing : already done 
        ElseIf Not BOExists() Then
            Exit Sub
        End If

        MyBase.UIAmend()

        ' A locked record still enters amend mode, but its date, value and contract fields stay
        ' read only.
        If _LTN.isLocked() Then
            Me.DatePanel1.ReadOnlyMode()
            Me.ValuePanel1.ReadOnlyMode()
            Me.valuePanel2.ReadOnlyMode()
            CtrNoKryptonTextBox.ReadOnlyMode()
        Else
            Me.ValuePanel1.ToEditMode()
            Me.valuePanel2.ToEditMode()
            Me.CtrNoKryptonTextBox.ToEditMode()
            Me.DatePanel1.ToEditMode()
        End If

    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return LTN.Exists(LineIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone becomes the current record and is bound and opened for amendment; the
            ' original record is not changed.
            Dim qlt As LTN = _LTN.CloneLTN(0)
            _LTN = qlt
            BindBO()
            UIAmend()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim rtn As Boolean = False
        Try

            _LTN = LTN.NewLTN(0)
            If Not _ctr Is Nothing Then
                ' A new record takes the contract currently selected, so new lines go under the
                ' contract being viewed.
                _LTN.CtrNo = _ctr.ContractId
            End If
            rtn = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

        Return rtn
    End Function


    Protected Overrides Function GetBO() As Boolean
        Dim rtn As Boolean = False
        Try
            ' If the load fails, the previous record stays current and False is returned.
            _LTN = LTN.GetLTN(Me.LineIdKryptonTextBox.Text.Trim)
            rtn = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim rtn As Boolean = False
        Try
            ' Deletes by the trimmed id in the text box, not by the bound record's id.
            LTN.DeleteLTN(LineIdKryptonTextBox.Text.Trim)
            rtn = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Private Function SaveLTN() As Boolean
        Dim rtn As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save. The object Save returns replaces the
            ' current record and is then rebound. If either step throws, _LTN is left unchanged.
            _LTN.ApplyEdit()
            _LTN = _LTN.Save()
            rtn = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Protected Overrides Sub BindBO()


        Me.LTNBindingSource.DataSource = _LTN
        If Not _LTN Is Nothing AndAlso Not String.IsNullOrEmpty(_LTN.CtrNo) Then
            ' The contract is looked up again only when the record's CtrNo differs from the cached
            ' contract. An empty CtrNo keeps the current selection, so the list filter stays as it
            ' was.
            If _ctr Is Nothing OrElse _ctr.ContractId <> _LTN.CtrNo Then
                _ctr = CTRInfoList.GetCTRInfo(_LTN.CtrNo)
            End If
        End If

        UpdateContract()

    End Sub


    Private Sub UpdateContract()
        If Not _ctr Is Nothing AndAlso Not String.IsNullOrEmpty(_ctr.ContractId) Then
            ' For ContractId "C7", ClientName "X" and ClientId "12", the button reads "C7 X-(12)";
            ' ShowNavigation is called only in this branch.
            miniContract.Text = String.Format("{0} {1}-({2})", _ctr.ContractId, _ctr.ClientName, _ctr.ClientId)
            ShowNavigation()
        Else
            miniContract.Text = SatResourceProxy.ResStr("Click here to select a contract")
        End If
    End Sub


    Protected Overrides Sub FocusFirstKey()
        LineIdKryptonTextBox.Focus()
    End Sub


    Protected Overrides Sub FocusDataFields()
        CtrNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _LTN.CancelEdit()
    End Sub


    Protected Overrides Function myQueryList() As System.Collections.IList

        ' Listing needs a selected contract; without one the user gets a message and Nothing is
        ' returned.
        If Not _ctr Is Nothing AndAlso Not String.IsNullOrEmpty(_ctr.ContractId) Then
            Return LTNInfoList.GetLTNInfoListByContract(_ctr.ContractId)
        End If

        SendMsg(SatResourceProxy.ResStr("Please select a category first. (Command S)"))
        Return Nothing

    End Function

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)

        ' The cache is cleared so the report reads current data; it covers the selected contract,
        ' or every transaction when none is selected.
        LTNInfoList.InvalidateCache()

        Dim objectList As List(Of LTNInfo) = Nothing

        If Not _ctr Is Nothing AndAlso Not String.IsNullOrEmpty(_ctr.ContractId) Then
            objectList = LTNInfoList.GetLTNInfoListByContract(_ctr.ContractId).ToList
        Else
            objectList = LTNInfoList.GetLTNInfoList().ToList
        End If


        Dim myShredder As New ObjectShredder(Of LTNInfo)
        Dim myTable As New List(Of System.Data.DataTable)

        ' ObjectShredder turns the list into a single DataTable, so the report gets a list with
        ' one table in it.
        myTable.Add(myShredder.Shred(objectList, Nothing, LoadOption.OverwriteChanges))
        Return myTable
    End Function

    Protected Overrides Sub TransferIn()
        Try
            Dim tidl As TIDL(Of LTN)
            ' Opens the transfer dialog with a blank record as template, LineId as the auto-index
            ' column, and start and seed both set to -1.
            tidl = New TIDL(Of LTN)("LineId", LTN.BlankLTN, SatResourceProxy.ResStr("TransferInPrompt"))
            tidl._autoIndexColumn = "LineId"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on queued text changes; rate and amount can be edited only while a conversion code is
    ''' present.
    ''' </summary>
    Private Sub ConvCodeKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConvCodeKryptonTextBox.TextChangedQueued
        Dim empt As Boolean = String.IsNullOrEmpty(ConvCodeKryptonTextBox.Text.Trim)
        If empt Then
            ConvRateKryptonTextBox.ReadOnlyMode()
            TransAmountKryptonTextBox.ReadOnlyMode()
        Else
            ConvRateKryptonTextBox.ToEditMode()
            TransAmountKryptonTextBox.ToEditMode()
        End If


    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Dim vsf As ValueSelector
        Dim cmd As ConfirmDialog
        Dim contractNo As String


        Try
            If Not Sender Is Nothing AndAlso TypeOf (Sender) Is velvatix.UI.ValueSelector Then
                vsf = CType(Sender, velvatix.UI.ValueSelector)
                Select Case vsf.Name
                    Case miniContract.Name, "Select"
                        ' Cancelling the selector leaves the current contract unchanged.
                        If vsf.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Try
                        contractNo = vsf.ReturnID
                        If Not String.IsNullOrEmpty(contractNo) Then

                            If _ctr Is Nothing Then
                                _ctr = CTRInfoList.GetCTRInfo(contractNo)
                            Else
                                ' The contract is fetched only when the picked id differs from the
                                ' cached one.
                                If Not _ctr.ContractId.Equals(contractNo) Then
                                    _ctr = CTRInfoList.GetCTRInfo(contractNo)
                                End If
                            End If
                            UpdateContract()
                        Else
                            ' An empty pick asks whether to show all contracts; the answer comes
                            ' back through the ConfirmDialog branch below.
                            ConfirmDialog.Confirm1(vsf.Name, Nothing, Me, SatResourceProxy.ResStr("Show transactions for all contracts ?"))
                            ' _ctr is cleared only when the user answers OK on the confirm.
                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf Not Sender Is Nothing AndAlso TypeOf (Sender) Is velvatix.UI.ConfirmDialog Then
                cmd = Sender
                Select Case cmd.Name
                    Case miniContract.Name, "Select"
                        If cmd.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Try
                        ' Only OK replaces the selection with an empty contract; UpdateContract
                        ' then puts the select prompt back on the button when that contract has no
                        ' id.
                        _ctr = CTRInfo.EmptyCTRInfo("")
                        UpdateContract()
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' Runs after every dialog closes, including after errors caught above, so the cursor is
        ' always set back to an arrow.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

End Class
End Namespace
