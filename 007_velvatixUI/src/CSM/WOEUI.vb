' Lets the user enter and browse the lines of one work order, on a base screen whose command
' routing, edit states and navigation it fills in by overrides. The current work order in _wo is
' picked through a value selector, and the pick comes back through DialogClosed. That work order
' scopes the query list, sets the WoId of new lines and sets the caption of the miniWO button.
' Each load, create, copy or save replaces the line object and rebinds it through BindBO, which
' also refreshes that caption. Create needs a work order first: with none picked it opens the
' selector and routes Create on only when that dialog returns OK.
Imports velvatix.BO
Imports velvatix.BO.CSM
Imports velvatix.Helper
Namespace CSM
Public Class WOEUI


    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WOE")
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the base class's _obj, so the base screen and this one work on the same
    ''' line object.
    ''' </summary>
    Private Property _WOE() As WOE
        Get
            Return _obj
        End Get
        Set(ByVal value As WOE)
            _obj = value
        End Set
    End Property


    ''' <summary>The work order whose lines the screen keeps; Nothing until one is picked.</summary>
    Private _wo As velvatix.BO.CSM.WOInfo

    ''' <summary>
    ''' The work order handed over (the work order screen's buttons) is the one whose lines are
    ''' kept, and a new line of it opens for entry; an id opens that line and its work order.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Built in code so it exists before Load adds it to the base's special buttons;
        ' RouteCommand matches its Name to open the work order selector.
        miniWO = New Gizmox.WebGUI.Forms.Button With {.Name = "miniWO"}
        ' A blank line is set first so there is always something to bind, even when args is
        ' Nothing or loading by id fails.
        _WOE = WOE.BlankWOE()
        If args Is Nothing Then Return
        If TypeOf args.BO Is velvatix.BO.CSM.WOInfo Then
            _wo = DirectCast(args.BO, velvatix.BO.CSM.WOInfo)
            _WOE = WOE.NewWOE(0)
            _WOE.WoId = _wo.WoId
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' If the load or the work order lookup throws, the error is only logged; a failing
                ' lookup leaves _WOE loaded but _wo Nothing.
                _WOE = _WOE.GetBO(args.ID)
                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(_WOE.WoId)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOEUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inserted at index 0 so it is the first special button; the fixed width holds the caption
        ' UpdateWO builds.
        MyBase._specButtons.insert(0, miniWO)
        miniWO.AutoSize = False
        miniWO.Width = 250

        BindBO()
        ' A new line opens straight into amend mode for entry, an existing one into the reset
        ' state.
        If _WOE.IsNew Then
            MyBase.UIAmend()
        Else
            MyBase.UIReset()
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit

        ' WP.Tag holds the command RouteCommand stored earlier; in DataAccept it is completed only
        ' if SaveWOE returns True.
        Dim orgcmd As Object = WP.Tag
        If _state = State.DataAccept Then
            If Me.SaveWOE Then
                Complete(orgcmd)
            End If
        Else
            Execute(orgcmd)
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' These commands change which lines exist or their values, so the cached line list is
            ' dropped.
            Case "Create", "Delete", "Copy", "Amend"
                velvatix.BO.CSM.WOEInfoList.InvalidateCache()
        End Select

    End Sub

    Private Sub checkCurrentWO()
        If _wo Is Nothing OrElse _wo.WoId = 0 Then
            ' The business-rule stop is caught in RouteCommand and shown through SendMsg, so
            ' navigation does not run.
            ExceptionThower.BusinessRuleStop("Please select a Work-Order first. (Command S)")
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Saved for CommitCommand, which reads it back.
        Me.WP.Tag = cmd

        Try
            Select Case cmd
                Case "Next", "Previous", "Last", "First"
                    checkCurrentWO()
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    If _wo Is Nothing OrElse _wo.WoId = 0 Then
                        ' The selector is named after cmd ("Create") so DialogClosed knows to go
                        ' on creating after the pick.
                        ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), cmd, Nothing, Nothing, "")
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case Me.miniWO.Name, "Select"
                    ' Both the button and Select open a selector named "Select", whose close only
                    ' changes the current work order.
                    ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select


        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' The line number text box is the key used here, in GetBO and in DeleteBO.
        Return WOE.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()

        Try
            ' The copy replaces the current line and the screen goes to amend so its values can be
            ' edited before saving.
            _WOE = _WOE.CloneWOE(0) 'New value is put in UI
            BindBO()
            MyBase.UIAmend()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        NewBO = False
        Try
            _WOE = WOE.NewWOE(0)
            ' With no work order picked, the new line keeps whatever WoId NewWOE gives it.
            If Not _wo Is Nothing Then
                _WOE.WoId = _wo.WoId
            End If
            NewBO = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _WOE = WOE.GetWOE(LineNoKryptonTextBox.Text.Trim)
            GetBO = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try

            WOE.DeleteWOE(LineNoKryptonTextBox.Text.Trim)
            DeleteBO = True


        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Function

    Private Function SaveWOE() As Boolean
        SaveWOE = False
        Try

            ' Any exception from ApplyEdit or Save leaves the result False, so CommitCommand does
            ' not complete the command.
            _WOE.ApplyEdit()
            _WOE.Save()
            SaveWOE = True
            Me.BindBO()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Function


    Protected Overrides Sub BindBO()
        WOEBindingSource.DataSource = _WOE
        UpdateWO()

    End Sub
    Private Sub UpdateWO()
        ' Example: ReferenceNo "A12 ", Description "Pump", WoId 7 give the caption "A12 Pump-(7)";
        ' longer descriptions are shortened to 30 with "...".
        If Not _wo Is Nothing AndAlso _wo.WoId > 0 Then
            miniWO.Text = String.Format("{0} {1}-({2})", _wo.ReferenceNo.Trim, StrUtilities.Shorten(_wo.Description, 30, "..."), _wo.WoId)
            Me.ShowNavigation()
        Else
            ' With no work order the caption falls back to a prompt to pick one.
            Me.SendMsg(SatResourceProxy.ResStr("Please select an employee first. (Command S)"))
            miniWO.Text = SatResourceProxy.ResStr("Select a Work-Order")
        End If

    End Sub

    Protected Overrides Sub FocusFirstKey()
        EventTypeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        EventTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._WOE.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return WOEInfoList.GetMyReportDataset()
    End Function
    Protected Overrides Function myQueryList() As System.Collections.IList
        ' Without a work order no lines are queried and Nothing is returned.
        If Not _wo Is Nothing AndAlso Not _wo.WoId = 0 Then
            Return WOEInfoList.GetWOEInfoListByWO(_wo.WoId)
        End If
        Return Nothing
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer-in dialog is given a blank line and keys and auto-indexes on LineNo.
            Dim ti As New TIDL(Of WOE)("LineNo", WOE.BlankWOE, SatResourceProxy.ResStr("TransferInPrompt"))
            ti._autoIndexColumn = "LineNo"
            ti._seed = -1
            ti._start = -1
            ti.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)

                If vs.Name = "Create" Then

                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Code carries the chosen work order id as a string; it is looked up only
                        ' when no work order is held or the id differs.
                        Dim woId As String = vs.Code
                        If Not String.IsNullOrEmpty(woId) Then
                            If _wo Is Nothing Then
                                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(CInt(woId))
                            Else
                                If _wo.WoId <> woId Then
                                    _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(CInt(woId))
                                End If
                            End If
                            UpdateWO()
                        End If

                        ' Create is routed on any OK, even with an empty code, keeping the work
                        ' order already held.
                        MyBase.RouteCommand("Create")
                    End If
                ElseIf vs.Name = "Select" Then
                    Dim woId As String = vs.Code
                    If Not String.IsNullOrEmpty(woId) Then
                        If _wo Is Nothing Then
                            _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(CInt(woId))
                        Else
                            If Not _wo.WoId.Equals(woId) Then
                                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(CInt(woId))
                            End If
                        End If
                    End If
                    ' Runs even when nothing was picked, so the caption and message reflect the
                    ' current state.
                    UpdateWO()
                Else
                    ' Selectors opened by the base screen are passed back to it.
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
