' Shows request-for-quotation header rows in a grid and routes the sheet's toolbar commands for
' them. RefreshUIPart picks one data source from the fields _qd, _dic and _prNo and rebinds the
' grid. Create, Amend and Select open an "RQH" dialog and then refresh. Delete first opens a
' ConfirmDialog, and DialogClosed does the actual deletion once that dialog returns OK. Report and
' Excel go through FlexcelOuput.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Namespace PO
Public Class RQHQUI
    Inherits UISheetDGV

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return SatResourceProxy.ResImg("RQH")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("RQH")
        End Get
    End Property
    ''' <summary>
    ''' Returns a fixed string, so every instance of this sheet reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "RQHQUI"
    End Function
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Empty when no PR number is set; otherwise the localized template is filled in, so
            ' _prNo "PR01" yields text containing 'PR01'.
            If String.IsNullOrEmpty(_prNo) Then Return ""
            Return String.Format(SatResourceProxy.ResStr("Quotation for PR:'{0}'"), _prNo)
        End Get
    End Property

    Private Sub ITVQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' The saved layout is tried first; if it throws, the grid is rebuilt from GridExCol_RQHQ
        ' and localized, and a second failure is only logged, so the steps after the Try still
        ' run.
        Try
            LoadLayout(GridEX1, IsolatedFileName)
            DecorateMeWithLayout(GridEX1, GridExCol_RQHQ)
        Catch ex As Exception
            Try
                SetGridGlobalProperties(GridEX1)
                ArrangeMyColumnsWithLayout(GridEX1, GridExCol_RQHQ)
                Localize(GridEX1)
                DecorateMeWithLayout(GridEX1, GridExCol_RQHQ)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try

        SetFirstCurrentCell(GridEX1)
        Me._specButtons.btnQuery.Visible = False

    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' Invalidating before every branch makes the fetch below return fresh rows after a create,
        ' amend or delete.
        BO.PO.RQHInfoList.InvalidateCache()
        ' Order matters: an existing _qd wins and merges _dic into it, _dic alone builds a new
        ' _qd, and only then is _prNo used. Both query branches clear _prNo, so later refreshes
        ' stay on the query and the extended description becomes empty.
        If Not _qd Is Nothing Then
            Me._qd.AddFilterDictionary(_dic)
            _List = BO.PO.RQHInfoList.GetRQHInfoListByQD(_qd)
            _prNo = String.Empty
        ElseIf Not _dic Is Nothing Then
            'there is no _qd yet, the _dic is for GFU query
            _qd = BO.SQLBuilder.QDFactory.BuildRQH_QD(_dic)
            _List = BO.PO.RQHInfoList.GetRQHInfoListByQD(_qd)
            _prNo = String.Empty
        ElseIf Not String.IsNullOrEmpty(_prNo) Then
            _List = BO.PO.RQHInfoList.GetRQHInfoListByPrNo(_prNo)
        Else
            _List = BO.PO.RQHInfoList.GetRQHInfoList()
        End If

        BindBO()
        Me.UIReset()
        ShowSelectColumn(GridEX1)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Function GetCurrentRQHInfo() As BO.PO.RQHInfo
        ' When there is no current row, or it carries no data, this reports the "Please select a
        ' row" business rule through ExceptionThower instead of returning a row.
        If Not GridEX1.CurrentRow Is Nothing AndAlso Not DataRow(GridEX1.CurrentRow) Is Nothing Then
            Dim row As BO.PO.RQHInfo = DataRow(GridEX1.CurrentRow)
            Return row
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function


    ''' <summary>
    ''' Checked rows take precedence, and only non-null RQHInfo items are kept; with none checked,
    ''' the current row is used instead.
    ''' </summary>
    Private Function GetSelectedRQHs() As List(Of BO.PO.RQHInfo)
        Dim ls As New List(Of BO.PO.RQHInfo)
        For Each row In GetCheckedRows(GridEX1)
            If Not row Is Nothing AndAlso Not DataRow(row) Is Nothing AndAlso TypeOf (DataRow(row)) Is BO.PO.RQHInfo Then
                ls.Add(DataRow(row))
            End If
        Next
        If ls.Count = 0 Then
            ls.Add(Me.GetCurrentRQHInfo)
        End If
        Return ls
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)

        ' The full type name of BO.PO.RQH serves both as the report code sent to "DGUI" and as the
        ' Excel file name in the message.
        Dim Title As String = GetType(BO.PO.RQH).ToString
        Dim ds As List(Of DataTable)
        Me.Cursor = Cursors.WaitCursor
        ds = BO.PO.RQHInfoList.GetMyReportDataset()

        ' Print and Report hand the dataset to the "DGUI" part, while Excel writes a file and
        ' starts it.
        If cmd = "Print" OrElse cmd = "Report" Then
            Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = Title, .Data = ds})
        ElseIf cmd = "Excel" Then
            Dim xls As String = BO.FlexelReporter.CreateReport(ds, Title, Nothing)
            Process_Start(xls)
            Me.SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), Title)
        End If

    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow
        Try

            ' Any exception from a command is shown through SendMsg, and the cursor is still reset
            ' afterwards.
            Select Case cmd
                Case "Create"
                    Me.Dialog("RQH", BO.PO.RQH.BlankRQH())
                    RefreshUIPart()
                Case "Amend", "Select"
                    Dim rqh As BO.PO.RQH = BO.PO.RQH.GetRQH(GetCurrentRQHInfo.RfqNo)
                    Me.Dialog("RQH", rqh)
                    RefreshUIPart()
                Case "Delete"
                    Dim ls As List(Of BO.PO.RQHInfo) = Me.GetSelectedRQHs
                    ' Nothing is deleted here; the dialog carries ls and the name "Delete", which
                    ' DialogClosed matches when the dialog closes.
                    ConfirmDialog.Confirm1(cmd, ls, Me, "Delete selected RQHloyees?")
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only an OK result from a ConfirmDialog named "Delete" is handled here; any other
            ' sender, result or name goes to the base class.
            If Not Sender Is Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim d As ConfirmDialog = Sender
                If d.DialogResult = DialogResult.OK Then
                    If d.Name = "Delete" Then
                        Dim invs As List(Of BO.PO.RQHInfo) = d.GetAttachedData()
                        Me.Cursor = Cursors.WaitCursor
                        ' Rows are deleted one at a time by RfqNo; an exception part way stops the
                        ' loop before RefreshUIPart and is shown by SendMsg.
                        For Each item In invs
                            BO.PO.RQH.DeleteRQH(item.RfqNo)
                        Next

                        RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Shared column list passed to DecorateMeWithLayout in both load paths and to
    ''' ArrangeMyColumnsWithLayout in the fallback; each entry pairs a field name with False.
    ''' </summary>
    Private Shared GridExCol_RQHQ() As ListViewExtension.GridExCol = _
    {
    New ListViewExtension.GridExCol("RfqNo", False),
    New ListViewExtension.GridExCol("PrNo", False),
    New ListViewExtension.GridExCol("Vendor", False),
    New ListViewExtension.GridExCol("VendorCode", False),
    New ListViewExtension.GridExCol("Address", False),
    New ListViewExtension.GridExCol("Telephone", False),
    New ListViewExtension.GridExCol("Contact", False),
    New ListViewExtension.GridExCol("Email", False),
    New ListViewExtension.GridExCol("SentDate", False),
    New ListViewExtension.GridExCol("SentBy", False),
    New ListViewExtension.GridExCol("RfqStatus", False)
    }
End Class

End Namespace
