' Lists the ledger transfer definitions, shows the filters of the chosen definition's linked
' query, lets the user edit filter ranges through selector dialogs, and sends the chosen
' definition off to be run. The list box, the filter grid and the action bar all funnel their
' commands into RouteCommand. Editing a filter is a round trip: a double-click or "t" opens a
' selector dialog in FilterSelection, and when that dialog closes, DialogClosed writes its from/to
' text back into the grid's current Field. The _current index lets Select restore the last
' position after the list is rebuilt.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Namespace TM
Public Class TMRSUI
    Inherits velvatix.UI.UIPart
    ''' <summary>
    ''' Index of the last selected definition. When nothing is selected, Select restores it, or
    ''' falls back to 0 if the list has shrunk below it.
    ''' </summary>
    Dim _current As Integer
    ''' <summary>The transfer definitions listed to pick one from.</summary>
    Private _tmdList As velvatix.BO.TM.TMDInfoList
    ''' <summary>
    ''' Maps the short codes typed into the action box to bar commands. It is built once in the
    ''' shared constructor and used by every instance.
    ''' </summary>
    Private Shared DefaultShortCmdMap As XElement
    Shared Sub New()
        DefaultShortCmdMap = _
<maps partID="UIGenPart">
    <map shortCmd="C" barCmd=<%= "Create" %>/>
    <map shortCmd="A" barCmd=<%= "Amend" %>/>
    <map shortCmd="R" barCmd=<%= "Run" %>/>
    <map shortCmd="S" barCmd=<%= "Select" %>/>
    <map shortCmd="ZC" barCmd=<%= "ClearDown" %>/>
</maps>
    End Sub
    ''' <summary>
    ''' A fixed string, so every instance of this part reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "TMRSUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String      'for desktop title
        Get
            Return SatResourceProxy.ResStr("Run Ledger Transfer")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle ' for desktop icon
        Get
            Return velvatixRes.ResImg("LI", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' The grid rows are exactly the linked query's filters, so users may edit their values but
    ''' cannot add or delete rows.
    ''' </summary>
    Private Sub TMRUNUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _tmdList = velvatix.BO.TM.TMDInfoList.GetTMDInfoList
        ' The bar offers Run, and R typed into its box runs it.
        ActionBar1.ShortCmdMap = DefaultShortCmdMap
        ActionBar1.AddCommand("Run")
        ActionBar1.MakeupMyButtons()
        FiltersGrid.AllowUserToDeleteRows = False
        FiltersGrid.AllowUserToAddRows = False
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The cache is invalidated first so the next GetTMDInfoList call reloads the definitions
        ' instead of returning the cached list.
        velvatix.BO.TM.TMDInfoList.InvalidateCache()
        _tmdList = velvatix.BO.TM.TMDInfoList.GetTMDInfoList
        TMDListBox.Items.Clear()
        ' Each item shows the description and carries the code. Run and Select later read that
        ' code back to look up the definition.
        For Each tmd In (From t In _tmdList Order By t.Descriptn Ascending)
            TMDListBox.Items.Add(New KryptonListItem(tmd.Descriptn, tmd.TmdCode))
        Next
        ' Clearing the items drops the selection, so this Select call goes to the no-selection
        ' branch and reselects _current.
        RouteCommand("Select")
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        ' Commands are ignored in the designer, where the business objects are not available.
        If DesignMode Then Exit Sub
        Try
            Select Case cmd
                Case "Escape"
                    ActionBar1.FocusActionBox(False)

                Case "Run"
                    ' The definition is looked up again by the selected item's code. SaveCriteria
                    ' runs before dispatch so the filter values edited in the grid go with it.
                    If TMDListBox.SelectedIndex >= 0 Then
                        Dim code = CType(TMDListBox.SelectedItem, KryptonListItem).Code
                        Dim tmd = velvatix.BO.TM.TMDInfoList.GetTMDInfo(code)
                        tmd.SaveCriteria()
                        ' One specific code is sent to TMVUS; every other definition is sent to
                        ' TMRUN, with the definition object passed along.
                        If tmd.Code = "PB33871" Then
                            SendCmd("TMVUS", tmd)
                        Else
                            SendCmd("TMRUN", tmd)
                        End If
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please select a profile first"))
                    End If
                Case "Refresh"
                    RefreshUIPart()
                    RouteCommand("Select")
                ' Binds the grid to the selected definition's linked query filters, or empties the
                ' grid when there is no linked query.
                Case "Select"                   'process select command
                    TMDListBox.Focus()
                    If TMDListBox.SelectedIndex >= 0 Then       'we have made a selection
                        _current = TMDListBox.SelectedIndex     'remember position 
                        Dim code = CType(TMDListBox.SelectedItem, KryptonListItem).Code
                        Dim tmd = velvatix.BO.TM.TMDInfoList.GetTMDInfo(code)
                        If tmd.LinkedQD IsNot Nothing Then
                            FiltersBindingSource.DataSource = tmd.LinkedQD.Filters
                        Else
                            FiltersBindingSource.DataSource = Nothing
                        End If
                    Else                                        'no selection
                        If TMDListBox.Items.Count <= 0 Then Exit Select    'nothing to select
                        ' Example: with _current = 5 and only 3 items left, 3 < 6, so the first
                        ' item is used instead.
                        If TMDListBox.Items.Count < _current + 1 Then   'current selection no longer exists 
                            _current = 0                                'we will use first position 
                        End If
                        ' Setting SelectedIndex raises SelectedIndexChanged, which re-enters
                        ' Select through TMDListBox_Click and binds the filters there. This call
                        ' then binds the same filters again.
                        TMDListBox.SelectedIndex = _current             'reselect current position
                        Dim code = CType(TMDListBox.SelectedItem, KryptonListItem).Code
                        Dim tmd = velvatix.BO.TM.TMDInfoList.GetTMDInfo(code)
                        Dim qd = tmd.LinkedQD()
                        If qd IsNot Nothing Then
                            FiltersBindingSource.DataSource = tmd.LinkedQD.Filters
                        Else
                            FiltersBindingSource.DataSource = Nothing
                        End If

                    End If
                ' Picks a selector by field type, using an empty pType throughout. Example: FType
                ' "sdn" upper-cases to SDN and opens the date selector on FilterFrom. User-defined
                ' parameters with a UDLookup use SelectRange, and all other fields look up by
                ' their own MyCode.
                Case "FilterSelection"
                    Dim pType As String = String.Empty
                    If FiltersGrid.CurrentRow Is Nothing Then Exit Sub
                    Dim f = CType(FiltersGrid.CurrentRow.DataBoundItem, velvatix.BO.SQLBuilder.Field)
                    If f Is Nothing Then Exit Sub
                    Select Case f.FType.ToUpper
                        Case "SD", "SDN", "DATE"
                            RangeSelectorDate.SelectValue(Me, pType, f.FilterFrom)
                        Case "SP", "SPN"
                            RangeSelector.SelectValueByKey("Period", Me, f.FilterFrom, f.FilterTo, "Select", pType)
                        Case Else
                            If (f.isUserDefinedParameter() AndAlso Not String.IsNullOrEmpty(f.UDLookup)) Then
                                RangeSelector.SelectRange(f.UDLookup, Me, f.FilterFrom, f.FilterTo, pType, f.FilterFrom)
                            Else
                                RangeSelector.SelectValueByKey(f.MyCode, Me, f.FilterFrom, f.FilterTo, pType, "")
                            End If
                    End Select
                    ' Only item values changed, not the columns, so False refreshes the displayed
                    ' values without rebuilding the grid's metadata.
                    FiltersBindingSource.ResetBindings(False)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after both normal completion and a caught exception.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub TMDListBox_KeyDown(sender As Object, e As KeyPressEventArgs) Handles TMDListBox.KeyPress
        ' Enter moves into the grid only when a definition is selected and it has filters to edit.
        ' Esc routes Escape, and any other key keeps focus on the list.
        If e.KeyChar = ControlChars.Cr AndAlso TMDListBox.SelectedIndex >= 0 AndAlso FiltersBindingSource.Count > 0 Then
            FiltersGrid.Focus()
        ElseIf e.KeyChar = ChrW(27) Then
            RouteCommand("Escape")
        Else : TMDListBox.Focus()
        End If
    End Sub
    Private Sub TMDListBox_Click(sender As Object, e As EventArgs) Handles TMDListBox.SelectedIndexChanged
        RouteCommand("Select")
    End Sub
    Private Sub FiltersGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        RouteCommand("FilterSelection")
    End Sub
    Private Sub FiltersGrid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError
        ConfirmDialog.Confirm(e.Exception.Message)
        ' Cancelling stops the grid from raising the error further once the message has been
        ' shown.
        e.Cancel = True
    End Sub
    Private Sub FiltersGrid_KeyDown(sender As Object, e As KeyPressEventArgs) Handles FiltersGrid.KeyPress
        ' Typing "t" opens the selector for the current row, the same as a double-click. The
        ' handler ignores its arguments, so Nothing is passed.
        If e.KeyChar = "t"c Then FiltersGrid_CellDoubleClick(Nothing, Nothing)
    End Sub
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        ' Short codes typed into the action box go through SendCmd, whereas bar-button commands go
        ' straight to RouteCommand.
        SendCmd(Shortcommand)
    End Sub
    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub
    ''' <summary>
    ''' Returns Nothing when the grid has no current row, so callers must check the result.
    ''' </summary>
    Private Function CurrentFilter() As Field
        If FiltersGrid.CurrentRow Is Nothing Then Return Nothing
        Return CType(FiltersGrid.CurrentRow.DataBoundItem, velvatix.BO.SQLBuilder.Field)
    End Function

    ''' <summary>
    ''' Matches on the exact type name, so only these three selector types are handled. Only an OK
    ''' result copies txtFrom and txtTo into whichever filter row is current when the dialog closes;
    ''' a cancelled dialog leaves the filter unchanged.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        Try
            If Sender IsNot Nothing Then
                Select Case Sender.GetType.ToString
                    Case GetType(RangeSelector).ToString
                        Dim range = TryCast(Sender, RangeSelector)
                        If range IsNot Nothing AndAlso range.DialogResult = DialogResult.OK Then
                            Dim f = CurrentFilter()
                            If f IsNot Nothing Then
                                f.FilterFrom = range.txtFrom.Text
                                f.FilterTo = range.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                    Case GetType(RangeSelectorAdhoc).ToString
                        Dim range = TryCast(Sender, RangeSelectorAdhoc)
                        If range IsNot Nothing AndAlso range.DialogResult = DialogResult.OK Then
                            Dim f = CurrentFilter()
                            If f IsNot Nothing Then
                                f.FilterFrom = range.txtFrom.Text
                                f.FilterTo = range.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                    Case GetType(RangeSelectorDate).ToString
                        Dim range = TryCast(Sender, RangeSelectorDate)
                        If range IsNot Nothing AndAlso range.DialogResult = DialogResult.OK Then
                            Dim f = CurrentFilter()
                            If f IsNot Nothing Then
                                f.FilterFrom = range.txtFrom.Text
                                f.FilterTo = range.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Failures here are only logged, not shown to the user.
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
End Namespace
