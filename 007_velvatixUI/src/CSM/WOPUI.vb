' Screen for entering and editing the parts lines (BO.CSM.WOP) of one work order, built on the
' command and state handling of UIGenPart. The constructor chooses the work order, either from a
' WOInfo passed in or by loading a line by id, and Load binds the line and enters amend or reset
' mode. BindBO pushes the current line into the binding source, refreshes the work-order button
' and relabels the value fields for the work-order type. RouteCommand stores each command in
' WP.Tag so CommitCommand can save or run it later. Create and Select can open a work-order
' picker, whose result comes back through DialogClosed.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace CSM
Public Class WOPUI

    Inherits UIGenPart

#Region "Fields"
    ''' <summary>
    ''' Placed first among the special buttons and shows the current work order; a command equal to
    ''' its Name opens the work-order picker.
    ''' </summary>
    Private WithEvents miniWO As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' The designer's Amount caption, captured on the first DecorateLabels call so it can be
    ''' restored when a work-order type gives no PartsAmtDesc.
    ''' </summary>
    Private _amountLabelText As String
#End Region

#Region "Properties"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WOP")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base _obj; assigning it replaces the object that the base operations
    ''' work on.
    ''' </summary>
    Private Property _WOP() As BO.CSM.WOP
        Get
            Return CType(_obj, BO.CSM.WOP)
        End Get
        Set(ByVal value As BO.CSM.WOP)
            _obj = value
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>The work order whose lines the screen keeps; Nothing until one is picked.</summary>
    Private _wo As velvatix.BO.CSM.WOInfo

    ''' <summary>
    ''' The work order handed over (the work order screen's buttons) is the one whose lines are
    ''' kept, and a new line of it opens for entry; an id opens that line and its work order.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        miniWO = New Gizmox.WebGUI.Forms.Button With {.Name = "miniWO"}
        ' Set before args is checked, so _WOP is never Nothing, even when args is Nothing.
        _WOP = BO.CSM.WOP.BlankWOP()
        If args Is Nothing Then Return
        If TypeOf args.BO Is velvatix.BO.CSM.WOInfo Then
            _wo = DirectCast(args.BO, velvatix.BO.CSM.WOInfo)
            _WOP = BO.CSM.WOP.NewWOP(0)
            _WOP.WoId = _wo.WoId
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' Errors are only logged. If loading fails, _WOP stays blank; if only the
                ' work-order lookup fails, the loaded line is kept and _wo stays Nothing.
                _WOP = _WOP.GetBO(args.ID)
                _wo = velvatix.BO.CSM.WOInfoList.GetWOInfo(_WOP.WoId)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOPUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Index 0 puts the work-order button ahead of the inherited buttons.
        Me._specButtons.insert(0, miniWO)

        With miniWO
            .AutoSize = False
            .Width = 250
            .TextAlign = System.Drawing.ContentAlignment.MiddleRight
        End With

        ' Binding fills the work-order button text and the field labels before the screen enters
        ' amend mode for a new line or reset mode for a saved one.
        BindBO()

        If _WOP.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If

        'Init The Item code link here
        IRLink.LinkSource = BO.CSM.WOP.GetPartsItemList
    End Sub

    ''' <summary>
    ''' Each of the five value fields shows only when the work-order type gives it a caption, which
    ''' becomes its label; an empty PartsValue3, for example, hides both the Value3 box and its
    ''' label. Panel1 follows PartsMultiCurrency. Without a work order nothing changes.
    ''' </summary>
    Private Sub DecorateLabels()
        If _wo IsNot Nothing Then
            Dim wot As BO.CSM.WOTInfo = _wo.GetWoType
            Dim dummy As Boolean = True
            dummy = Not String.IsNullOrEmpty(wot.PartsValue1)
            Value1KryptonTextBox.Visible = dummy
            Value1Label.Visible = dummy
            If dummy Then
                Value1Label.Text = wot.PartsValue1
            End If
            dummy = Not String.IsNullOrEmpty(wot.PartsValue2)
            Value2KryptonTextBox.Visible = dummy
            Value2Label.Visible = dummy
            If dummy Then
                Value2Label.Text = wot.PartsValue2
            End If
            dummy = Not String.IsNullOrEmpty(wot.PartsValue3)
            Value3KryptonTextBox.Visible = dummy
            Value3Label.Visible = dummy
            If dummy Then
                Value3Label.Text = wot.PartsValue3
            End If
            dummy = Not String.IsNullOrEmpty(wot.PartsValue4)
            Value4KryptonTextBox.Visible = dummy
            Value4Label.Visible = dummy
            If dummy Then
                Value4Label.Text = wot.PartsValue4
            End If
            dummy = Not String.IsNullOrEmpty(wot.PartsValue5)
            Value5KryptonTextBox.Visible = dummy
            Value5Label.Visible = dummy
            If dummy Then
                Value5Label.Text = wot.PartsValue5
            End If
            ' Captured only while still Nothing, so a type-specific caption set by an earlier call
            ' is never taken as the default.
            If _amountLabelText Is Nothing Then
                _amountLabelText = AmountLabel.Text
            End If
            If Not String.IsNullOrEmpty(wot.PartsAmtDesc) Then
                AmountLabel.Text = wot.PartsAmtDesc
            Else
                AmountLabel.Text = _amountLabelText
            End If
            dummy = wot.PartsMultiCurrency
            Me.Panel1.Visible = dummy
        End If
    End Sub

    ''' <summary>
    ''' The command comes from WP.Tag, which RouteCommand set. In DataAccept state it completes only
    ''' if the save succeeds; otherwise it runs directly.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = Me.WP.Tag
        If Me._state = State.DataAccept Then
            If SaveWOP() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    ''' <summary>
    ''' Only commands that change which lines exist drop the cached list; navigation keeps it.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                BO.CSM.WOPInfoList.InvalidateCache()
        End Select
    End Sub
    ''' <summary>
    ''' Raises a business-rule stop as an exception; the callers' Catch blocks turn it into a
    ''' message.
    ''' </summary>
    Private Sub checkCurrentWO()
        If _wo Is Nothing OrElse _wo.WoId = 0 Then
            ExceptionThower.BusinessRuleStop("Please select a Work-Order first. (Command S)")
        End If
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored before routing so that CommitCommand can read it back later.
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                Case "Next", "Previous", "Last", "First"
                    checkCurrentWO()
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    If _wo Is Nothing OrElse _wo.WoId = 0 Then
                        'The user has to select a Work-Order before creating parts for it.
                        ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), cmd, Nothing, Nothing, "")
                    Else
                        MyBase.RouteCommand(cmd) 'Call the base RouteCommand directly to skip the Work-Order check
                    End If
                ' The picker is named "Select" for both commands, so its result returns through
                ' the Select branch of DialogClosed.
                Case miniWO.Name, "Select"
                    ValueSelector.SelectValue("WO", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("WO")), "Select", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the trimmed line-number text.
        Return BO.CSM.WOP.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone replaces the current line and is bound in amend mode, so the copy is
            ' edited and saved as its own line.
            Dim item As BO.CSM.WOP = _WOP.CloneWOP(0)
            _WOP = item
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            ' The new line is tied to the current work order when one exists; otherwise its WoId
            ' stays as NewWOP set it.
            _WOP = BO.CSM.WOP.NewWOP(0)
            If _wo IsNot Nothing Then
                _WOP.WoId = _wo.WoId
            End If
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            ' On failure _WOP keeps its previous object and False is returned.
            _WOP = BO.CSM.WOP.GetWOP(LineNoKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            BO.CSM.WOP.DeleteWOP(LineNoKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveWOP() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit comes before Save. Save's return value replaces _WOP and is rebound so the
            ' screen shows the saved object. On failure False is returned, and CommitCommand does
            ' not complete the command.
            _WOP.ApplyEdit()
            _WOP = _WOP.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        ' Data source first, then the button text, then the labels, which depend on _wo's type.
        WOPBindingSource.DataSource = _WOP
        UpdateWO()
        DecorateLabels()
    End Sub

    Private Sub UpdateWO()
        ' A positive id is required. Otherwise a prompt is sent and the button asks for a work
        ' order.
        If _wo IsNot Nothing AndAlso _wo.WoId > 0 Then
            ' For ReferenceNo "R12 " and id 57, this gives "R12 " plus the description passed
            ' through Shorten with 30 and "...", then "-(57)".
            miniWO.Text = String.Format("{0} {1}-({2})", _wo.ReferenceNo.Trim, StrUtilities.Shorten(_wo.Description, 30, "..."), _wo.WoId)
            ShowNavigation()
        Else
            SendMsg(SatResourceProxy.ResStr("Please select an employee first. (Command S)"))
            miniWO.Text = SatResourceProxy.ResStr("Select a Work-Order")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.ItemCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.ItemCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WOP.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return BO.CSM.WOPInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' Lists only the lines of the current work order, and returns Nothing when none is set.
        If _wo IsNot Nothing AndAlso _wo.WoId <> 0 Then
            Return BO.CSM.WOPInfoList.GetWOPInfoListByWO(_wo.WoId)
        Else
            Return Nothing
        End If
    End Function


    Protected Overrides Sub TransferIn()
        Try
            ' Transfer-in dialog over WOP keyed by "LineNo", with a blank WOP as its template and
            ' "LineNo" as the auto-index column.
            Dim dlg As New velvatix.UI.TIDL(Of BO.CSM.WOP)("LineNo", BO.CSM.WOP.BlankWOP(), SatResourceProxy.ResStr("TransferInPrompt"))
            dlg._autoIndexColumn = "LineNo"
            dlg._seed = -1
            dlg._start = -1
            dlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles only the two work-order pickers; every other dialog goes to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim sel As ValueSelector = CType(Sender, ValueSelector)
                If sel.Name = "Create" Then
                    ' Creation resumes only on OK. If the code is empty, it still proceeds with
                    ' the previous work order, if there is one.
                    If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The code is converted with CInt, so a non-numeric code throws and is
                        ' reported by the Catch.
                        Dim obj As String = sel.Code
                        If Not String.IsNullOrEmpty(obj) Then
                            If _wo Is Nothing Then
                                _wo = BO.CSM.WOInfoList.GetWOInfo(CInt(obj))
                            ElseIf _wo.WoId <> obj Then
                                _wo = BO.CSM.WOInfoList.GetWOInfo(CInt(obj))
                            End If
                            UpdateWO()
                        End If
                        'Command is Done after WO is Selected
                        checkCurrentWO()
                        ' checkCurrentWO has thrown if there is still no work order, so the base
                        ' Create runs only with one; a cancelled picker does nothing.
                        MyBase.RouteCommand("Create")
                    End If
                ElseIf sel.Name = "Select" Then
                    ' An empty code keeps the current _wo, but UpdateWO still runs and refreshes
                    ' the button.
                    Dim obj As String = sel.Code
                    If Not String.IsNullOrEmpty(obj) Then
                        If _wo Is Nothing Then
                            _wo = BO.CSM.WOInfoList.GetWOInfo(CInt(obj))
                        ElseIf Not _wo.WoId.Equals(obj) Then
                            _wo = BO.CSM.WOInfoList.GetWOInfo(CInt(obj))
                        End If
                    End If
                    UpdateWO()
                Else
                    ' A ValueSelector with any other name is handled by the base.
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
