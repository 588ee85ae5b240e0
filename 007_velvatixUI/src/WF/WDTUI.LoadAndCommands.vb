' Runs the screen that edits one workflow step (WDT) inside a chosen workflow header (WHD). The
' constructor picks the starting step, and Load binds it and enters amend or reset mode. After
' that, base-class commands come back through RouteCommand, NewBO, GetBO, DeleteBO and Copy, and
' CommitCommand saves when the state is DataAccept. The shared state is _whdCode and _whd. They
' are set by the constructor, by UpdateWHD from the bound step's WfCode, and by the header
' selector's DialogClosed. The key operations address a step by _whdCode plus the trimmed step
' text box.
Imports velvatix.BO.WF
Imports velvatix.Helper
Imports velvatix.BO.UM
Imports System.Data.SqlClient
Namespace WF
Partial Public Class WDTUI
    Inherits UIGenPart
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WDT")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so the base class and this screen always see the same
    ''' business object.
    ''' </summary>
    Private Shadows Property _WDT() As WDT
        Get
            Return _obj
        End Get
        Set(ByVal value As WDT)
            _obj = value
        End Set
    End Property

    ''' <summary>The workflow whose steps the screen shows (picked in the header selector).</summary>
    Private _whdCode As String = String.Empty
    ''' <summary>
    ''' Cached header for _whdCode. It may be Nothing when no header is chosen, and UpdateWHD
    ''' reloads it when the codes differ.
    ''' </summary>
    Private _whd As WHDInfo

    ''' <summary>
    ''' Opens the first step of the workflow handed on (the header screen's Detail), or the step the
    ''' id names (workflow:step); a blank step otherwise.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starts from a blank step so _WDT is never Nothing, even when args are missing or a
        ' lookup below fails.
        _WDT = WDT.BlankWDT()
        If args Is Nothing Then Return
        If TypeOf args.BO Is WHDInfo Then
            _whd = CType(args.BO, WHDInfo)
            _whdCode = _whd.Code
            ' If the workflow has no steps, the blank step stays, but _whdCode is already set, so
            ' a new step is created under that workflow.
            Dim first As WDTInfo = WDTInfoList.GetWDTInfoListByWHD(_whdCode).FirstOrDefault
            If first IsNot Nothing Then _WDT = WDT.GetWDT(first.WfCode, first.WfStep)
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' A failed lookup by id is only logged, and the screen opens on the blank step.
                _WDT = WDT.GetBO(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Its Name doubles as the command name matched in RouteCommand, and the same string is matched
    ''' in DialogClosed.
    ''' </summary>
    Private WithEvents miniWorkFlowHeader As New Gizmox.WebGUI.Forms.Button With {.Name = "WorkflowHeader"}
    Private Sub WDTUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Index 0 places the header button ahead of the other special buttons.
        _specButtons.Insert(0, miniWorkFlowHeader)
        velvatix.UI.TabControlExtension.SetNavBehaviours(WDTNavigator)
        WDTNavigator.SelectedTab = navGeneral
        WDTNavigator.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        ' Binding first also runs UpdateWHD, so the header and the link pickers are ready before
        ' the mode is chosen. A new step opens for editing, and an existing one opens in reset
        ' mode.
        BindBO()
        If _WDT.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
        miniWorkFlowHeader.Width = 300
    End Sub
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag holds the command that RouteCommand stored before routing it.
        Dim cmd = WP.Tag
        ' In DataAccept the command completes only if the save succeeds. On failure SendMsg has
        ' reported the error and the screen stays in edit.
        If _state = State.DataAccept Then
            If SaveWDT() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' These commands change which steps exist or how they read, so the cached list must be
            ' reloaded.
            Case "Create", "Delete", "Copy", "Amend"
                WDTInfoList.InvalidateCache()
        End Select
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                ' Both the header button and Select open the WHD selector. Its result arrives
                ' later in DialogClosed, not here.
                Case miniWorkFlowHeader.Name, "Select"
                    ValueSelector.SelectValue("WHD", Me, _
                              String.Format(SatResourceProxy.ResStr("SelectPromtItem"), _
                                            SatResourceProxy.ResStr("WHD")), _
                              cmd, _
                              Nothing, _
                              Nothing, _
                              "")
                Case "Refresh"
                    ' Clearing the cache before the base refresh makes the refresh read current
                    ' data.
                    WDTInfoList.InvalidateCache()
                    MyBase.RouteCommand(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function BOExists() As Boolean
        ' The step key is the pair (_whdCode, trimmed step text). Copy, NewBO, GetBO and DeleteBO
        ' use the same pair.
        Return WDT.KeyDuplicated(_whdCode, WfStepKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the current header and the typed step. It is rebound and put into
            ' amend mode so the user edits the copy.
            Dim b As WDT = _WDT.CloneWDT(_whdCode, WfStepKryptonTextBox.Text.Trim)
            _WDT = b
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        ' Returns False when the factory throws. In that case _WDT keeps its previous object and
        ' the error goes to SendMsg.
        Dim b As Boolean = False
        Try
            _WDT = WDT.NewWDT(_whdCode, WfStepKryptonTextBox.Text.Trim)
            b = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return b
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim b As Boolean = False
        Try
            _WDT = WDT.GetWDT(_whdCode, WfStepKryptonTextBox.Text.Trim)
            b = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return b
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim b As Boolean = False
        Try
            ' Deletes by key only. _WDT and the binding are not changed here.
            WDT.DeleteWDT(_whdCode, WfStepKryptonTextBox.Text.Trim)
            b = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return b
    End Function
    Private Function SaveWDT() As Boolean
        Dim b As Boolean = False
        Try
            ' ApplyEdit commits pending field edits before Save. The object Save returns replaces
            ' _WDT, so later edits and binding use the saved instance.
            _WDT.ApplyEdit()
            _WDT = _WDT.Save()
            b = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return b
    End Function
    Protected Overrides Sub BindBO()
        WDTBindingSource.DataSource = _WDT
        ' Runs after binding so the header follows the newly bound step.
        UpdateWHD()
    End Sub
    Private Sub DecorateLinks()
        Dim wloList As List(Of velvatix.BO.HR.WLOInfo) = velvatix.BO.HR.WLOInfoList.GetWLOInfoList_ForWorkFlow()
        lnkWLO.LinkSource = wloList
        Dim v2 As List(Of velvatix.BO.HR.EMPInfo) = _
            velvatix.BO.HR.EMPInfoList.GetEMPInfoList().ToList()
        ' The "<Requester>" placeholder is placed first in the assignee list.
        v2.Insert(0, velvatix.BO.HR.EMPInfo.EmptyEMPInfo("<Requester>"))
        AssignedToLink.LinkSource = v2
        Dim ifList As List(Of WDEInfo) = WDEInfoList.GetWDEInfoListByWHDCode(_whdCode).ToList()
        ' Inserting "<Reject>" and then "<Release>" at index 0 gives the order <Release>,
        ' <Reject>, then the workflow's WDE entries.
        ifList.Insert(0, WDEInfo.EmptyWDEInfo("<Reject>"))
        ifList.Insert(0, WDEInfo.EmptyWDEInfo("<Release>"))
        ' One list instance is shared by all the lnkIf and lnkRC pickers.
        lnkIf1.LinkSource = ifList
        lnkIf2.LinkSource = ifList
        lnkIf3.LinkSource = ifList
        lnkIf4.LinkSource = ifList
        lnkIf5.LinkSource = ifList
        lnkIf6.LinkSource = ifList
        lnkIf7.LinkSource = ifList
        lnkIf8.LinkSource = ifList
        lnkIf9.LinkSource = ifList
        lnkRC1.LinkSource = ifList
        lnkRC2.LinkSource = ifList
        lnkRC3.LinkSource = ifList
        lnkRC4.LinkSource = ifList
        lnkRC5.LinkSource = ifList
        Dim wdtList As List(Of WDTInfo) = WDTInfoList.GetWDTInfoListByWHD(_whdCode).ToList()
        ' After both inserts the goto order is <First>, <Back>, then the workflow's steps.
        wdtList.Insert(0, WDTInfo.EmptyWDTInfo(_whdCode, "<Back>"))
        wdtList.Insert(0, WDTInfo.EmptyWDTInfo(_whdCode, "<First>"))
        lnkGoto1.LinkSource = wdtList
        lnkGoto2.LinkSource = wdtList
        lnkGoto3.LinkSource = wdtList
        lnkGoto4.LinkSource = wdtList
        lnkGoto5.LinkSource = wdtList
        lnkGoto6.LinkSource = wdtList
        lnkGoto7.LinkSource = wdtList
        lnkGoto8.LinkSource = wdtList
        lnkGoto9.LinkSource = wdtList
        ' Actions and editable ranges are refreshed only when a header is known; otherwise the
        ' pickers keep their previous sources.
        If Not _whd Is Nothing Then
            lnkActions.LinkSource = _whd.GetFormActions()
            lnkActions._isMultiValue = True
            Dim readRanges As List(Of BO.SimpleInfo) = _whd.GetTemplateRanges()
            ' "<ReadOnly>" leads the range list, described as the step in which the form is not
            ' edited.
            readRanges.Insert(0, New BO.SimpleInfo() With {._Code = "<ReadOnly>", ._Description = SatResourceProxy.ResStr("In this step, user will not edit the business form")})
            lnkEditableArea.LinkSource = readRanges
            lnkEditableArea._isMultiValue = True
        End If
    End Sub
    Private Sub UpdateWHD()
        ' A bound step with a WfCode always wins and resets _whdCode to that code.
        If Not _WDT Is Nothing AndAlso Not String.IsNullOrEmpty(_WDT.WfCode) Then
            _whdCode = _WDT.WfCode
            _whd = WHDInfoList.GetWHDInfo(_whdCode)
            DecorateLinks()
        End If
        ' Catches a cached header left over from a different code, for example one set by the
        ' selector before binding.
        If Not _whd Is Nothing AndAlso Not String.IsNullOrEmpty(_whd.Code) Then
            If _whd.Code <> _whdCode Then
                _whd = WHDInfoList.GetWHDInfo(_whdCode)
                DecorateLinks()
            End If
            miniWorkFlowHeader.Text = String.Format("{0}({1})", _whd.Descriptn, _whd.Code)
        ElseIf Not String.IsNullOrEmpty(_whdCode) Then
            _whd = WHDInfoList.GetWHDInfo(_whdCode)
            DecorateLinks()
            miniWorkFlowHeader.Text = String.Format("{0}({1})", _whd.Descriptn, _whd.Code)
        Else
            ' With no header, the button shows the "ALL" resource and myQueryList returns every
            ' step.
            miniWorkFlowHeader.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        WfStepKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _WDT.CancelEdit()
    End Sub
    Protected Overrides Function myQueryList() As System.Collections.IList
        ' The list is scoped to the current header whenever one is known.
        If Not _whd Is Nothing AndAlso Not String.IsNullOrEmpty(_whd.Code) Then
            Return WDTInfoList.GetWDTInfoListByWHD(_whd.Code)
        Else
            Return WDTInfoList.GetWDTInfoList()
        End If
    End Function
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return BO.WF.WDTInfoList.GetMyReportDataset
    End Function
    Protected Overrides Sub TransferIn()
        Try
            Using Transferer As New TIDL(Of WDT)("WfCode", "WfStep", _
                                                  WDT.BlankWDT, _
                                                  SatResourceProxy.ResStr("TransferInPrompt"))
                Transferer.ShowDialog
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When the timeout box gets focus while the General page is selected, the navigator moves to
    ''' the Timing page.
    ''' </summary>
    Private Sub KryptonTextBox_Enter(sender As Object, e As EventArgs) Handles TimeOutKryptonTextBox.Enter
        If UI.TabControlExtension.SelectedPage(WDTNavigator).Equals(navGeneral) Then
            WDTNavigator.SelectedTab = navTiming
        End If
    End Sub
#Region "外部单据表头选择处理"
    ''' <summary>
    ''' Handles only a ValueSelector named "WorkflowHeader" that closes with OK. Other selector
    ''' names go to the base class, a cancelled selector falls through without the base call, and
    ''' senders that are not selectors go to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then
                Return
            End If
            If TypeOf (Sender) Is velvatix.UI.ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case vs.Name
                        Case "WorkflowHeader"
                            Dim result As String = vs.Code
                            If Not String.IsNullOrEmpty(result) Then
                                ' The bound step is not reloaded. The next BindBO resets _whdCode
                                ' to the bound step's WfCode when it has one.
                                _whdCode = result
                                _whd = WHDInfoList.GetWHDInfo(_whdCode)
                                DecorateLinks()
                                miniWorkFlowHeader.Text = String.Format("{0}({1})", _whd.Descriptn, _whd.Code)
                            End If
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                    Return
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors here are only logged; the user is not notified.
            TextLogger.Log(ex)
        End Try

    End Sub
#End Region
End Class
End Namespace
