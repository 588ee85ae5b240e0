' Runs the screen for entering and browsing the lines of one work order. The chosen work order,
' held in _wo, scopes navigation, the query list and every new line, while the line being edited
' sits in _WOL and is shown through WOLBindingSource. Commands pass through RouteCommand, and any
' that need a work order first open a ValueSelector. That selector's result comes back in
' DialogClosed, keyed by the name the dialog was given. BindBO has to run after each change of
' _WOL, because it rebinds the form, refreshes the work order button and relabels fields from the
' work order type.
Imports velvatix.Helper
Imports velvatix.BO.CSM
Imports Gizmox.WebGUI.Forms
Imports System.drawing
Imports velvatix.BO

Namespace CSM
Public Class WOLUI
    Inherits velvatix.UI.UIGenPart
    ''' <summary>
    ''' Button listed first among the special buttons and shows the current work order; RouteCommand
    ''' treats its Name as a command that opens the work order selector.
    ''' </summary>
    Private WithEvents miniWO As Gizmox.WebGUI.Forms.Button
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WOL")
        End Get
    End Property
    ''' <summary>
    ''' Typed view over the base class's _obj, so the base logic and this screen always work on the
    ''' same line object.
    ''' </summary>
    Private Property _WOL() As WOL
        Get
            Return _obj
        End Get
        Set(ByVal value As WOL)
            _obj = value
        End Set
    End Property
    '--------------------------------------------------------------------
    '              DU
    '--------------------------------------------------------------------
    ''' <summary>The work order whose lines the screen keeps; Nothing until one is picked.</summary>
    Private _wo As velvatix.BO.CSM.WOInfo

    ''' <summary>
    ''' The work order handed over (the work order screen's buttons) is the one whose lines are
    ''' kept, and a new line of it opens for entry; an id opens that line and its work order.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Built in code with the Name that RouteCommand matches, and created before any BindBO or
        ' UpdateWO sets its Text.
        miniWO = New Gizmox.WebGUI.Forms.Button With {.Name = "miniWO"}
        ' Starts from a blank line, so _WOL is set even when there are no args or the lookup below
        ' fails.
        _WOL = WOL.BlankWOL()
        If args Is Nothing Then Return
        If TypeOf args.BO Is velvatix.BO.CSM.WOInfo Then
            _wo = DirectCast(args.BO, velvatix.BO.CSM.WOInfo)
            _WOL = WOL.NewWOL(0)
            _WOL.WoId = _wo.WoId
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' A failure here is only logged; _WOL stays blank if GetBO throws, or keeps the
                ' loaded line with _wo still Nothing if only the work order lookup fails.
                _WOL = _WOL.GetBO(args.ID)
                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(_WOL.WoId)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOLUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Inserting at index 0 puts the work order button ahead of the other special buttons.
        _specButtons.insert(0, miniWO)
        miniWO.AutoSize = False
        miniWO.Width = 250
        miniWO.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        ' Binds first, then opens new lines (as made for a handed-over work order) in amend mode
        ' and existing lines in reset mode.
        BindBO()
        If _WOL.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
        ServiceIRLink.LinkSource = WOL.GetServiceItemList()
    End Sub
    ''' <summary>
    ''' Each of the five labor value boxes and its label show only when the work order type gives a
    ''' caption, which becomes the label text; an empty LaborValue2, for example, hides both Value2
    ''' controls. With no work order, nothing changes.
    ''' </summary>
    Private Sub DecorateLabels()
        If _wo IsNot Nothing Then
            Dim woid As WOTInfo = _wo.GetWoType
            Dim ctr As Boolean = True
            ctr = Not (String.IsNullOrEmpty(woid.LaborValue1))
            Me.Value1KryptonTextBox.Visible = ctr
            Me.Value1Label.Visible = ctr
            If ctr Then Value1Label.Text = woid.LaborValue1
            ctr = Not (String.IsNullOrEmpty(woid.LaborValue2))
            Me.Value2KryptonTextBox.Visible = ctr
            Me.Value2Label.Visible = ctr
            If ctr Then Value2Label.Text = woid.LaborValue2
            ctr = Not (String.IsNullOrEmpty(woid.LaborValue3))
            Me.Value3KryptonTextBox.Visible = ctr
            Me.Value3Label.Visible = ctr
            If ctr Then Value3Label.Text = woid.LaborValue3
            ctr = Not (String.IsNullOrEmpty(woid.LaborValue4))
            Me.Value4KryptonTextBox.Visible = ctr
            Me.Value4Label.Visible = ctr
            If ctr Then Value4Label.Text = woid.LaborValue4
            ctr = Not (String.IsNullOrEmpty(woid.LaborValue5))
            Me.Value5KryptonTextBox.Visible = ctr
            Me.Value5Label.Visible = ctr
            If ctr Then Value5Label.Text = woid.LaborValue5
            ' The amount label keeps its designer text unless the type gives a parts amount
            ' description.
            If Not (String.IsNullOrEmpty(woid.PartsAmtDesc)) Then Me.AmountLabel.Text = woid.PartsAmtDesc
            ctr = woid.LaborMultiCurrency
            ' Panel1 shows only for multi-currency work order types.
            Me.Panel1.Visible = ctr
        End If
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag holds the command that RouteCommand last stored, so commit finishes that same
        ' command.
        Dim cmd As Object = Me.WP.Tag
        ' In DataAccept state the command completes only if the save succeeded; a failed save
        ' leaves the screen as it was, with SaveWOL's message shown.
        If _state = UIGenPart.State.DataAccept Then
            If SaveWOL() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub
    ''' <summary>
    ''' Only commands that change lines clear the cached line list, so lists reload after them.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                WOLInfoList.InvalidateCache()
        End Select
    End Sub
    Private Sub checkCurrentWO()
        ' Raises a business rule stop, which RouteCommand catches and reports through SendMsg.
        If _wo Is Nothing OrElse _wo.WoId = 0 Then ExceptionThower.BusinessRuleStop("Please select an employee first. (Command S)")
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored before dispatch so CommitCommand can read it back.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Next", "Previous", "Last", "First"
                    ' Navigation walks the lines from myQueryList, which exist only for a chosen
                    ' work order.
                    Me.checkCurrentWO()
                    MyBase.RouteCommand(cmd)

                Case "Create"
                    ' With no work order, Create is put off: a selector named "Create" opens, and
                    ' DialogClosed resumes the base Create after the pick.
                    If _wo Is Nothing OrElse _wo.WoId = 0 Then
                        UI.ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), cmd, Nothing, Nothing, "")
                        Exit Sub
                    End If
                    MyBase.RouteCommand(cmd)
                ' The button and "Select" both open a selector named "Select", whose result only
                ' changes the work order.
                Case miniWO.Name, "Select"
                    UI.ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    '--------------------------------------------------------------------
    '              Stardard Functions
    '--------------------------------------------------------------------
    Protected Overrides Function BOExists() As Boolean
        Return WOL.Exists(Me.LineNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Clones the current line, then rebinds and enters amend mode so the copy is edited
            ' before it is saved.
            Dim m As WOL = _WOL.CloneWOL(0)
            _WOL = m
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Like the constructor, ties the new line to the current work order when there is one.
            _WOL = WOL.NewWOL(0)
            If _wo IsNot Nothing Then
                _WOL.WoId = _wo.WoId
            End If

            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Loads by the trimmed line number text; on failure _WOL is unchanged and False is
            ' returned.
            _WOL = WOL.GetWOL(Me.LineNoKryptonTextBox.Text.Trim())
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            WOL.DeleteWOL(Me.LineNoKryptonTextBox.Text.Trim())
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveWOL() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending bound edits before Save; BindBO then refreshes the form.
            _WOL.ApplyEdit()
            _WOL.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Sub BindBO()
        ' Order matters: data source first, then the work order button, then the labels from the
        ' work order type.
        Me.WOLBindingSource.DataSource = _WOL
        UpdateWO()
        Me.DecorateLabels()
    End Sub
    Private Sub UpdateWO()
        If _wo IsNot Nothing AndAlso _wo.WoId > 0 Then
            ' Example: reference "R1 " and id 12 give "R1 " followed by the description shortened
            ' to 30 with "...", then "-(12)".
            miniWO.Text = String.Format("{0} {1}-({2})", _wo.ReferenceNo.Trim, StrUtilities.Shorten(_wo.Description, 30, "..."), _wo.WoId)
            ShowNavigation()
        Else
            ' Without a work order, every rebind posts this message and the button prompts for a
            ' selection.
            SendMsg(SatResourceProxy.ResStr("Please select an employee first. (Command S)"))
            miniWO.Text = SatResourceProxy.ResStr("Select a Work-Order")
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        ServiceCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        ServiceCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' Reverts the line's uncommitted edits.
        _WOL.CancelEdit()
    End Sub
    '--------------------------------------------------------------------
    '              Report Data Set
    '--------------------------------------------------------------------
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return WOLInfoList.GetMyReportDataset()
    End Function
    '--------------------------------------------------------------------
    '              Specialized Query List 
    '--------------------------------------------------------------------
    Protected Overrides Function myQueryList() As System.Collections.IList
        ' A missing work order or an id of 0 yields Nothing, so there is no line list to query.
        If _wo IsNot Nothing AndAlso _wo.WoId <> 0 Then
            Return WOLInfoList.GetWOLInfoListByWO(_wo.WoId)
        Else
            Return Nothing
        End If
    End Function
    Protected Overrides Sub TransferIn()
        Try
            ' Transfer-in dialog for lines keyed on "LineNo", built from a blank line, with LineNo
            ' as the auto-index column and seed and start both -1.
            Dim it As New TIDL(Of WOL)("LineNo", WOL.BlankWOL(), SatResourceProxy.ResStr("TransferInPrompt"))
            it._autoIndexColumn = "LineNo"
            it._seed = -1
            it._start = -1
            it.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

   
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Selectors are told apart by Name, the command string RouteCommand passed to
            ' SelectValue.
            If Sender IsNot Nothing AndAlso TypeOf Sender Is UI.ValueSelector Then
                Dim sv As ValueSelector = Sender
                If sv.Name = "Create" Then
                    ' Create resumes only on OK; cancelling leaves both the work order and the
                    ' line untouched.
                    If sv.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim Code As String = sv.Code
                        ' The work order is fetched again only when the picked code differs from
                        ' the current id; an empty code still lets the base Create run with the
                        ' current _wo.
                        If Not String.IsNullOrEmpty(Code) Then
                            If _wo Is Nothing Then
                                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(Code)
                            ElseIf _wo.WoId <> Code Then
                                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(Code)
                            End If
                            UpdateWO()
                        End If
                        MyBase.RouteCommand("Create")
                    End If
                ElseIf sv.Name = "Select" Then
                    ' Select does not check DialogResult; an empty code keeps the current work
                    ' order, and UpdateWO refreshes the button either way.
                    Dim Code As String = sv.Code
                    If Not String.IsNullOrEmpty(Code) Then
                        If _wo Is Nothing Then
                            _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(Code)
                        ElseIf Not _wo.WoId.Equals(Code) Then
                            _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(Code)
                        End If
                    End If
                    UpdateWO()
                Else
                    ' Other selectors and dialogs go to the base handling.
                    MyBase.DialogClosed(Sender, e)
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
