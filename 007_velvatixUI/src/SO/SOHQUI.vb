' Shows a grid of sales order summaries (SOHInfo) and runs commands on the chosen rows.
' RefreshUIPart takes the rows from the query (_qd) given to the constructor or from the filter
' dictionary _dic, then binds them to the grid. Release, Verify, Reject and Delete attach the
' chosen orders to a ConfirmDialog named after the command, and DialogClosed applies the
' state-machine step to each one when the result is OK. Report output picks a template and may ask
' the user with a ValueSelector, whose close leads back into the same output path.
Option Explicit On
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Common


Namespace SO
Partial Public Class SOHQUI
    Inherits UISheetDGV

    ''' <summary>A query sent with the command (the sales inquiry selection's Extract) selects the orders.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Null args, or a BO of any other type, leave _qd as Nothing, so RefreshUIPart later
        ' builds a default query.
        If args IsNot Nothing AndAlso TypeOf args.BO Is QD Then
            _qd = CType(args.BO, QD)
        End If
    End Sub

    'Image
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SOH", False, Nothing)
        End Get
    End Property
    ' Layout: Part Title - Normally use static text
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("SOH")
        End Get
    End Property
    ' Layout: ID - Normally use the Type Name
    Public Overrides Function GetIdValue() As Object
        Return "SOHQUI"
    End Function
    ' Layout: Extended Description - Normally return the current qd Description
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' When there is no query, the part has no extended description, so an empty string is
            ' returned.
            If _qd Is Nothing Then
                Return String.Empty
            Else
                Return _qd.Descriptn
            End If
        End Get
    End Property
    ''' <summary>
    ''' Default grid columns. Only OrderValue has a finance number format, a Sum aggregate and a
    ''' light-yellow background. This layout is used to decorate the grid and to rebuild it when no
    ''' saved layout can be loaded.
    ''' </summary>
    Private Shared GridExCol_SOHQ() As GridExCol = _
    {
        New GridExCol("Status", False), _
        New GridExCol("TransRef", False), _
        New GridExCol("OrderNo", False), _
        New GridExCol("OrderDate", False), _
        New GridExCol("PickDate", False), _
        New GridExCol("DelDate", False), _
        New GridExCol("InvDate", False), _
        New GridExCol("CustCode", False), _
        New GridExCol("CustName", False), _
        New GridExCol("QuotationRef", False), _
        New GridExCol("OrderValue", String.Empty, Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False) With {._ColorBG = Drawing.Color.LightYellow}, _
        New GridExCol("ConvCode", False), _
        New GridExCol("Lines", False), _
        New GridExCol("AnalM0", False), _
        New GridExCol("AnalM1", False), _
        New GridExCol("AnalM2", False), _
        New GridExCol("AnalM3", False), _
        New GridExCol("AnalM4", False), _
        New GridExCol("AnalM5", False), _
        New GridExCol("AnalM6", False), _
        New GridExCol("AnalM7", False), _
        New GridExCol("AnalM8", False), _
        New GridExCol("AnalM9", False)} 'HQLayout Default

    ' Define les comportements pendants l'initialization du Part
    Private Sub SODQUI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Special Codes for each part of type Quick/HQ 
        Try
            ' The saved layout is loaded first. On any failure the grid is rebuilt from
            ' GridExCol_SOHQ, and its headers are localized under the part ID "SOHQUI". Errors in
            ' that fallback are only logged.
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_SOHQ)
        Catch ex As Exception
            Try
                'Optional error handler code
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_SOHQ)
                Localization.Localize(GridEX1, GetIdValue.ToString)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_SOHQ)
            Catch exx As Exception
                TextLogger.Log(exx)
            End Try
        End Try
        DGVExtension.SetFirstCurrentCell(GridEX1)
        ' The query button is always hidden on this part.
        _specButtons.btnQuery.Visible = False
        DecorateColLabel()
    End Sub
    Private Sub DecorateColLabel()

    End Sub

    ''' <summary>
    ''' Chooses the row source. With a query, the _dic filters are added to it. Without a query, a
    ''' dictionary holding only the key "" stores its value as _layoutCode and reloads the whole
    ''' list after clearing the cache. For example, {"" -&gt; "A"} sets _layoutCode to "A". More
    ''' than one entry builds a default SOH query with the filters, and no dictionary builds a plain
    ''' default query. An empty dictionary, or one with a single non-empty key, leaves _List as it
    ''' was.
    ''' </summary>
    Overrides Sub RefreshUIPart()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        If _qd IsNot Nothing Then
            _qd.AddFilterDictionary(_dic)
            _List = BO.SO.SOHInfoList.GetSOHInfoListByQD(_qd)
        Else
            If _dic IsNot Nothing Then
                If _dic.Count = 1 AndAlso _dic.ContainsKey(String.Empty) Then
                    _layoutCode = _dic(String.Empty)
                    BO.SO.SOHInfoList.InvalidateCache()
                    _List = BO.SO.SOHInfoList.GetSOHInfoList()
                ElseIf _dic.Count > 1 Then
                    ' _qd is now set, so every later refresh takes the first branch.
                    _qd = QDFactory.BuildSOH_QD(False)
                    _qd.AddFilterDictionary(_dic)
                    _List = BO.SO.SOHInfoList.GetSOHInfoListByQD(_qd)
                End If
            Else
                _qd = QDFactory.BuildSOH_QD(False)
                _List = BO.SO.SOHInfoList.GetSOHInfoListByQD(_qd)
            End If
        End If

        BindBO()
        UIReset()
        DGVExtension.ShowSelectColumn(GridEX1)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

#Region "Command"

    Private Function GetCurrentSOHInfo() As BO.SO.SOHInfo
        ' Return Nothing is reached only if BusinessRuleStop returns instead of stopping the
        ' command.
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DirectCast(DGVExtension.DataRow(GridEX1.CurrentRow), BO.SO.SOHInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Checked rows come first, and rows whose data is not an SOHInfo are skipped. If nothing is
    ''' checked, the list holds only the current row.
    ''' </summary>
    Private Function GetSelectedSOHs() As List(Of BO.SO.SOHInfo)
        Dim li As New List(Of BO.SO.SOHInfo)
        For Each row As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing AndAlso TypeOf (DGVExtension.DataRow(row)) Is BO.SO.SOHInfo Then
                li.Add(DirectCast(DGVExtension.DataRow(row), BO.SO.SOHInfo))
            End If
        Next

        If li.Count = 0 Then
            li.Add(GetCurrentSOHInfo)
        End If
        Return li

    End Function

    Private Sub FlexcelOuput(cmd As String)
        Dim s As String = String.Empty
        ' The template comes from the transaction type of the current row's order.
        s = GetCurrentSOHInfo.GetTransType.ReportTemplate()
        If Not String.IsNullOrEmpty(s) Then
            FlexcelOuput_Asked(cmd, s)
        Else
            ' If the order's type has no template, the "SL" layout templates are used. With zero
            ' of them, "SL" itself is passed as the template. With one, its Code is used. With two
            ' or more, a ValueSelector named "FlexcelSelectTemplate" carries cmd, and DialogClosed
            ' finishes the output.
            Dim li As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("SL")
            If li.Count = 0 Then
                'Error
                s = "SL"
                FlexcelOuput_Asked(cmd, s)
            ElseIf li.Count = 1 Then
                s = li(0).Code
                FlexcelOuput_Asked(cmd, s)
            Else
                'User Selection
                ValueSelector.SelectValue(li, Me, SatResourceProxy.ResStr("Select report template"), "FlexcelSelectTemplate", cmd, Nothing, "")
            End If
        End If
    End Sub
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        ' An empty template ends the output quietly.
        If String.IsNullOrEmpty(_template) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The full order is loaded again from the current row's TransRef at the time of the call.
        ' After a template choice, that is the row that is current when the selector closes.
        Dim _SOH As BO.SO.SOH = BO.SO.SOH.GetSOH(GetCurrentSOHInfo.TransRef)
        Dim li As List(Of Data.DataTable) = _SOH.GetMyReportDataset
        FlexcelOuput_WithData(li, _template, cmd)
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            ' Colors the row text by status: Released green, Verified blue and Reject red. Any
            ' other status keeps the default color. Row index -1 is the header and is skipped.
            If e.RowIndex >= 0 Then
                ' DirectCast throws if a row's data is not an SOHInfo. The empty Catch below
                ' swallows that, so formatting never interrupts the grid.
                Dim _info As BO.SO.SOHInfo = DirectCast(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), BO.SO.SOHInfo)
                Select Case _info.Status
                    Case "Released"
                        e.CellStyle.ForeColor = Drawing.Color.Green
                    Case "Verified"
                        e.CellStyle.ForeColor = Drawing.Color.Blue
                    Case "Reject"
                        e.CellStyle.ForeColor = Drawing.Color.Red
                End Select
            End If
        Catch ex As Exception

        End Try

    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

        Try
            Select Case cmd
                Case "Detail"
                    Dim s As velvatix.BO.SO.SOHInfo = GetCurrentSOHInfo()
                    SendCmd("SODQ", s.TransRef)
                Case "Release"
                    ' Orders already Released are left out. If none are left, no dialog opens and
                    ' nothing happens. The dialog Name is the command, which DialogClosed matches.
                    Dim li As List(Of BO.SO.SOHInfo) = (From c In GetSelectedSOHs Where c.Status <> "Released").ToList
                    If li.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, li, Me, _
                         SatResourceProxy.ResStr("Release selected Order(s) will close them from editing. Process?"))
                    End If
                Case "Verify"
                    ' Verify also leaves out orders that are already Verified.
                    Dim li As List(Of BO.SO.SOHInfo) = (From c In GetSelectedSOHs Where c.Status <> "Released" AndAlso c.Status <> "Verified").ToList
                    If li.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, li, Me, _
                         SatResourceProxy.ResStr("Verify selected Order(s) will close them from editing. Process?"))
                    End If
                Case "Reject"
                    Dim li As List(Of BO.SO.SOHInfo) = (From c In GetSelectedSOHs Where c.Status <> "Released").ToList
                    If li.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, li, Me, _
                         SatResourceProxy.ResStr("Reject selected Order(s) will close them from editing. Process?"))
                    End If
                Case "Create"
                    ' The new order gets an empty key and opens in SOHUI inside a hosting form.
                    ' The callback refreshes this list when that form closes.
                    Dim newOrder As BO.SO.SOH = BO.SO.SOH.NewSOH(String.Empty)
                    Dim cmdArg As New velvatixCmdArgs
                    cmdArg._shortCut = "SOH"
                    cmdArg._bo = newOrder
                    Dim p As New SOHUI(cmdArg)
                    PartHostingForm.ShowPartForm(p, True, "Create", Sub() Me.RefreshUIPart())

                Case "Amend"

                    ' Amend sends the fully loaded order, while Detail and Select send only its
                    ' TransRef.
                    Dim _SOH As BO.SO.SOH = BO.SO.SOH.GetSOH(GetCurrentSOHInfo.TransRef)
                    SendCmd("SOH", _SOH)

                Case "Select"
                    Dim s As velvatix.BO.SO.SOHInfo = GetCurrentSOHInfo()
                    SendCmd("SODQ", s.TransRef)

                Case "Delete"
                    ' Delete applies no status filter. The checks happen per order after the user
                    ' confirms.
                    Dim li As List(Of BO.SO.SOHInfo) = GetSelectedSOHs()
                    If li.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, li, Me, _
                         SatResourceProxy.ResStr("Delete selected Sales Order?"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Errors from any command, including the stop raised when no row is selected, are
            ' reported with SendMsg.
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim t As ValueSelector = CType(Sender, ValueSelector)
                ' A ValueSelector closed without OK falls through to the end and does not reach
                ' the base handler.
                If t.DialogResult = DialogResult.OK Then
                    ' Return from SelectValue
                    If t.Name = "FlexcelSelectTemplate" Then
                        Dim s As String = t.ReturnID
                        ' The command saved when the selector opened is read back here to continue
                        ' the output.
                        Dim cmd As String = t.GetAttachedDataAsString
                        FlexcelOuput_Asked(cmd, s)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                'Return From Confirmation
                Dim d As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' A ConfirmDialog closed without OK, or with an unknown Name, ends here without
                ' reaching the base handler.
                If d.DialogResult = DialogResult.OK Then
                    If d.Name = "Release" Then
                        Dim li As List(Of BO.SO.SOHInfo) = DirectCast(d.GetAttachedData, List(Of BO.SO.SOHInfo))
                        ' Orders are handled one after another. If one throws, the rest are
                        ' skipped along with the refresh and the message, while earlier orders
                        ' stay processed.
                        For Each it As BO.SO.SOHInfo In li
                            BO.SO.SO_StateMachine.ReleaseSO(it)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been released", li.Count)
                    ElseIf d.Name = "Verify" Then
                        Dim li As List(Of BO.SO.SOHInfo) = DirectCast(d.GetAttachedData, List(Of BO.SO.SOHInfo))
                        For Each it As BO.SO.SOHInfo In li
                            BO.SO.SO_StateMachine.VerifySO(it)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been verified", li.Count)
                    ElseIf d.Name = "Reject" Then
                        Dim li As List(Of BO.SO.SOHInfo) = DirectCast(d.GetAttachedData, List(Of BO.SO.SOHInfo))
                        For Each it As BO.SO.SOHInfo In li
                            BO.SO.SO_StateMachine.RejectSO(it)
                        Next
                        RefreshUIPart()
                        SendMsg("{0} Sales Order(s) has been rejected", li.Count)

                    ElseIf d.Name = "Delete" Then
                        Dim li As List(Of BO.SO.SOHInfo) = DirectCast(d.GetAttachedData, List(Of BO.SO.SOHInfo))
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        For Each it As BO.SO.SOHInfo In li
                            ' Each order is checked just before it is deleted. If the check fails,
                            ' that order and all later ones stay undeleted.
                            BO.SO.SO_StateMachine.CheckBeforeDeleteSO(it)
                            BO.SO.SOH.DeleteSOH(it.TransRef)
                        Next
                        RefreshUIPart()
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    End If
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' The cursor is reset here because Delete may have left the wait cursor showing when
            ' it failed.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
