' Lists timesheet lines in a grid sheet and routes the sheet's commands for creating, amending,
' deleting, unapproving and exporting them. RefreshUIPart picks the data source from a query
' definition, a dictionary of criteria or an employee code, binds the result and resets the UI,
' and that same _List later feeds the export. Commands that need a confirmation or a choice only
' open a ConfirmDialog or ValueSelector. The real work happens in DialogClosed, which matches the
' dialog by its Name. The grid layout is loaded on Load and saved or reset on command, all through
' one isolated file name.
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports DevExpress.XtraPrinting
Imports Gizmox.WebGUI.Common

Namespace HR
Partial Public Class TSHQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column layout for the grid, where each entry names a bound timesheet property. The Load
    ''' handler uses this one array on both the saved-layout path and the fallback path.
    ''' </summary>
    Shared GridExCol_TSHQ() As ListViewExtension.GridExCol = { _
                                                        New ListViewExtension.GridExCol("LineNo", False) _
                                                        , New ListViewExtension.GridExCol("EmplCode", False) _
                                                        , New ListViewExtension.GridExCol("TimesheetNo", False) _
                                                        , New ListViewExtension.GridExCol("Period", False) _
                                                        , New ListViewExtension.GridExCol("TimesheetDate", False) _
                                                        , New ListViewExtension.GridExCol("Descriptn", False) _
                                                        , New ListViewExtension.GridExCol("Qty", False) _
                                                        , New ListViewExtension.GridExCol("Unit", False) _
                                                        , New ListViewExtension.GridExCol("TsStatus", False) _
                                                        , New ListViewExtension.GridExCol("Ts0", False) _
                                                        , New ListViewExtension.GridExCol("Ts1", False) _
                                                        , New ListViewExtension.GridExCol("Ts2", False) _
                                                        , New ListViewExtension.GridExCol("Ts3", False) _
                                                        , New ListViewExtension.GridExCol("Ts4", False) _
                                                        , New ListViewExtension.GridExCol("Ts5", False) _
                                                        , New ListViewExtension.GridExCol("Ts6", False) _
                                                        , New ListViewExtension.GridExCol("Ts7", False) _
                                                        , New ListViewExtension.GridExCol("Ts8", False) _
                                                        , New ListViewExtension.GridExCol("Ts9", False) _
                                                        , New ListViewExtension.GridExCol("ApprBy", False) _
                                                        , New ListViewExtension.GridExCol("ApprNotes", False) _
                                                        }

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("TSH")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' An employee filter takes precedence over the query description. For example, code
            ' "E01" yields the localized "EmplCode" label, a colon and "E01".
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else : Return String.Empty
            End If
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "TSHQUI"
    End Function

    Private Sub TSHQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If loading the saved layout or decorating the grid fails, the grid is rebuilt from
        ' GridExCol_TSHQ with global properties, arranged columns and localization, then decorated
        ' again. A second failure is only logged, and loading carries on.
        Try
            LoadLayout()
            GridEX1.DecorateMeWithLayout(GridExCol_TSHQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_TSHQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_TSHQ)
            Catch ex1 As Exception
                Helper.TextLogger.Log(ex1)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell

        ' The Query button and the Approve and Reject commands are taken off this sheet before
        ' MakeupMyButtons builds the action bar, so they never appear as buttons.
        _specButtons.btnQuery.Visible = False
        ActionBar1.RemoveCommand("Approve")
        ActionBar1.RemoveCommand("Reject")
        ActionBar1.MakeupMyButtons()
        DecorateColLabel()
    End Sub

    ''' <summary>
    ''' Replaces the headers of columns Value1 to Value5 with the labels from HRLAB, but only where
    ''' a label is non-empty. Any exception, including a missing column, is swallowed, and the
    ''' headers stay as they were.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim myLabel As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL
            If Not String.IsNullOrEmpty(myLabel.TshValue1) Then Me.GridEX1.Columns("Value1").HeaderText = myLabel.TshValue1
            If Not String.IsNullOrEmpty(myLabel.TshValue2) Then Me.GridEX1.Columns("Value2").HeaderText = myLabel.TshValue2
            If Not String.IsNullOrEmpty(myLabel.TshValue3) Then Me.GridEX1.Columns("Value3").HeaderText = myLabel.TshValue3
            If Not String.IsNullOrEmpty(myLabel.TshValue4) Then Me.GridEX1.Columns("Value4").HeaderText = myLabel.TshValue4
            If Not String.IsNullOrEmpty(myLabel.TshValue5) Then Me.GridEX1.Columns("Value5").HeaderText = myLabel.TshValue5
        Catch ex As Exception

        End Try
    End Sub

    Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' The cache is invalidated first, so the fetch below does not return a previously cached
        ' list.
        TSHInfoList.InvalidateCache()


        ' Source priority is an existing query definition, then one built from the dictionary,
        ' then all entries for the employee code, then an empty list. The built definition is kept
        ' in _qd, so later refreshes take the first branch.
        If _qd IsNot Nothing Then
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        ElseIf _dic IsNot Nothing Then
            _qd = BO.SQLBuilder.QDFactory.BuildTSH_QD_ByDic(_dic)
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = TSHInfoList.GetTSHInfosByEmpl(_emplCode)
        Else : _List = TSHInfoList.EmptyTSHInfoList()
        End If

        BindBO()
        GridEX1.SetFirstCurrentCell
        UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the bound object of the grid's current row. With no current row, it calls
    ''' BusinessRuleStop with a prompt and, if that call returns, yields Nothing.
    ''' </summary>
    Private Function GetCurrentTSHInfo() As BO.HR.TSHInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Collects the checked rows whose bound object is a TSHInfo. If none are checked, it falls
    ''' back to the current row, so the list always has one element, which may be Nothing.
    ''' </summary>
    Private Function GetSelectedTSHEntries() As List(Of TSHInfo)
        Dim DGVRowList As New List(Of TSHInfo)
        For Each myRow As DataGridViewRow In GridEX1.GetCheckedRows
            If myRow IsNot Nothing Then
                If DGVExtension.DataRow(myRow) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(myRow) Is TSHInfo Then
                    DGVRowList.Add(DirectCast(DGVExtension.DataRow(myRow), TSHInfo))
                End If
            End If
        Next
        If DGVRowList.Count = 0 Then
            DGVRowList.Add(GetCurrentTSHInfo())
        End If
        Return DGVRowList
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)
        ' Offers only report layouts of type "TSH". The choice comes back through DialogClosed
        ' under the name "FlexcelSelectTemplate", with cmd attached so the export still knows
        ' whether Report or Excel was asked.
        Dim layoutList As List(Of BO.RDInfo) = (From info As BO.RDInfo In BO.RDInfoList.GetRDInfoList() Where info.LayoutType = "TSH").ToList
        ValueSelector.SelectValueNondialog(layoutList, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
    End Sub
    ''' <summary>
    ''' Second half of the export, called from DialogClosed with the chosen layout code. An empty
    ''' code ends with a message and restores the cursor.
    ''' </summary>
    Private Sub FlexcelOuput_2(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Cursors.WaitCursor
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The dataset is built from the whole list bound to the grid, not only the checked rows,
        ' and the cast requires _List to be a TSHInfoList.
        Dim _dataset As List(Of System.Data.DataTable) = CType(_List, TSHInfoList).GetDataset

        FlexcelOuput_WithData(_dataset, cmd, _template)

        Me.Cursor = Cursors.Arrow
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        ' Any exception from a command, including a refused status check, is shown to the user
        ' through SendMsg instead of propagating.
        Try
            Select Case cmd
                Case Is = "Create"
                    ' A new entry is prefilled with the signed-in employee's code and handed to
                    ' the "TSH" editor part.
                    Dim obj As TSH = TSH.NewTSH(0)
                    obj.EmplCode = Helper.Context.velvatixContext.EmplCode
                    SendCmd("TSH", obj)
                Case Is = "Amend"
                    ' Reloads the full TSH by the current row's LineNo. CheckStatusBeforeEditing
                    ' runs before the editor is opened, so an exception there stops the command.
                    Dim obj As TSH = BO.HR.TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    obj.CheckStatusBeforeEditing()
                    SendCmd("TSH", obj)
                Case Is = "Delete"
                    Dim _DGVRowList As List(Of TSHInfo) = GetSelectedTSHEntries()
                    ' Approved entries are dropped before confirming. For example, with 3 selected
                    ' and 1 approved, deletion of 2 is confirmed, and if all are approved no
                    ' dialog opens.
                    Dim _DGVRowList2 As List(Of TSHInfo) = (From obj As TSHInfo In _DGVRowList _
                                                                  Where obj.TsStatus <> "Approved").ToList
                    If _DGVRowList2.Count <= 0 Then Exit Select
                    ConfirmDialog.Confirm1(cmd, _DGVRowList2, Me, SatResourceProxy.ResStr("Delete selected time sheet entries?"))
                Case Is = "Reset"
                    Dim _DGVRowList As List(Of TSHInfo) = GetSelectedTSHEntries()
                    If _DGVRowList.Count <= 0 Then Exit Select
                    ' The confirmation carries the whole selection, including unapproved lines,
                    ' and DialogClosed filters them when the dialog closes.
                    ConfirmDialog.Confirm1(cmd, _DGVRowList, Me, SatResourceProxy.ResStr("Do you want to unapprove '{0}' seleted lines"), _DGVRowList.Count)
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case "cmnSaveLayout"
                    SaveLayout()
                Case "cmnResetLayout"
                    ResetLayout()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After base formatting, colours every cell of a row by its TsStatus, compared in lower case:
    ''' approved is green, reject is red, and anything else gets the default colour. Any exception,
    ''' such as a null status, leaves the base style in place.
    ''' </summary>
    Protected Overrides Sub CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                Dim stateString As String = DirectCast(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), TSHInfo).TsStatus
                Select Case stateString.ToLower
                    Case Is = "approved"
                        e.CellStyle.ForeColor = Color.Green
                    Case Is = "reject"
                        e.CellStyle.ForeColor = Color.Red
                    Case Else
                        e.CellStyle.ForeColor = CType(Nothing, Color)
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Load, save and reset all pass IsolatedFileName, so they act on the same stored layout.
    ''' </summary>
    Private Sub LoadLayout()
        GridEX1.LoadLayout(IsolatedFileName)
    End Sub

    Private Sub SaveLayout()
        GridEX1.SaveLayout(IsolatedFileName)
    End Sub

    Private Sub ResetLayout()
        GridEX1.ResetLayout(IsolatedFileName)
    End Sub

    ''' <summary>
    ''' Completes commands started in RouteCommand and FlexcelOuput, telling dialogs apart by type
    ''' and Name. Anything not handled here goes to the base class.
    ''' </summary>
    Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim objSender As ValueSelector = Sender
                ' A ValueSelector closed with anything other than OK does nothing and is not
                ' passed to the base class.
                If objSender.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If objSender.Name = "FlexcelSelectTemplate" Then
                        Dim ReportingID As String = (CType(objSender, ValueSelector)).Code

                        Dim cmd As String = CType(objSender, ValueSelector).GetAttachedDataAsString
                        FlexcelOuput_2(cmd, ReportingID)
                    Else : MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim objSender As ConfirmDialog = Sender
                If objSender.Name = "Delete" AndAlso objSender.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim objlist = objSender.GetAttachedData
                    Me.Cursor = Cursors.WaitCursor
                    ' Each line is deleted and then logged. An exception stops the loop, so
                    ' earlier lines stay deleted and the grid is still refreshed.
                    Try
                        ' The attached data is the list of unapproved entries built in
                        ' RouteCommand.
                        For Each obj In objlist
                            TSH.DeleteTSH(obj.LineNo)
                            BO.ALOG.Log(obj, "Delete")
                        Next
                    Finally
                        RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                    End Try
                    Exit Sub
                ElseIf objSender.Name = "Reset" AndAlso objSender.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim objlist As List(Of TSHInfo) = objSender.GetAttachedData
                    For Each obj As TSHInfo In objlist
                        ' Only approved lines are unapproved, but the message below counts every
                        ' line in the selection. For example, 4 selected with 1 approved reports
                        ' 4.
                        If obj.TsStatus.MatchesRegExp("Approved", True) Then
                            obj.UnApprove()
                        End If
                    Next

                    RefreshUIPart()
                    SendMsg(SatResourceProxy.ResStr("Reset '{0}' selected lines"), objlist.Count)
                    Exit Sub
                Else : MyBase.DialogClosed(Sender, e)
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
