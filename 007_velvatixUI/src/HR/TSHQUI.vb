' Lists timesheet lines in a grid and carries out the commands run against them. The constructor
' takes a query or an employee code from the command arguments. RefreshUIPart then chooses the
' data source in a fixed order: that query, then a query built from _dic, then the employee's
' lines, and otherwise an empty list. Delete, Reset, Report and Excel only open a confirm or
' selector dialog from RouteCommand; the actual work runs later in DialogClosed, once that dialog
' returns OK. The column layout is loaded from a per-screen file on Load, with a default
' arrangement used if loading fails.
Imports System.Drawing
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports Csla
Imports velvatix.BO.HR

Namespace HR
Public Partial Class TSHQUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Columns handed to DGVExtension for arranging and decorating the grid; every entry names a
    ''' timesheet field and all carry the same False flag.
    ''' </summary>
    Shared GridExCol_TSHQ() As GridExCol = _
    {New GridExCol("LineNo", False), New GridExCol("EmplCode", False), New GridExCol("TimesheetNo", False), _
     New GridExCol("Period", False), New GridExCol("TimesheetDate", False), New GridExCol("Descriptn", False), _
     New GridExCol("Qty", False), New GridExCol("Unit", False), New GridExCol("TsStatus", False), New GridExCol("Ts0", False), New GridExCol("Ts1", False), _
     New GridExCol("Ts2", False), New GridExCol("Ts3", False), New GridExCol("Ts4", False), New GridExCol("Ts5", False), New GridExCol("Ts6", False), _
     New GridExCol("Ts7", False), New GridExCol("Ts8", False), New GridExCol("Ts9", False), New GridExCol("ApprBy", False), New GridExCol("ApprNotes", False)}

#Region "UIPart Properties"
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TSH")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' The employee code takes priority over the query description; with a code set, the
            ' text is the localized "EmplCode" label, a colon, and the code.
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "TSHQUI"
    End Function
#End Region

    ''' <summary>The employee whose timesheet lines the screen lists where no query is given.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>
    ''' Lists the timesheet lines of the query the arguments hand over (the selection screen's Extract), else
    ''' those of the employee they name.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        If args IsNot Nothing Then
            ' Only a QD is kept as the query, but ID is always copied, so both can be set;
            ' RefreshUIPart then uses the query while ExtendedDescriptn shows the employee.
            If TypeOf args.BO Is BO.SQLBuilder.QD Then _qd = args.BO
            _emplCode = args.ID
        End If
    End Sub

    Private Sub TSHQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If loading the saved layout throws, the grid is rebuilt from GridExCol_TSHQ instead; a
        ' failure there is only logged, so the screen still opens.
        Try
            Call LoadLayout()
            Call DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_TSHQ)
        Catch ex As Exception
            Try
                Call DGVExtension.SetGridGlobalProperties(GridEX1)
                Call DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_TSHQ)
                Call Localization.Localize(GridEX1)
                Call DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_TSHQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try

        Call DGVExtension.SetFirstCurrentCell(GridEX1)

        ' The Approve and Reject commands are removed before MakeupMyButtons builds the action
        ' bar, so that their buttons are not built.
        _specButtons.btnQuery.Visible = False
        Call Me.ActionBar1.RemoveCommand("Approve")
        Call Me.ActionBar1.RemoveCommand("Reject")
        Call Me.ActionBar1.MakeupMyButtons()

        Call Me.DecorateColLabel()

    End Sub


    ''' <summary>
    ''' Replaces the headers of columns Value1 to Value5 with the HRLAB labels where one is set; an
    ''' empty label keeps the current header, and any error, such as a missing column, is swallowed
    ''' and leaves the remaining headers unchanged.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim HRLBL As HRLAB = HRLAB.GetLBL()


            If Not String.IsNullOrEmpty(HRLBL.TshValue1) Then
                Me.GridEX1.Columns("Value1").HeaderText = HRLBL.TshValue1
            End If
            If Not String.IsNullOrEmpty(HRLBL.TshValue2) Then
                Me.GridEX1.Columns("Value2").HeaderText = HRLBL.TshValue2
            End If
            If Not String.IsNullOrEmpty(HRLBL.TshValue3) Then
                Me.GridEX1.Columns("Value3").HeaderText = HRLBL.TshValue3
            End If
            If Not String.IsNullOrEmpty(HRLBL.TshValue4) Then
                Me.GridEX1.Columns("Value4").HeaderText = HRLBL.TshValue4
            End If
            If Not String.IsNullOrEmpty(HRLBL.TshValue5) Then
                Me.GridEX1.Columns("Value5").HeaderText = HRLBL.TshValue5
            End If

        Catch ex As Exception

        End Try


    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' The cache is invalidated before each fetch, so the list reflects deletes and unapprovals
        ' made just before the refresh.
        Call TSHInfoList.InvalidateCache()

        If _qd IsNot Nothing Then
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        ElseIf _dic IsNot Nothing Then
            ' The query built from _dic is stored in _qd, so later refreshes take the first
            ' branch.
            _qd = QDFactory.BuildTSH_QD_ByDic(_dic)
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = TSHInfoList.GetTSHInfosByEmpl(_emplCode)
        Else
            _List = TSHInfoList.EmptyTSHInfoList()
        End If

        Call Me.BindBO()

        Call DGVExtension.SetFirstCurrentCell(GridEX1)

        MyBase.UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the TSHInfo bound to the current row; with no current row, BusinessRuleStop is
    ''' raised and callers end up in their exception handling.
    ''' </summary>
    Private Function GetCurrentTSHInfo() As TSHInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso _
            DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), TSHInfo)
        End If

        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function


    ''' <summary>
    ''' Checked rows take priority; with none checked, the current row is used, so a call that
    ''' returns always holds at least one entry.
    ''' </summary>
    Private Function GetSelectedTSHEntries() As List(Of TSHInfo)
        Dim list As New List(Of TSHInfo)

        For Each _dr As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If _dr IsNot Nothing AndAlso _
                DGVExtension.DataRow(_dr) IsNot Nothing AndAlso _
                TypeOf (DGVExtension.DataRow(_dr)) Is TSHInfo Then

                Call list.Add(CType(DGVExtension.DataRow(_dr), TSHInfo))
            End If
        Next

        If list.Count = 0 Then
            Call list.Add(GetCurrentTSHInfo())
        End If

        Return list

    End Function

    ''' <summary>
    ''' First step of report or Excel output: it offers the layouts whose type is "TSH" in a
    ''' selector named "FlexcelSelectTemplate", with cmd attached, and DialogClosed continues with
    ''' the user's choice.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)

        Dim _tempList As List(Of RDInfo) = RDInfoList.GetRDInfoList().Where(Function(info) info.LayoutType = "TSH").ToList()

        ValueSelector.SelectValueNondialog(_tempList, Me, _
                                                      SatResourceProxy.ResStr("Please select one layout below") _
                                                      , "FlexcelSelectTemplate", cmd, Nothing, "")
    End Sub

    ''' <summary>
    ''' DialogClosed passes the selector's attached data as cmd and its Code as _template; the
    ''' output covers the whole bound list, not only the checked rows.
    ''' </summary>
    Private Sub FlexcelOuput_2(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Cursors.WaitCursor

        If String.IsNullOrEmpty(_template) Then
            Call SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim list As List(Of DataTable) = CType(_List, TSHInfoList).GetDataset()

        Call FlexcelOuput_WithData(list, cmd, _template)
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow

        Try
            Select Case cmd
                Case "Create"
                    ' Create opens the timesheet screen with a new entry prefilled with the
                    ' signed-in user's employee code.
                    Dim t As TSH = TSH.NewTSH(0)
                    t.EmplCode = Context.velvatixContext.EmplCode()
                    Call SendCmd("TSH", t)
                Case "Amend"
                    ' CheckStatusBeforeEditing runs before the screen opens, so a status that
                    ' blocks editing throws and is shown by the Catch below.
                    Dim t As TSH = TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    Call t.CheckStatusBeforeEditing()
                    Call SendCmd("TSH", t)
                Case "Delete"
                    Dim tempList As List(Of TSHInfo) = Me.GetSelectedTSHEntries()

                    ' Lines with status exactly "Approved" are dropped. For example, three
                    ' selected with one approved confirms two; if all are approved, nothing
                    ' happens and no message is shown.
                    Dim _deletableList As List(Of TSHInfo) = tempList.Where(Function(info) info.TsStatus <> "Approved").ToList()

                    If _deletableList.Count > 0 Then
                        Call ConfirmDialog.Confirm1(cmd, _deletableList, Me, SatResourceProxy.ResStr("Delete selected time sheet entries?"))
                    End If
                Case "Reset"
                    ' This local list hides the _List field. The confirm shows the count of all
                    ' selected lines, because the check for approval happens only after
                    ' confirmation.
                    Dim _List As List(Of TSHInfo) = Me.GetSelectedTSHEntries()

                    If (_List.Count > 0) Then
                        Call ConfirmDialog.Confirm1(cmd, _List, Me, SatResourceProxy.ResStr("Do you want to unapprove '{0}' seleted lines"), _List.Count)
                    End If
                Case "Report", "Excel"
                    Call FlexcelOuput(cmd)

                Case "cmnSaveLayout"
                    Call SaveLayout()

                Case "cmnResetLayout"
                    Call ResetLayout()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            Call SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)

        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                Dim _status As String = CType(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), TSHInfo).TsStatus

                Select Case _status.ToLower

                    Case "approved"
                        e.CellStyle.ForeColor = Color.Green
                    Case "reject"
                        e.CellStyle.ForeColor = Color.Red
                    Case Else
                        e.CellStyle.ForeColor = Color.Empty

                End Select
            End If
        Catch ex As Exception

        End Try

    End Sub

#Region "Load/SaveLayout "

    Private Sub LoadLayout()
        Call DGVExtension.LoadLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

    Private Sub SaveLayout()
        Call DGVExtension.SaveLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

    Private Sub ResetLayout()
        Call DGVExtension.ResetLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

#End Region

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' A non-OK close from a ValueSelector reaches neither branch below nor the base handler.
        If Sender Is Nothing Then Return

        Try


            If TypeOf (Sender) Is ValueSelector Then
                Dim selector As ValueSelector = CType(Sender, ValueSelector)

                If selector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then


                    ' Only the template selector is handled here; other selectors closed with OK
                    ' go to the base handler.
                    If selector.Name = "FlexcelSelectTemplate" Then
                        Dim layoutName As String = selector.Code
                        Dim fileName As String = selector.GetAttachedDataAsString()
                        Call FlexcelOuput_2(fileName, layoutName)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If


                    Exit Sub

                End If
            Else
                If TypeOf (Sender) Is ConfirmDialog Then
                    Dim cfmd As ConfirmDialog = CType(Sender, ConfirmDialog)
                    If cfmd.Name = "Delete" AndAlso cfmd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                        ' The attached data is the list filtered in RouteCommand, so approved
                        ' lines never reach the loop.
                        Dim dt As Object = cfmd.GetAttachedData()

                        Me.Cursor = Cursors.WaitCursor


                        ' Entries are deleted one at a time and each is logged after its delete.
                        ' An error stops the loop, keeps earlier deletes, still refreshes and is
                        ' shown as a message.
                        Try
                            ' row is typed only as Object here, so LineNo is resolved at run time.
                            For Each row In CType(dt, IEnumerable)
                                Call TSH.DeleteTSH(CInt(row.LineNo))
                                BO.ALOG.Log(row, "Delete", "", Nothing)
                            Next
                        Finally
                            Call Me.RefreshUIPart()

                            Me.Cursor = Cursors.Arrow
                        End Try
                        Exit Sub

                    ElseIf cfmd.Name = "Reset" AndAlso cfmd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                        Dim _List As List(Of TSHInfo) = CType(cfmd.GetAttachedData(), List(Of TSHInfo))

                        For Each info As TSHInfo In _List

                            ' Only lines whose status matches "Approved" are unapproved, but the
                            ' message counts every selected line: with four selected and three
                            ' approved, three change and the message says four.
                            If info.TsStatus.MatchesRegExp("Approved", True) Then
                                Call info.UnApprove()
                            End If

                        Next

                        Call Me.RefreshUIPart()

                        Me.SendMsg(SatResourceProxy.ResStr("Reset '{0}' selected lines"), _List.Count)

                        Exit Sub
                    End If
                End If

                ' Confirm dialogs other than an OK Delete or Reset, and every other dialog type,
                ' fall through to the base handler.
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            Call SendMsg(ex)
        End Try

    End Sub


End Class
End Namespace
