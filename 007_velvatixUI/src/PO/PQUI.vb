' A grid of purchase order headers that is loaded either from a query definition or for one order
' reference. Commands act on the grid's current row. Report output stores the order and its
' transaction type first, then prints with the type's default layout. When no default layout
' exists, it opens a layout picker, and DialogClosed finishes the output. Release and IssuePO ask
' for confirmation first, and DialogClosed then calls the PO state machine, reloads the list and
' shows a message.
Imports System.Data
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

Namespace PO
Public Class PQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' The default column layout for the grid. OrderDate is shown as yyyy/MM/dd, and OrderVal and
    ''' OrderQty use the business value format and are summed.
    ''' </summary>
    Public Shared GridExCol_PQ As GridExCol() = New GridExCol() { _
            New GridExCol("OrderRef", False), _
            New GridExCol("SuppCode", False), _
            New GridExCol("SuppName", False), _
            New GridExCol("SecondRef", False), _
            New GridExCol("OrderDate", "", "yyyy/MM/dd", False), _
            New GridExCol("Comments", False), _
            New GridExCol("Status", False), _
            New GridExCol("OrderVal", String.Empty, Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False), _
            New GridExCol("OrderQty", String.Empty, Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False), _
            New GridExCol("OrderPrd", False), _
            New GridExCol("TransType", False), _
            New GridExCol("AnalM0", False), _
            New GridExCol("AnalM1", False), _
            New GridExCol("AnalM2", False), _
            New GridExCol("AnalM3", False), _
            New GridExCol("AnalM4", False), _
            New GridExCol("AnalM5", False), _
            New GridExCol("AnalM6", False), _
            New GridExCol("AnalM7", False), _
            New GridExCol("AnalM8", False), _
            New GridExCol("AnalM9", False)}

    ''' <summary>The order the inquiry shows when no query is given.</summary>
    Private _orderRef As String = String.Empty
    ''' <summary>The order being printed and its transaction type, kept while a layout is chosen.</summary>
    Private _reporting_OrderRef As String = String.Empty
    ''' <summary>
    ''' Its PoFormat holds the default report layout for the order's transaction type.
    ''' </summary>
    Private _reporting_TransTypeInfo As BO.PO.PDInfo

    ''' <summary>
    ''' A query sent with the command (the purchase listing's Extract) selects the orders; an id
    ''' names one order.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A query takes precedence over an id. Nz turns a missing ID into an empty string, and a
        ' Nothing args leaves both empty, so the grid loads an empty list.
        If args IsNot Nothing Then
            If TypeOf args.BO Is BO.SQLBuilder.QD Then
                _qd = CType(args.BO, BO.SQLBuilder.QD)
            Else
                _orderRef = StrUtilities.Nz(args.ID, String.Empty)
            End If
        End If
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "PQUI"
    End Function

    Private Sub LQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The saved layout named by IsolatedFileName ("PQ") is tried first. If it fails, the
            ' default layout is rebuilt, localized and decorated, and a second failure is only
            ' logged so the part still opens.
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_PQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_PQ)
                Localization.Localize(GridEX1, GetIdValue.ToString)
                GridEX1.DecorateMeWithLayout(GridExCol_PQ)
            Catch ex2 As Exception
                Helper.TextLogger.Log(ex2)
            End Try
        End Try
        ' Filters are cleared after whichever layout loaded, so a saved layout cannot start with
        ' rows hidden.
        GridEX1.RemoveAllFilters
        GridEX1.SetFirstCurrentCell
    End Sub


    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Purchase Order Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("PQUI")
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "PQ"
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Only a part opened for a single order adds its number to the description; query mode
            ' adds nothing.
            If Not String.IsNullOrEmpty(Me._orderRef) Then
                Return String.Format(SatResourceProxy.ResStr("PO#: {0}"), Me._orderRef)
            End If
            Return String.Empty
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()
        Cursor = Cursors.WaitCursor
        ' The query is checked first, then the order reference, and otherwise an empty list is
        ' used. For example, args with ID "X" and no QD load GetByOrderRef("X").
        If Me._qd IsNot Nothing Then
            Me._List = BO.PO.POHInfoList.GetByQD(Me._qd)
        ElseIf Not String.IsNullOrEmpty(Me._orderRef) Then
            Me._List = BO.PO.POHInfoList.GetByOrderRef(_orderRef)
        Else
            Me._List = BO.PO.POHInfoList.EmptyList
        End If
        BindBO()
        GridEX1.SetFirstCurrentCell
        Cursor = Cursors.Arrow
    End Sub


    Protected Sub FlexcelOuput(ByVal cmd As String)
        ' _reporting_OrderRef and _reporting_TransTypeInfo must be set before this call, as
        ' RouteCommand and DialogClosed both do.
        Dim reportLayoutID As String = Me._reporting_TransTypeInfo.PoFormat

        If String.IsNullOrEmpty(reportLayoutID) Then
            ' With no default layout, the user picks from the "PO" layouts in a selector named
            ' "FlexcelSelectTemplate" that carries cmd. DialogClosed then completes the output, so
            ' this call returns here.
            Dim list As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("PO")
            ValueSelector.SelectValue(list, Me, SatResourceProxy.ResStr("PO doesn't have a default layout. Please select one layout below"), "FlexcelSelectTemplate", cmd, _
                                      Nothing, "")
            Return
        End If
        If String.IsNullOrEmpty(reportLayoutID) Then
            Me.SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Return
        End If
        Cursor = Cursors.WaitCursor
        ' The data is built for the single stored order, not for the grid's query.
        Dim list_ds As List(Of DataTable) = BO.PO.DatasetFactory.GetPODataset(Me._reporting_OrderRef)
        FlexcelOuput_WithData(list_ds, reportLayoutID, cmd, Nothing)
    End Sub

    Private Function GetCurrentPO() As BO.PO.POHInfo
        ' The current row's bound item is the order header. A missing row or bound item goes to
        ' BusinessRuleStop instead.
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), BO.PO.POHInfo)
        End If
        ExceptionThower.BusinessRuleStop("Please select a PO to work with")
        Return Nothing
    End Function

    Private Function GetCheckedPOs() As List(Of BO.PO.POHInfo)
        Dim List As New List(Of BO.PO.POHInfo)
        For Each dgvr As DataGridViewRow In GridEX1.GetCheckedRows()
            If dgvr IsNot Nothing AndAlso DGVExtension.DataRow(dgvr) IsNot Nothing Then
                List.Add(CType(DGVExtension.DataRow(dgvr), BO.PO.POHInfo))
            End If
        Next
        ' When no rows are checked, the list falls back to the current order.
        If List.Count = 0 Then List.Add(Me.GetCurrentPO)
        Return List
    End Function

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                ' All four output commands share one path. The order and its type are stored
                ' because the layout choice may finish later in DialogClosed.
                Case "Report", "Excel", "Word", "Print"
                    Dim po As BO.PO.POHInfo = Me.GetCurrentPO()
                    Me._reporting_OrderRef = po.OrderRef
                    Me._reporting_TransTypeInfo = po.GetTransTypeInfo
                    FlexcelOuput(cmd)
                Case "Amend"
                    Dim po As BO.PO.POHInfo = Me.GetCurrentPO()
                    SendCmd("POE", po.OrderRef)
                Case "Release"
                    Dim po As BO.PO.POHInfo = Me.GetCurrentPO()
                    ' DialogClosed tells the confirmations apart by Name and compares it with the
                    ' command strings "Release" and "IssuePO".
                    ConfirmDialog.Confirm1(cmd, cmd, Me, SatResourceProxy.ResStr("Release PO# {0}?"), po.OrderRef)
                Case "IssuePO"
                    Dim po As BO.PO.POHInfo = Me.GetCurrentPO()
                    ConfirmDialog.Confirm1(cmd, po, Me, SatResourceProxy.ResStr("Issue PO# {0}?"), po.OrderRef)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                If vs.DialogResult = DialogResult.OK Then
                    ' This name matches the selector opened in FlexcelOuput, and its attached data
                    ' returns the original command.
                    If vs.Name = "FlexcelSelectTemplate" Then
                        Dim reportLayoutID As String = vs.ReturnID
                        Dim cmd As String = vs.GetAttachedDataAsString()
                        ' The order stored before the selector opened is used, not the grid's
                        ' current row.
                        Dim list_ds As List(Of DataTable) = BO.PO.DatasetFactory.GetPODataset(Me._reporting_OrderRef)
                        FlexcelOuput_WithData(list_ds, reportLayoutID, cmd, Nothing)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    'do nothing
                End If
            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cd.Name = "Release" Then
                    If cd.DialogResult = DialogResult.OK Then
                        ' The current row is read again and its order loaded as a full POH for the
                        ' state machine, so that row must still be the order that was confirmed.
                        Dim po = BO.PO.POH.GetPOH(Me.GetCurrentPO.OrderRef)
                        BO.PO.POStateMachine.ReleasePO(po)
                        ' The list is reloaded before the message is shown: reloading selects its
                        ' first row, whose selection total would take the message's place.
                        RefreshUIPart()
                        SendMsg(SatResourceProxy.ResStr("PO# {0} has been released"), po.OrderRef.Trim)
                    Else
                        'do nothing when cancel
                    End If
                ElseIf cd.Name = "IssuePO" Then
                    If cd.DialogResult = DialogResult.OK Then
                        Dim po = BO.PO.POH.GetPOH(Me.GetCurrentPO.OrderRef)
                        BO.PO.POStateMachine.IssuePO(po)
                        ' After issuing, the order is printed under the command "IssuePO". If its
                        ' type has no PoFormat, the layout picker opens and the print finishes in
                        ' DialogClosed after this method ends.
                        Me._reporting_OrderRef = po.OrderRef
                        Me._reporting_TransTypeInfo = po.TransTypeInfo
                        FlexcelOuput(cd.Name)
                        ' The reload happens after printing and before the message, as in the
                        ' release case above.
                        RefreshUIPart()
                        SendMsg(SatResourceProxy.ResStr("PO# {0} has been issued"), po.OrderRef.Trim)
                    Else
                        'do nothing when cancel
                    End If
                Else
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
