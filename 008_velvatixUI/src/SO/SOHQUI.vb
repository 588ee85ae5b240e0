' Lists sales order headers in a grid and lets the user open, create, amend, release, verify,
' reject or delete them, and print report output for the current order. RefreshUIPart fills _List
' from a query definition built from the filter dictionary, then rebinds the grid. Commands arrive
' through RouteCommand. Status changes and deletes first open a ConfirmDialog named after the
' command, with the affected orders attached, and DialogClosed carries them out through
' SO_StateMachine when that dialog returns OK. Report output either runs directly or first asks
' for a template through a ValueSelector whose answer also comes back through DialogClosed.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SO
Imports velvatix.UI.DGVExtension
Imports Gizmox.WebGUI.Forms

Namespace SO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SOHQUI
    Inherits velvatix.UI.UISheetDGV

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' components exists only after InitializeComponent has run, and the base Dispose is called
        ' in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Design Window Support (required)
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' Builds the shared column definitions once for the type. ReDim to 22 gives 23 slots, indexes
    ''' 0 to 22, one per grid column in display order.
    ''' </summary>
    Shared Sub New()
        ReDim GridExCol_SOHQ(22)
        GridExCol_SOHQ(0) = New velvatix.UI.ListViewExtension.GridExCol("Status", False)
        GridExCol_SOHQ(1) = New velvatix.UI.ListViewExtension.GridExCol("TransRef", False)
        GridExCol_SOHQ(2) = New velvatix.UI.ListViewExtension.GridExCol("OrderNo", False)
        GridExCol_SOHQ(3) = New velvatix.UI.ListViewExtension.GridExCol("OrderDate", False)
        GridExCol_SOHQ(4) = New velvatix.UI.ListViewExtension.GridExCol("PickDate", False)
        GridExCol_SOHQ(5) = New velvatix.UI.ListViewExtension.GridExCol("DelDate", False)
        GridExCol_SOHQ(6) = New velvatix.UI.ListViewExtension.GridExCol("InvDate", False)
        GridExCol_SOHQ(7) = New velvatix.UI.ListViewExtension.GridExCol("CustCode", False)
        GridExCol_SOHQ(8) = New velvatix.UI.ListViewExtension.GridExCol("CustName", False)
        GridExCol_SOHQ(9) = New velvatix.UI.ListViewExtension.GridExCol("QuotationRef", False)
        ' OrderValue is the only column with a finance amount format, a Sum aggregate and a light
        ' yellow background. Every other column passes just a name and False.
        GridExCol_SOHQ(10) = New velvatix.UI.ListViewExtension.GridExCol("OrderValue", String.Empty, Context.velvatixContext.FormatStr_FinanceAmount, velvatix.UI.AggregateFunction.Sum, False) With {._ColorBG = Color.LightYellow}
        GridExCol_SOHQ(11) = New velvatix.UI.ListViewExtension.GridExCol("ConvCode", False)
        GridExCol_SOHQ(12) = New velvatix.UI.ListViewExtension.GridExCol("Lines", False)
        GridExCol_SOHQ(13) = New velvatix.UI.ListViewExtension.GridExCol("AnalM0", False)
        GridExCol_SOHQ(14) = New velvatix.UI.ListViewExtension.GridExCol("AnalM1", False)
        GridExCol_SOHQ(15) = New velvatix.UI.ListViewExtension.GridExCol("AnalM2", False)
        GridExCol_SOHQ(16) = New velvatix.UI.ListViewExtension.GridExCol("AnalM3", False)
        GridExCol_SOHQ(17) = New velvatix.UI.ListViewExtension.GridExCol("AnalM4", False)
        GridExCol_SOHQ(18) = New velvatix.UI.ListViewExtension.GridExCol("AnalM5", False)
        GridExCol_SOHQ(19) = New velvatix.UI.ListViewExtension.GridExCol("AnalM6", False)
        GridExCol_SOHQ(20) = New velvatix.UI.ListViewExtension.GridExCol("AnalM7", False)
        GridExCol_SOHQ(21) = New velvatix.UI.ListViewExtension.GridExCol("AnalM8", False)
        GridExCol_SOHQ(22) = New velvatix.UI.ListViewExtension.GridExCol("AnalM9", False)
    End Sub
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatix.UI.velvatixRes.ResImg("SOH", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("SOH")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "SOHQUI"
    End Function

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If _qd Is Nothing Then
                Return String.Empty
            Else
                Return _qd.Descriptn
            End If
        End Get
    End Property

    ''' <summary>
    ''' Tries the layout saved under IsolatedFileName first. If that throws, the grid is rebuilt
    ''' from the GridExCol_SOHQ definitions and localized with the part ID, and a failure there is
    ''' only logged.
    ''' </summary>
    Private Sub SODQUI_Load(sender As Object, e As EventArgs)
        Try
            LoadLayout(GridEX1, IsolatedFileName)
            DecorateMeWithLayout(GridEX1, GridExCol_SOHQ)
        Catch ex As Exception
            Try
                SetGridGlobalProperties(GridEX1)
                ArrangeMyColumnsWithLayout(GridEX1, GridExCol_SOHQ)
                Localization.Localize(GridEX1, GetIdValue.ToString)
                DecorateMeWithLayout(GridEX1, GridExCol_SOHQ)
            Catch exx As Exception
                Helper.TextLogger.Log(exx)
            End Try
        End Try

        ' These steps run whichever layout path was taken, and the Query button is hidden for this
        ' part.
        SetFirstCurrentCell(GridEX1)
        _specButtons.btnQuery.Visible = False
        DecorateColLabel()
    End Sub

    Private Sub DecorateColLabel()
    End Sub

    ''' <summary>
    ''' Chooses the data source from _qd and _dic. An existing query definition is filtered again. A
    ''' dictionary whose single key is the empty string carries a layout code and forces an uncached
    ''' full list; for example {"": "L1"} sets _layoutCode to L1 and reloads all orders. A
    ''' dictionary with several entries builds a new SOH query. A dictionary with one non-empty key,
    ''' or with none, leaves _List as it was.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        If _qd IsNot Nothing Then
            _qd.AddFilterDictionary(_dic)
            _List = SOHInfoList.GetSOHInfoListByQD(_qd)
        ElseIf _dic IsNot Nothing Then
            If _dic.Count = 1 AndAlso _dic.ContainsKey("") Then
                _layoutCode = _dic(String.Empty)
                SOHInfoList.InvalidateCache()
                _List = SOHInfoList.GetSOHInfoList()
            ElseIf _dic.Count > 1 Then
                _qd = velvatix.BO.SQLBuilder.QDFactory.BuildSOH_QD(False)
                _qd.AddFilterDictionary(_dic)
                _List = SOHInfoList.GetSOHInfoListByQD(_qd)
            End If
        Else
            ' With neither a query nor a filter, the default SOH query definition is created and
            ' kept in _qd, so later refreshes take the first branch.
            _qd = velvatix.BO.SQLBuilder.QDFactory.BuildSOH_QD(False)
            _List = SOHInfoList.GetSOHInfoListByQD(_qd)
        End If

        ' Binding, reset and the select column run after every branch, including those that left
        ' _List unchanged.
        Me.BindBO()
        Me.UIReset()
        ShowSelectColumn(GridEX1)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the SOHInfo bound to the focused grid row. With no such row,
    ''' ExceptionThower.BusinessRuleStop is called with a prompt, and Nothing is returned if control
    ''' comes back.
    ''' </summary>
    Private Function GetCurrentSOHInfo() As SOHInfo
        If GridEX1.CurrentRow Is Nothing OrElse DataRow(GridEX1.CurrentRow) Is Nothing Then
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        Else
            Return DataRow(GridEX1.CurrentRow)
        End If
    End Function

    ''' <summary>
    ''' Collects checked rows bound to SOHInfo. When none are checked it falls back to the current
    ''' row, so the list always holds at least one entry, which may be Nothing when
    ''' GetCurrentSOHInfo returns Nothing.
    ''' </summary>
    Private Function GetSelectedSOHs() As List(Of SOHInfo)
        Dim result As New List(Of SOHInfo)
        Dim gridRow As DataGridViewRow
        For Each gridRow In GetCheckedRows(GridEX1)
            If gridRow IsNot Nothing AndAlso DataRow(gridRow) IsNot Nothing AndAlso TypeOf DataRow(gridRow) Is SOHInfo Then
                result.Add(DataRow(gridRow))
            End If
        Next
        If result.Count = 0 Then
            result.Add(GetCurrentSOHInfo())
        End If
        Return result
    End Function

    ''' <summary>
    ''' The current order's transaction type template wins. Otherwise report definitions of layout
    ''' type SL decide: none gives the literal SL, exactly one gives its Code, and several open a
    ''' selector named FlexcelSelectTemplate with cmd attached, answered later in DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim _template As String = String.Empty

        _template = GetCurrentSOHInfo.GetTransType.ReportTemplate
        If Not String.IsNullOrEmpty(_template) Then
            FlexcelOuput_Asked(cmd, _template)
        Else
            Dim rdList As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("SL")
            If rdList.Count = 0 Then
                _template = "SL"
                FlexcelOuput_Asked(cmd, _template)
            ElseIf rdList.Count = 1 Then
                _template = rdList(0).Code
                FlexcelOuput_Asked(cmd, _template)
            Else
                ValueSelector.SelectValue(rdList, Me, SatResourceProxy.ResStr("Select report template"), "FlexcelSelectTemplate", cmd, Nothing, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty template returns before the cursor changes. Otherwise the full SOH is loaded by the
    ''' TransRef of the row current at this moment, and its report tables go to
    ''' FlexcelOuput_WithData.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim _soh As SOH = SOH.GetSOH(GetCurrentSOHInfo.TransRef)
        Dim _dt As List(Of DataTable) = _soh.GetMyReportDataset()
        FlexcelOuput_WithData(_dt, _template, cmd, Nothing)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Colors the text of every cell in a row by its order status: Released is green, Verified blue
    ''' and Reject red, and other statuses keep the base style. Rows with index below 0 are skipped,
    ''' and any error is discarded.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)

        Try
            If e.RowIndex < 0 Then Exit Sub

            Dim row As BO.SO.SOHInfo = DataRow(GridEX1.Rows(e.RowIndex))
            If row.Status = "Released" Then
                e.CellStyle.ForeColor = Color.Green
            ElseIf row.Status = "Verified" Then
                e.CellStyle.ForeColor = Color.Blue
            ElseIf row.Status = "Reject" Then
                e.CellStyle.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each command works on the current row or the selection. Release, Verify, Reject and Delete
    ''' only open a ConfirmDialog whose name is cmd and whose attached data is the order list, and
    ''' DialogClosed does the work. Errors from any branch are shown with SendMsg.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Detail"
                    Dim info As SOHInfo = GetCurrentSOHInfo()
                    SendCmd("SODQ", info.TransRef)
                Case "Release"
                    Dim selected As List(Of SOHInfo) = GetSelectedSOHs()
                    ' Selecting orders with statuses Released, Verified and Open sends two to
                    ' Release and only the Open one to Verify. If the filter leaves nothing, no
                    ' dialog opens.
                    Dim filtered As List(Of BO.SO.SOHInfo) = selected.Where(Function(info) info.Status <> "Released").ToList
                    If filtered.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, filtered, Me, SatResourceProxy.ResStr("Release selected Order(s) will close them from editing. Process?"))
                    End If
                Case "Verify"

                    Dim selected As List(Of SOHInfo) = GetSelectedSOHs()
                    Dim filtered As List(Of BO.SO.SOHInfo) = selected.Where(Function(info) info.Status <> "Released" AndAlso info.Status <> "Verified").ToList
                    If filtered.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, filtered, Me, SatResourceProxy.ResStr("Verify selected Order(s) will close them from editing. Process?"))
                    End If
                Case "Reject"
                    Dim selected As List(Of SOHInfo) = GetSelectedSOHs()
                    Dim filtered As List(Of BO.SO.SOHInfo) = selected.Where(Function(info) info.Status <> "Released").ToList

                    If filtered.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, filtered, Me, SatResourceProxy.ResStr("Reject selected Order(s) will close them from editing. Process?"))
                    End If
                ' The SOH from NewSOH is edited in a hosted part form, and RefreshUIPart is passed
                ' as the callback for when that form finishes.
                Case "Create"
                    Dim _newSOH As BO.SO.SOH = BO.SO.SOH.NewSOH(String.Empty)
                    Dim args As New velvatix.Helper.velvatixCmdArgs
                    args._shortCut = "SOH"
                    args._bo = _newSOH
                    Dim vc As New SOHUI(args)
                    PartHostingForm.ShowPartForm(vc, True, "Create", AddressOf Me.RefreshUIPart)
                ' Amend sends the fully loaded SOH, while Detail and Select send only the TransRef
                ' to SODQ.
                Case "Amend"
                    Dim _transRef As SOHInfo = GetCurrentSOHInfo()
                    Dim _soh As BO.SO.SOH = BO.SO.SOH.GetSOH(_transRef.TransRef)
                    SendCmd("SOH", _soh)
                Case "Select"
                    Dim _transRef As SOHInfo = GetCurrentSOHInfo()
                    SendCmd("SODQ", _transRef.TransRef)
                Case "Delete"
                    Dim selected As List(Of SOHInfo) = GetSelectedSOHs()
                    If selected.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, selected, Me, SatResourceProxy.ResStr("Delete selected Sales Order?"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Handles answers from the dialogs this part opened. A selector named FlexcelSelectTemplate
    ''' resumes report output with the chosen template and the cmd stored as attached data, and
    ''' other accepted selectors go to the base handler. Cancelled selectors and ConfirmDialogs end
    ''' without action, and other senders go to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim dialog As velvatix.UI.ValueSelector = Sender
                If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If dialog.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = dialog.ReturnID
                        Dim cmd As String = dialog.GetAttachedDataAsString
                        FlexcelOuput_Asked(cmd, _template)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim dialog As velvatix.UI.ConfirmDialog = Sender
                If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Each branch applies the matching SO_StateMachine transition to every
                    ' attached order, refreshes the grid and reports how many orders were
                    ' attached.
                    If dialog.Name = "Release" Then
                        Dim filtered As List(Of BO.SO.SOHInfo) = dialog.GetAttachedData
                        For Each info As BO.SO.SOHInfo In filtered
                            SO_StateMachine.ReleaseSO(info)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been released", filtered.Count)
                    ElseIf dialog.Name = "Verify" Then
                        Dim filtered As List(Of BO.SO.SOHInfo) = dialog.GetAttachedData
                        For Each info As BO.SO.SOHInfo In filtered
                            SO_StateMachine.VerifySO(info)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been verified", filtered.Count)
                    ElseIf dialog.Name = "Reject" Then
                        Dim filtered As List(Of BO.SO.SOHInfo) = dialog.GetAttachedData
                        For Each info As BO.SO.SOHInfo In filtered
                            SO_StateMachine.RejectSO(info)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been rejected", filtered.Count)
                    ElseIf dialog.Name = "Delete" Then
                        ' Each order is checked right before its delete. An exception stops the
                        ' loop at that order, skips the refresh and is shown by the catch below.
                        Dim filtered As List(Of BO.SO.SOHInfo) = dialog.GetAttachedData
                        Me.Cursor = Cursors.WaitCursor
                        For Each info As BO.SO.SOHInfo In filtered
                            SO_StateMachine.CheckBeforeDeleteSO(info)
                            SOH.DeleteSOH(info.TransRef)
                        Next
                        RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                    End If

                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' The cursor is reset here because the Delete branch leaves it as a wait cursor when
            ' it fails.
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
