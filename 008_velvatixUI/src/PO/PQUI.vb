' Shows purchase order headers in a grid and runs order actions on the PO in the grid's current
' row: reporting, amending, releasing and issuing. RefreshUIPart fills _List from query criteria,
' from a single order reference, or with an empty list. Report commands first store the current
' PO's reference and transaction type in _reporting_OrderRef and _reporting_TransTypeInfo, because
' FlexcelOuput and the layout picker handled in DialogClosed read those fields later. Release and
' IssuePO open a ConfirmDialog named after the command, and DialogClosed acts on the result by
' matching that name.
Imports velvatix.UI.ListViewExtension

Namespace PO
Partial Public Class PQUI : Inherits UISheetDGV
    Shared Sub New()
        ' These shared column definitions are used both when decorating a saved layout and when
        ' building the default one. OrderVal and OrderQty use the business-value format and a Sum
        ' aggregate, and OrderDate is shown as yyyy/MM/dd.
        GridExCol_PQ = {
                        New GridExCol("OrderRef", False),
                        New GridExCol("SuppCode", False),
                        New GridExCol("SuppName", False),
                        New GridExCol("SecondRef", False),
                        New GridExCol("OrderDate", "", "yyyy/MM/dd", False),
                        New GridExCol("Comments", False),
                        New GridExCol("Status", False),
                        New GridExCol("OrderVal", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
                        New GridExCol("OrderQty", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
                        New GridExCol("OrderPrd", False),
                        New GridExCol("TransType", False),
                        New GridExCol("AnalM0", False),
                        New GridExCol("AnalM1", False),
                        New GridExCol("AnalM2", False),
                        New GridExCol("AnalM3", False),
                        New GridExCol("AnalM4", False),
                        New GridExCol("AnalM5", False),
                        New GridExCol("AnalM6", False),
                        New GridExCol("AnalM7", False),
                        New GridExCol("AnalM8", False),
                        New GridExCol("AnalM9", False)
                        }
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "PQUI"
    End Function

    Private Sub LQUI_Load(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Tries the user's saved layout stored under IsolatedFileName ("PQ") first.
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_PQ)
        Catch ex As Exception
            ' If the saved layout can't be loaded, builds a default layout instead: global
            ' settings, column arrangement, then localization keyed by the part id. A failure here
            ' is only logged, so loading continues.
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_PQ)
                GridEX1.Localize(GetIdValue.ToString)
                GridEX1.DecorateMeWithLayout(GridExCol_PQ)
            Catch tex As Exception
                velvatix.Helper.TextLogger.Log(tex)
            End Try
        End Try

        ' Runs whichever layout path was taken, so the grid always opens unfiltered with its first
        ' cell current.
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Purchase Order Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("PQUI", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "PQ"
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' With no order reference the description is empty. With a reference such as 123 it
            ' becomes the localized form of "PO#: 123".
            If Not String.IsNullOrEmpty(_orderRef) Then
                Return String.Format(velvatix.Helper.SatResourceProxy.ResStr("PO#: {0}"), _orderRef)
            End If
            Return String.Empty
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' Query criteria take priority over a single order reference. With neither set, the grid
        ' shows an empty list.
        If _qd IsNot Nothing Then
            _List = BO.PO.POHInfoList.GetByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_orderRef) Then
            _List = BO.PO.POHInfoList.GetByOrderRef(_orderRef)
        Else
            _List = BO.PO.POHInfoList.EmptyList()
        End If
        BindBO()
        GridEX1.SetFirstCurrentCell()
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overloads Sub FlexcelOuput(ByVal cmd As String)
        ' Needs _reporting_TransTypeInfo and _reporting_OrderRef to be set beforehand by
        ' RouteCommand or DialogClosed.
        Dim rd As String = _reporting_TransTypeInfo.PoFormat
        If String.IsNullOrEmpty(rd) Then
            Dim ril As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("PO")
            ' With no default layout for the transaction type, opens a picker named
            ' "FlexcelSelectTemplate" with cmd attached and stops here. DialogClosed finishes the
            ' output once the user picks a layout.
            ValueSelector.SelectValue(ril, Me, velvatix.Helper.SatResourceProxy.ResStr("PO doesn't have a default layout. Please select one layout below"), _
                "FlexcelSelectTemplate", cmd, Nothing, "")
            Return
        End If
        If String.IsNullOrEmpty(rd) Then
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Cancel preview report"))
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim ds As List(Of DataTable) = BO.PO.DatasetFactory.GetPODataset(_reporting_OrderRef)
            FlexcelOuput_WithData(ds, rd, cmd, Nothing)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Report", "Excel", "Word", "Print"
                    Dim CurrPO As BO.PO.POHInfo = GetCurrentPO()
                    ' Stores the PO in fields rather than passing it along, because the output may
                    ' finish later in DialogClosed after a layout is picked.
                    _reporting_OrderRef = CurrPO.OrderRef
                    _reporting_TransTypeInfo = CurrPO.GetTransTypeInfo()
                    FlexcelOuput(cmd)

                Case "Amend"
                    Dim CurrPO As BO.PO.POHInfo = GetCurrentPO()
                    SendCmd("POE", CurrPO.OrderRef)

                Case "Release"
                    Dim CurrPO As velvatix.BO.PO.POHInfo = GetCurrentPO()
                    ' The dialog name is "Release", which DialogClosed matches to perform the
                    ' release.
                    ConfirmDialog.Confirm1(cmd, cmd, Me, velvatix.Helper.SatResourceProxy.ResStr("Release PO# {0}?"), CurrPO.OrderRef)

                Case "IssuePO"
                    Dim CurrPO As velvatix.BO.PO.POHInfo = GetCurrentPO()
                    ' Uses the dialog name "IssuePO" and attaches the PO object itself as the
                    ' second argument.
                    ConfirmDialog.Confirm1(cmd, CurrPO, Me, velvatix.Helper.SatResourceProxy.ResStr("Issue PO# {0}?"), CurrPO.OrderRef)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Resets the cursor after both success and failure, since report output sets the wait
        ' cursor.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function GetCurrentPO() As BO.PO.POHInfo
        ' Returns the business object bound to the current grid row. When there is no current row
        ' or no bound object, it calls BusinessRuleStop with a message instead.
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), BO.PO.POHInfo)
        Else
            velvatix.Helper.ExceptionThower.BusinessRuleStop("Please select a PO to work with")
        End If
        Return Nothing
    End Function

    Private Function GetCheckedPOs() As List(Of BO.PO.POHInfo)
        ' Returns the bound POs of all checked rows and skips rows without a data item. When
        ' nothing is checked, it falls back to the single current PO, so the list holds at least
        ' that entry.
        GetCheckedPOs = New List(Of BO.PO.POHInfo)
        For Each hdr As DataGridViewRow In GridEX1.GetCheckedRows
            If hdr Is Nothing OrElse DGVExtension.DataRow(hdr) Is Nothing Then
            Else
                GetCheckedPOs.Add(CType(DGVExtension.DataRow(hdr), BO.PO.POHInfo))
            End If
        Next
        If GetCheckedPOs.Count = 0 Then
            GetCheckedPOs.Add(GetCurrentPO)
        End If
    End Function

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then
            Return
        End If
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim DLG As ValueSelector = CType(Sender, ValueSelector)
                ' A ValueSelector closed without OK gets no further handling and the base class is
                ' not called.
                If DLG.DialogResult() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If DLG.Name = "FlexcelSelectTemplate" Then
                        Dim rd As String = DLG.ReturnID()
                        ' The attached data is the command saved by FlexcelOuput, for example
                        ' "Excel", so the output type the user first chose is kept.
                        Dim cmd As String = DLG.GetAttachedDataAsString()
                        Dim ds As List(Of DataTable) = BO.PO.DatasetFactory.GetPODataset(_reporting_OrderRef)
                        FlexcelOuput_WithData(ds, rd, cmd, Nothing)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim DLG As ConfirmDialog = CType(Sender, ConfirmDialog)
                If DLG.Name = "Release" Then
                    If DLG.DialogResult() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Looks up the current grid row again when the dialog closes, then loads
                        ' the full POH by its reference before changing its state.
                        Dim CurrPO As BO.PO.POH = BO.PO.POH.GetPOH(GetCurrentPO.OrderRef)
                        BO.PO.POStateMachine.ReleasePO(CurrPO)
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("PO# {0} has been released"), CurrPO.OrderRef.Trim)
                        RefreshUIPart()
                    End If
                ElseIf DLG.Name = "IssuePO" Then
                    If DLG.DialogResult() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim CurrPO As BO.PO.POH = BO.PO.POH.GetPOH(GetCurrentPO.OrderRef)
                        BO.PO.POStateMachine.IssuePO(CurrPO)
                        _reporting_OrderRef = CurrPO.OrderRef
                        _reporting_TransTypeInfo = CurrPO.TransTypeInfo()
                        ' Output runs with the command "IssuePO". If the transaction type has no
                        ' default layout, this only opens the layout picker, so the confirmation
                        ' message and refresh below run before the user picks a layout.
                        FlexcelOuput(DLG.Name)
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("PO# {0} has been issued"), CurrPO.OrderRef.Trim)
                        RefreshUIPart()
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
                Return
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
