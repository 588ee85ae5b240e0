' Lists the mailing definitions sorted by description, binds the chosen definition's linked query
' filters to a grid, and lets the user set filter ranges through selector dialogs before running
' the definition. Load sets up the action bar and grid, and RefreshUIPart fills the list box. A
' selection change routes "Select", which rebinds the grid. A double-click or "t" on the grid
' routes "FilterSelection", which opens a selector chosen by the field's type code. DialogClosed
' writes the dialog's values back into the filter on the current row. "Run" saves the criteria and
' passes the definition on with the "MCR" command.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.BO.Mail
Imports System.Linq
Imports System.Xml.Linq
Imports velvatix.BO.SQLBuilder
Imports Csla.Rules.CommonRules
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

Namespace TM
Partial Public Class MCDSUI
    Inherits UIPart

#Region " Static Default Shortcommand file "

    ''' <summary>
    ''' Maps short commands typed into the action bar's box to bar commands; it is assigned to the
    ''' bar on load, so typing R has the same effect as pressing Run.
    ''' </summary>
    Private Shared ReadOnly DefaultShortCmdMap As System.Xml.Linq.XElement =
        <maps partID="UIGenPart">
            <map shortCmd="C" barCmd="Create"/>
            <map shortCmd="A" barCmd="Amend"/>
            <map shortCmd="R" barCmd="Run"/>
            <map shortCmd="S" barCmd="Select"/>
            <map shortCmd="ZC" barCmd="ClearDown"/>
        </maps>

#End Region

    ''' <summary>
    ''' Fixed identity string for this part.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "MCDSUI"
    End Function 'IUIPart.GetIdValue

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Generate Mail")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Mail", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Definition list that is fetched on load and again on every refresh; the list box is filled
    ''' from it in description order.
    ''' </summary>
    Private _MCDList As MCDInfoList

    ''' <summary>Lists the mailing definitions to pick one, set its query's filters and run it.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
    End Sub

    Private Sub MCDSUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The list is fetched here so it is present before the first refresh.
        _MCDList = MCDInfoList.GetMCDInfoList
        ' The bar offers Run, and R typed into its box runs it.
        ActionBar1.ShortCmdMap = DefaultShortCmdMap
        ' Run is the only command added as a button; MakeupMyButtons then builds the bar's buttons
        ' from the commands added so far.
        ActionBar1.AddCommand("Run")
        ActionBar1.MakeupMyButtons()

        ' Grid rows are the linked query's filters, so only their values may be edited; rows
        ' cannot be added or removed here.
        FiltersGrid.AllowUserToDeleteRows = False
        FiltersGrid.AllowUserToAddRows = False

        ' Record navigation and query buttons are hidden on this screen.
        Me._specButtons.btnFirst.Visible = False
        Me._specButtons.btnLast.Visible = False
        Me._specButtons.btnPrevious.Visible = False
        Me._specButtons.btnNext.Visible = False
        Me._specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The description column takes whatever width is left. Example: grid 800, code 100, from
        ' 150, to 150, row headers 40 gives 800-100-150-150-40-8 = 352.
        DescriptionDataGridViewTextBoxColumn.Width = Me.FiltersGrid.Width - Me.MyCodeDataGridViewTextBoxColumn.Width - Me.FilterFromDataGridViewTextBoxColumn.Width - Me.FilterToDataGridViewTextBoxColumn.Width - Me.FiltersGrid.RowHeadersWidth - 8
        ' Re-fetched on every refresh, so after the cache is invalidated the list shows current
        ' definitions.
        _MCDList = MCDInfoList.GetMCDInfoList
        MCDListBox.Items.Clear()
        ' Each item shows the description and carries the definition code as its value.
        For Each itm As velvatix.BO.Mail.MCDInfo In _MCDList.OrderBy(Function(d) d.Descriptn)
            MCDListBox.Items.Add(New KryptonListItem(itm.Descriptn, itm.Code))
        Next 'itm
        'select the bound filterspage
        If MCDListBox.SelectedIndex >= 0 Then
            ' The selected value is the definition code, which is used to look up the definition
            ' whose filters are bound.
            Dim newid = MCDListBox.SelectedValue
            Dim mcdi As velvatix.BO.Mail.MCDInfo = BO.Mail.MCDInfoList.GetMCDInfo(CStr(newid))
            FiltersBindingSource.DataSource = mcdi.LinkedQD.Filters
        End If
    End Sub

    ''' <summary>
    ''' Central dispatcher for bar, key and mouse commands; any exception is reported through
    ''' SendMsg instead of propagating.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Commands are ignored in the designer.
        If Me.DesignMode Then Exit Sub

        Try
            Select Case cmd
                Case "Escape"
                    Me.ActionBar1.FocusActionBox(False)
                Case "Run"
                    ' Run does nothing unless a definition is selected.
                    If MCDListBox.SelectedIndex >= 0 Then
                        '
                        ' Retrieve selected item(s)
                        '
                        Dim x As String = DirectCast(MCDListBox.SelectedItem, KryptonListItem).Code
                        Dim mcdi As velvatix.BO.Mail.MCDInfo = BO.Mail.MCDInfoList.GetMCDInfo(x)

                        ' The criteria are saved before the definition is passed on with MCR, so
                        ' the current filter values are saved first.
                        mcdi.SaveCriteria()
                        SendCmd("MCR", mcdi)
                    End If  'check items selected
                Case "Refresh"
                    'invalidate the mcd profile cache and refresh the screen
                    velvatix.BO.Mail.MCDInfoList.InvalidateCache()
                    RefreshUIPart()
                    RouteCommand("Select")
                Case "Select"
                    MCDListBox.Focus()
                    If MCDListBox.SelectedIndex >= 0 Then
                        'select the bound filterspage
                        Dim newid = DirectCast(MCDListBox.SelectedItem, KryptonListItem).Code
                        Dim mcdi As velvatix.BO.Mail.MCDInfo = BO.Mail.MCDInfoList.GetMCDInfo(newid)
                        FiltersBindingSource.DataSource = mcdi.LinkedQD.Filters
                    ElseIf MCDListBox.Items.Count > 0 Then
                        '   select the first one.
                        MCDListBox.SelectedIndex = 0
                    End If  '.
                Case "FilterSelection"
                    ' An empty string is passed to the selectors as the sender argument.
                    Dim Sender = String.Empty

                    ' Without a current row, or when the row is not bound to a Field, nothing
                    ' opens. These early exits also skip the cursor reset at the end of the
                    ' method.
                    If Me.FiltersGrid.CurrentRow Is Nothing Then Exit Sub
                    Dim fld As BO.SQLBuilder.Field = Me.FiltersGrid.CurrentRow.DataBoundItem
                    If fld Is Nothing Then Exit Sub
                    ' The type code is upper-cased so the match ignores case. For example, "sp"
                    ' becomes "SP" and opens the "Period" lookup. Date types pass only FilterFrom.
                    ' Any other type uses the field's user-defined lookup when it has one, and
                    ' otherwise uses its own code as the lookup key.
                    Select Case fld.FType.ToUpper
                        Case "SD", "SDN", "DATE"
                            RangeSelectorDate.SelectValue(Me, Sender, fld.FilterFrom)
                        Case "SP", "SPN"
                            RangeSelector.SelectValueByKey("Period",
                                                           Me,
                                                           fld.FilterFrom,
                                                           fld.FilterTo,
                                                           "Select",
                                                           Sender
                                                          )
                        Case Else
                            If fld.isUserDefinedParameter AndAlso Not String.IsNullOrEmpty(fld.UDLookup()) Then
                                RangeSelector.SelectRange(fld.UDLookup(),
                                                          Me,
                                                          fld.FilterFrom,
                                                          fld.FilterTo,
                                                          Sender,
                                                          fld.FilterFrom
                                                         )
                            Else
                                RangeSelector.SelectValueByKey(fld.MyCode,
                                                               Me,
                                                               fld.FilterFrom,
                                                               fld.FilterTo,
                                                               Sender,
                                                               ""
                                                              )
                            End If
                    End Select 'fld.field type
                    ' Refreshes the grid's display of the bound values; the values chosen in the
                    ' dialog are written back later in DialogClosed.
                    Me.FiltersBindingSource.ResetBindings(False)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select  'cmd
        Catch ex As Exception
            SendMsg(ex)
        End Try 'operation
        ' Reached after a command completes or after an error has been reported, but not after the
        ' early exits in FilterSelection.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs on KeyPress. Enter moves focus to the grid only when a definition is selected and has
    ''' filters bound. Escape routes to the action box, and any other key keeps focus on the list.
    ''' </summary>
    Private Sub MCDListBox_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MCDListBox.KeyPress
        If e.KeyChar = Chr(13) AndAlso Me.MCDListBox.SelectedIndex >= 0 AndAlso Me.FiltersBindingSource.Count > 0 Then
            Me.FiltersGrid.Focus()
        ElseIf e.KeyChar = Chr(27) Then
            RouteCommand("Escape")
        Else
            MCDListBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every selection change, whether it comes from a click, a key or code.
    ''' </summary>
    Private Sub MCDListBox_Click(sender As Object, e As EventArgs) Handles MCDListBox.SelectedIndexChanged
        RouteCommand("Select")
    End Sub

    Private Sub FiltersGrid_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        RouteCommand("FilterSelection")
    End Sub

    ''' <summary>
    ''' Shows the binding error's message and cancels the failing operation instead of leaving the
    ''' error unhandled.
    ''' </summary>
    Private Sub FiltersGrid_DataError(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError
        velvatix.UI.ConfirmDialog.Confirm(e.Exception.Message)
        e.Cancel = True
    End Sub

    Private Sub FiltersGrid_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles FiltersGrid.KeyPress
        ' Only lowercase "t" opens the selector, the same as a double-click; the empty arguments
        ' are not used.
        If e.KeyChar = "t"c Then
            FiltersGrid_CellDoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        ' Short commands from the box go through SendCmd, while bar commands are routed directly.
        SendCmd(Shortcommand)
    End Sub

    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub

    ''' <summary>
    ''' Returns the Field bound to the grid's current row, or Nothing when there is no current row.
    ''' </summary>
    Private Overloads Function CurrentFilter() As BO.SQLBuilder.Field
        If Me.FiltersGrid.CurrentRow Is Nothing Then Return Nothing
        Return Me.FiltersGrid.CurrentRow.DataBoundItem
    End Function

    ''' <summary>
    ''' Dispatches on the sender's exact runtime type name, so a subclass of a selector falls
    ''' through to the base class handler. Each of the three range selectors copies its From and To
    ''' text into the current filter only when the dialog closed with OK.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Not Sender Is Nothing Then
                Dim rs As RangeSelector
                Dim rsa As RangeSelectorAdhoc
                Dim rsd As RangeSelectorDate
                Dim SendingType = Sender.GetType.ToString
                Select Case SendingType
                    Case GetType(RangeSelector).ToString
                        rs = TryCast(Sender, RangeSelector)
                        If Not rs Is Nothing Then
                            If rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim fld = Me.CurrentFilter
                                If Not fld Is Nothing Then
                                    fld.FilterFrom = rs.txtFrom.Text
                                    fld.FilterTo = rs.txtTo.Text
                                End If
                                ' Repaints the grid so the new range is shown.
                                Me.FiltersGrid.Update()
                            End If
                        End If
                    Case GetType(RangeSelectorAdhoc).ToString
                        rsa = TryCast(Sender, RangeSelectorAdhoc)
                        If Not rsa Is Nothing Then
                            If rsa.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim fld = Me.CurrentFilter
                                If Not fld Is Nothing Then
                                    fld.FilterFrom = rsa.txtFrom.Text
                                    fld.FilterTo = rsa.txtTo.Text
                                End If
                                Me.FiltersGrid.Update()
                            End If
                        End If
                    Case GetType(RangeSelectorDate).ToString
                        rsd = TryCast(Sender, RangeSelectorDate)
                        If Not rsd Is Nothing Then
                            If rsd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim fld = Me.CurrentFilter
                                If Not fld Is Nothing Then
                                    fld.FilterFrom = rsd.txtFrom.Text
                                    fld.FilterTo = rsd.txtTo.Text
                                End If
                                Me.FiltersGrid.Update()
                            End If
                        End If
                    ' Adds the field chosen in the tree as a new filter on the selected
                    ' definition's linked query, then rebinds the grid to that query's filters.
                    Case GetType(velvatix.UI.TreeSelector).ToString
                        Dim ts = TryCast(Sender, TreeSelector)
                        If ts.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim qdfld = ts.GetSelectedField
                            If MCDListBox.SelectedIndex >= 0 Then
                                Dim x As String = DirectCast(MCDListBox.SelectedItem, KryptonListItem).Code
                                Dim mcdi As velvatix.BO.Mail.MCDInfo = BO.Mail.MCDInfoList.GetMCDInfo(x)
                                '
                                '   The new field is added by the treeselector, and 
                                '   could be a qdfield, not an mcdfield.
                                '
                                Dim qd = mcdi.LinkedQD
                                ' Both a linked query and a chosen field are required; if either
                                ' is Nothing, the filters stay unchanged.
                                If Not qd Is Nothing AndAlso Not qdfld Is Nothing Then
                                    qd.AddFilter(qdfld)
                                    FiltersBindingSource.DataSource = mcdi.LinkedQD.Filters
                                    Me.FiltersGrid.Update()
                                End If
                            End If
                        End If
                    Case Else
                        'Let the base class handle all other dialogs.
                        MyBase.DialogClosed(Sender, e)
                End Select  'sender type
            End If  'sender nothing
        Catch ex As Exception
            ' Errors from closing a dialog are only logged, not shown to the user.
            TextLogger.Log(ex)
        End Try 'handle type cast conversion errors.
    End Sub

End Class
End Namespace
