' A screen for editing requisition lines (PRD) that belong to one chosen requisition header
' (PRHInfo). The current line is bound to PRDBindingSource. Four optional value fields are shown
' or hidden according to the header's request type. Create, amend, criteria and listing first ask
' for a header through a ValueSelector, and DialogClosed handles the result when that selector
' closes. RouteCommand stores the pending command in WP.Tag. At commit, that command is completed
' after a save in data-accept state, or executed otherwise.
Imports Gizmox.WebGUI.Forms
Imports velvatix
Imports velvatix.Data
Imports velvatix.Helper
Imports velvatix.BO.PO
Imports velvatix.BO

Namespace PO
Public Class PRDUI

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("PRD")
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the inherited _obj, so assigning _PRD also replaces the object that the
    ''' base screen works on.
    ''' </summary>
    Private Property _PRD As PRD
        Get
            Return _obj
        End Get
        Set(value As PRD)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Created in code with Name "miniPRH", and RouteCommand matches that name to open the header
    ''' picker.
    ''' </summary>
    Private WithEvents miniPRH As Button
    ''' <summary>The requisition whose lines the screen keeps.</summary>
    Private _prh As PRHInfo

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        miniPRH = New Button With {.Name = "miniPRH"}
        ' A blank line is set first so that _PRD is never Nothing, even when loading the requested
        ' id throws; that exception is only logged.
        _PRD = PRD.BlankPRD()
        ' An id among the arguments opens that line; one not found leaves the blank line.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _PRD = PRD.GetBO(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub PRDUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' additional buttons
        _specButtons.Insert(0, miniPRH)
        miniPRH.Text = "Select PR"
        ' BindBO must run before DecorateLabels, because both rely on the bound line's PrNo;
        ' BindBO also overwrites the button caption through UpdatePRH.
        BindBO()
        UIReset()
        DecorateLabels()
    End Sub

    Private Sub DecorateLabels()
        Dim prh As PRHInfo = PRHInfoList.GetPRHInfo(_PRD.PrNo)
        ' The header's request type chooses the PRTInfo whose PrVal0 to PrVal3 captions control
        ' the four value fields. For example, if PrVal1 is "Colour" and PrVal2 is empty, Val1Label
        ' reads "Colour" and both Val2 controls are hidden.
        Dim prt As PRTInfo = PRTInfoList.GetPRTInfo(prh.ReqType)
        'VAL0
        If String.IsNullOrEmpty(prt.PrVal0) Then
            'value is empty
            Val0KryptonTextBox.Visible = False
            Val0Label.Visible = False
        Else
            'value is not empty
            Val0KryptonTextBox.Visible = True
            Val0Label.Visible = True
            Val0Label.Text = prt.PrVal0
        End If
        'VAL1
        If String.IsNullOrEmpty(prt.PrVal1) Then
            'value is empty
            Val1KryptonTextBox.Visible = False
            Val1Label.Visible = False
        Else
            'value is not empty
            Val1KryptonTextBox.Visible = True
            Val1Label.Visible = True
            Val1Label.Text = prt.PrVal1
        End If
        'VAL2
        If String.IsNullOrEmpty(prt.PrVal2) Then
            'value is empty
            Val2KryptonTextBox.Visible = False
            Val2Label.Visible = False
        Else
            'value is not empty
            Val2KryptonTextBox.Visible = True
            Val2Label.Visible = True
            Val2Label.Text = prt.PrVal2
        End If
        'VAL3
        If String.IsNullOrEmpty(prt.PrVal3) Then
            'value is empty
            Val3KryptonTextBox.Visible = False
            Val3Label.Visible = False
        Else
            'value is not empty
            Val3KryptonTextBox.Visible = True
            Val3Label.Visible = True
            Val3Label.Text = prt.PrVal3
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''
    ' Override UIDefineCriteria
    ' need to force user to re-select PRH
    ''''''''''''''''''''''''''''''''''''''
    Protected Overrides Sub UIDefineCriteria()
        ' checkCurrentPRH only opens the selector when no header is chosen; the base call still
        ' runs afterwards.
        checkCurrentPRH()
        MyBase.UIDefineCriteria()
    End Sub

    ''''''''''''''''''''''''''''''''''''''
    ' Override UIAmend
    ' need to force user to re-select PRH
    ''''''''''''''''''''''''''''''''''''''
    Protected Overrides Sub UIAmend()
        checkCurrentPRH()
        MyBase.UIAmend()
    End Sub
    ''''''''''''''''''''''''''
    ' Check if user has selected a PR
    ''''''''''''''''''''''''''
    Private Sub checkCurrentPRH()
        ' A header with an empty PrNo counts as no selection.
        If _prh Is Nothing OrElse String.IsNullOrEmpty(_prh.PrNo) Then
            RouteCommand("Select")
            Return
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' Holds the command that RouteCommand last stored.
        Dim cmd As Object = WP.Tag
        If _state = UIGenPart.State.DataAccept Then
            ' If saving fails, SavePRD has already shown the error, and the command is left
            ' uncompleted so the user can correct the data.
            If SavePRD() Then
                Complete(cmd)
                Return
            Else
                Return
            End If
        Else
            'Execute function
            Execute(cmd)
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these commands change stored lines, so only they invalidate the cached line
            ' list.
            Case "Create", "Delete", "Copy", "Amend"
                PRDInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case miniPRH.Name, "Select"
                    ' The "Select" passed here matches the Name that DialogClosed checks before it
                    ' accepts the chosen header.
                    ValueSelector.SelectValue("PRH", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("PRH")), "Select", Nothing, Nothing, "")
                    Return
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is keyed by the trimmed line number text.
        Return PRD.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone replaces the bound line and the screen switches to amend, so the copy is
            ' edited before any save.
            Dim bo As PRD = _PRD.ClonePRD(0)
            _PRD = bo
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            'force user reselect PRH
            checkCurrentPRH()
            ' Checked again because the selector may still leave no header; in that case nothing
            ' is created and False is returned.
            If _prh Is Nothing OrElse String.IsNullOrEmpty(_prh.PrNo) Then
                Return ret
            End If
            'Ready me BO
            _PRD = PRD.NewPRD(0)
            ' Ties the new line to the chosen header.
            _PRD.PrNo = _prh.PrNo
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
            'force user reselect PRH
            checkCurrentPRH()
            'Ready me BO
            _PRD = PRD.GetBO(LineNoKryptonTextBox.Text.Trim)
            ' True only when the lookup by trimmed line number did not throw.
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
            'force user reselect prh
            checkCurrentPRH()
            'delete
            PRD.DeletePRD(LineNoKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SavePRD() As Boolean
        ' ''''''''''''''''''''''''''''''
        ' ''''''''''prepare for save''''''
        ' ''''''''''''''''''''''''''''''
        Dim ret As Boolean = False
        Try
            ' Pending edits are applied before Save. The object that Save returns replaces _PRD,
            ' and the rebind shows its saved state. On an exception _PRD keeps the unsaved object
            ' and False is returned.
            _PRD.ApplyEdit()
            _PRD = _PRD.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Sub BindBO()
        PRDBindingSource.DataSource = _PRD
        ' A line without PrNo, such as a blank one, keeps the previously chosen header instead of
        ' clearing it.
        If Not String.IsNullOrEmpty(_PRD.PrNo) Then
            _prh = PRHInfoList.GetPRHInfo(_PRD.PrNo)
        End If
        UpdatePRH()
    End Sub

    Private Sub UpdatePRH()
        If _prh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_prh.PrNo) Then
            ' For example, Description "Office", ReqType "A" and PrNo "PR01" give "Office A
            ' <request date>-(PR01)".
            miniPRH.Text = String.Format("{0} {1} {2}-({3})", _prh.Description, _prh.ReqType, _prh.DateRequest, _prh.PrNo)
            ShowNavigation()
        Else
            miniPRH.Text = SatResourceProxy.ResStr("Select a PR")
        End If
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        If _prh IsNot Nothing AndAlso Not String.IsNullOrEmpty(_prh.PrNo) Then
            ' The list holds only the lines of the chosen header; without one, the user is
            ' prompted and Nothing is returned.
            Return PRDInfoList.GetPRDInfoListByPrNo(_prh.PrNo)
        Else
            SendMsg(SatResourceProxy.ResStr("Please select an PR first. (Command S)"))
            Return Nothing
        End If
    End Function


    Protected Overrides Sub FocusFirstKey()
        LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ItemNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _PRD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return PRDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            Dim ti As New TIDL(Of PRD)("LineNo", PRD.BlankPRD(), SatResourceProxy.ResStr("TransferInPrompt"))
            ' These settings are placed on the transfer dialog before it is shown, with LineNo as
            ' both key and auto-index column.
            ti._autoIndexColumn = "LineNo"
            ti._seed = -1
            ti._start = -1
            ti.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ' to extend functionality of UIGenPart
    ' 1. users select PRH from UIGenPart
    ' 2. closed event of ValueSelector
    ' 3. UIGenPart handles here
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Selectors with a different name go to the base handler. A selector closed without OK
            ' falls through and does nothing here.
            If Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vs.Name = "Select" Then
                        Dim prhcode As String = vs.Code
                        If Not String.IsNullOrEmpty(prhcode) Then
                            'if _prh is nothing then user is always resdlect PRH
                            If _prh Is Nothing Then
                                ' The header is reloaded only when nothing is chosen or the chosen
                                ' code differs from the current PrNo.
                                _prh = PRHInfoList.GetPRHInfo(prhcode)
                            Else
                                If Not _prh.PrNo.Equals(prhcode) Then
                                    _prh = PRHInfoList.GetPRHInfo(prhcode)
                                End If
                            End If
                        Else
                            ' An empty code clears the selection, so UpdatePRH shows the prompt
                            ' caption again.
                            _prh = Nothing
                        End If
                        UpdatePRH()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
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
