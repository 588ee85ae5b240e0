' Lists request-for-quotation headers in a grid and routes toolbar commands to create, amend,
' delete or report on them. The rows come from a query, a filter dictionary or a requisition
' number. The constructor picks the source, RefreshUIPart loads and binds the list, and
' RouteCommand acts on the current or checked rows. Deletion takes two steps: RouteCommand opens a
' confirmation that carries the selected rows, and DialogClosed deletes them and reloads once that
' dialog returns OK.
Imports velvatix.BO.PO
Imports velvatix.Helper
Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace PO

Partial Public Class RQHQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Shared column table, filled once by the shared constructor. It is used both to decorate a
    ''' saved layout and to rebuild the layout when loading fails.
    ''' </summary>
    Private Shared GridExCol_RQHQ() As GridExCol
    ''' <summary>The requisition whose quotations are listed, when no query or filter is given.</summary>
    Private _prNo As String = String.Empty

    ''' <summary>A query sent with the command selects the quotations; an id names the requisition.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        If args IsNot Nothing Then
            ' A query object takes precedence; any other BO leaves _qd unset and the id is read
            ' instead, with a missing id becoming an empty string through Nz.
            If TypeOf args.BO Is BO.SQLBuilder.QD Then
                _qd = CType(args.BO, BO.SQLBuilder.QD)
            Else
                _prNo = StrUtilities.Nz(args.ID, String.Empty)
            End If
        End If
    End Sub
    Shared Sub New()
        GridExCol_RQHQ = {
         New GridExCol("RfqNo", False),
         New GridExCol("PrNo", False),
         New GridExCol("Vendor", False),
         New GridExCol("VendorCode", False),
         New GridExCol("Address", False),
         New GridExCol("Telephone", False),
         New GridExCol("Contact", False),
         New GridExCol("Email", False),
         New GridExCol("SentDate", False),
         New GridExCol("SentBy", False),
         New GridExCol("RfqStatus", False)
        }
    End Sub

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return SatResourceProxy.ResImg("RQH", Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("RQH")
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "RQHQUI"
    End Function

    ''' <summary>
    ''' Empty when the list is not tied to one requisition. RefreshUIPart clears _prNo once a query
    ''' or filter is used, so the description then disappears; with _prNo "PR1" the localized format
    ''' shows 'PR1'.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If String.IsNullOrEmpty(_prNo) Then Return ""
            Return String.Format(SatResourceProxy.ResStr("Quotation for PR:'{0}'"), _prNo)
        End Get
    End Property

    Private Sub ITVQUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' If the saved layout cannot be loaded, the catch sets global grid properties,
            ' arranges columns from the shared table, localizes headers and decorates. A failure
            ' there is only logged, so the sheet still opens.
            DGVExtension.LoadLayout(Me.GridEX1, Me.IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_RQHQ)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_RQHQ)
                Localization.Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_RQHQ)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        Me._specButtons.btnQuery.Visible = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' The cache is invalidated first so each refresh reads current data rather than a cached
        ' list.
        RQHInfoList.InvalidateCache()
        ' Precedence is an existing query merged with the current filter dictionary, then a filter
        ' dictionary turned into a new query, then the requisition number, else the full list.
        ' Both query branches clear _prNo, so once a filter is applied later refreshes stay on the
        ' query path.
        If Me._qd IsNot Nothing Then
            Me._qd.AddFilterDictionary(_dic)
            Me._List = RQHInfoList.GetRQHInfoListByQD(_qd)
            Me._prNo = String.Empty
        ElseIf Me._dic IsNot Nothing Then
            Me._qd = BO.SQLBuilder.QDFactory.BuildRQH_QD(_dic)
            Me._List = RQHInfoList.GetRQHInfoListByQD(_qd)
            Me._prNo = String.Empty
        ElseIf Not String.IsNullOrEmpty(_prNo) Then
            Me._List = RQHInfoList.GetRQHInfoListByPrNo(_prNo)
        Else
            Me._List = RQHInfoList.GetRQHInfoList
        End If
        Me.BindBO()
        Me.UIReset()
        DGVExtension.ShowSelectColumn(Me.GridEX1)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Private Function GetCurrentRQHInfo() As RQHInfo
        ' Returns the bound RQHInfo of the current row. With no row or no bound object,
        ' BusinessRuleStop is called, and the result is Nothing only if that call returns.
        If GridEX1.CurrentRow IsNot Nothing _
                AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Dim result As RQHInfo = CType(DGVExtension.DataRow(GridEX1.CurrentRow), RQHInfo)
            Return result
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function

    Private Function GetSelectedRQHs() As List(Of RQHInfo)
        Dim result As New List(Of RQHInfo)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing Then
                If TypeOf DGVExtension.DataRow(row) Is RQHInfo Then
                    result.Add(CType(DGVExtension.DataRow(row), RQHInfo))
                End If
            End If
        Next
        ' Checked rows take priority; with none checked, the current row is used, so a highlighted
        ' row can be deleted without ticking it.
        If result.Count = 0 Then result.Add(Me.GetCurrentRQHInfo)
        Return result
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)
        ' The full type name of RQH serves both as the report code and as the Excel file name
        ' shown in the message.
        Dim FileName As String = GetType(RQH).ToString
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim myDataList As List(Of DataTable) = RQHInfoList.GetMyReportDataset
        If cmd = "Print" OrElse cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = FileName, .Data = myDataList})
        ElseIf cmd = "Excel" Then
            Dim xlsFileName As String = BO.FlexelReporter.CreateReport(myDataList, FileName, Nothing)
            Process_Start(xlsFileName)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), FileName)
        End If
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    Dialog("RQH", RQH.BlankRQH, Nothing)
                    RefreshUIPart()
                Case "Amend", "Select"
                    ' Loads the full RQH by the RfqNo of the current row before opening it for
                    ' editing.
                    Dim CurrentRQH = RQH.GetRQH(GetCurrentRQHInfo().RfqNo)
                    Dialog("RQH", CurrentRQH, Nothing)
                    RefreshUIPart()
                Case "Delete"
                    Dim selectedRQHs As List(Of RQHInfo) = GetSelectedRQHs()
                    ' Nothing is deleted yet; the confirmation is named after cmd, so DialogClosed
                    ' recognizes it by the name "Delete" and gets the list back as attached data.
                    ConfirmDialog.Confirm1(cmd, selectedRQHs, Me, "Delete selected RQHloyees?")
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Any exception, including a business rule stop from row selection, is reported as a
            ' message instead of propagating.
            SendMsg(ex)
        End Try

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only an OK from the Delete confirmation is handled here; every other dialog close
            ' goes to the base class.
            If (Not Sender Is Nothing) AndAlso (TypeOf (Sender) Is ConfirmDialog) Then
                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If dlg.Name = "Delete" Then
                        Dim RQHList As List(Of RQHInfo) = CType(dlg.GetAttachedData, List(Of RQHInfo))
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        ' Rows are deleted one at a time by RfqNo; if one fails, the catch reports
                        ' it and the remaining rows and the refresh are skipped.
                        For Each tmpRQHInfo In RQHList
                            RQH.DeleteRQH(tmpRQHInfo.RfqNo)
                        Next
                        RefreshUIPart()
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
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
        ' Resets the cursor even when an exception left the wait cursor showing.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class

End Namespace
