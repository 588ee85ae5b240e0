' Shows the employee list in a data grid sheet and routes its toolbar commands. On load, GridEX1
' takes a saved column layout from the IsolatedFileName file, or is rebuilt from the shared
' GridExCol_EMPQ columns if that fails. RefreshUIPart reloads and rebinds the list using _qd, _dic
' or neither, and the create, amend and delete paths call it after changes. Deletion takes two
' steps: RouteCommand opens a confirmation dialog holding the selected rows, and DialogClosed
' deletes them only when that dialog returns OK.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.HR

Namespace HR
Partial Public Class EMPQUI
    Inherits UI.UISheetDGV

#Region "Layout Related"
    ''' <summary>
    ''' The shared constructor runs once for the type, so the column list exists before any instance
    ''' loads. Every entry passes the same second argument, False.
    ''' </summary>
    Shared Sub New()
        GridExCol_EMPQ = {New GridExCol("EmplCode", False), _
                          New GridExCol("FirstName", False), New GridExCol("MidName", False), _
                          New GridExCol("LastName", False), New GridExCol("Gender", False), _
                          New GridExCol("Dob", False), New GridExCol("CellPhone", False), _
                          New GridExCol("Email", False), New GridExCol("AnalE0", False), _
                          New GridExCol("AnalE1", False), New GridExCol("AnalE2", False), _
                          New GridExCol("AnalE3", False), New GridExCol("AnalE4", False), _
                          New GridExCol("AnalE5", False), New GridExCol("AnalE6", False), _
                          New GridExCol("AnalE7", False), New GridExCol("AnalE8", False), _
                          New GridExCol("AnalE9", False), New GridExCol("EmergencyContact", False)}
    End Sub
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return UI.velvatixRes.ResImg("EMP")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Employees List")
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "EMPQUI"
    End Function
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return Helper.StrUtilities.Nz(_layout, "EMP_Grid")
        End Get
    End Property
#End Region
#Region "Construction and Load"
    Private Sub EMPQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' If loading or applying the saved layout throws, the catch builds the grid from scratch:
        ' global properties, columns from GridExCol_EMPQ, localization, then the same decoration.
        ' A second failure is only logged, so the sheet still opens.
        Try
            LoadLayout()


            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_EMPQ)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_EMPQ)
                Localization.Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_EMPQ)
            Catch ex2 As Exception
                Helper.TextLogger.Log(ex2)
            End Try
        End Try
        ' These steps run on both paths, after the grid has either a saved or a rebuilt layout.
        DGVExtension.DecorateColumnCaption(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        Me._specButtons.btnQuery.Visible = False
    End Sub
#End Region
#Region "Refresh and State Handling"
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' The cache is cleared first so the fetch below returns current data after a create, amend
        ' or delete.
        EMPInfoList.InvalidateCache()
        ' With an existing _qd, the _dic filters are added to it on each refresh. With only _dic,
        ' a query is built once and stored in _qd, so later refreshes take the first branch. With
        ' neither, the full list is loaded. Every branch applies Add_E_Code_Descriptions.
        If _qd IsNot Nothing Then
            _qd.AddFilterDictionary(_dic)
            _List = BO.HR.EMPInfoList.GetEMPInfoListByQD(_qd).Add_E_Code_Descriptions
        ElseIf _dic IsNot Nothing Then
            _qd = BO.SQLBuilder.QDFactory.BuildEmplQD(_dic)
            _List = BO.HR.EMPInfoList.GetEMPInfoListByQD(_qd).Add_E_Code_Descriptions
        Else
            _List = EMPInfoList.GetEMPInfoList().Add_E_Code_Descriptions
        End If
        BindBO()
        MyBase.UIReset()
        DGVExtension.ShowSelectColumn(GridEX1)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Function GetCurrentEMPInfo() As EMPInfo
        ' The precondition is a current row bound to a data item. Otherwise BusinessRuleStop is
        ' called, and Return Nothing is reached only if that call returns.
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            Helper.ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If
        Return Nothing
    End Function
    Private Function GetSelectedEMPs() As List(Of EMPInfo)

        Dim lst As New List(Of EMPInfo)
        ' Only checked rows bound to an EMPInfo are collected. With none, the current row is used
        ' so a single-row action needs no ticking.
        For Each gridrow As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If gridrow IsNot Nothing AndAlso DGVExtension.DataRow(gridrow) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(gridrow) Is EMPInfo Then
                lst.Add(DGVExtension.DataRow(gridrow))

            End If
        Next
        If lst.Count = 0 Then lst.Add(GetCurrentEMPInfo)
        Return lst
    End Function
    Private Sub FlexcelOuput(ByVal cmd As String)
        ' The report template is named by the full type name of EMP.
        Dim TemplateName As String = GetType(BO.HR.EMP).ToString
        Me.Cursor = Cursors.WaitCursor
        Dim ls As String = String.Empty
        Dim lsdata As List(Of DataTable) = EMPInfoList.GetMyReportDataset()

        ' "Report" sends the data to DGUI, and "Excel" writes a file, opens it and messages the
        ' user. Other values do nothing. The wait cursor set here is reset by RouteCommand after
        ' this returns.
        If cmd = "Report" Then
            Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = TemplateName, .Data = lsdata})
        ElseIf cmd = "Excel" Then
            ls = BO.FlexelReporter.CreateReport(lsdata, TemplateName)
            Process_Start(ls)
            SendMsg(Helper.SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), TemplateName)
        End If

    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"

                    ' Create opens the dialog on a blank EMP. Amend and Select load the full EMP
                    ' by the current row's EmplCode. All three reload the grid after the dialog.
                    Dialog("EMP", EMP.BlankEMP)
                    RefreshUIPart()
                Case "Amend", "Select"
                    Dim C As EMP = EMP.GetEMP(GetCurrentEMPInfo.EmplCode)
                    Dialog("EMP", C)
                    RefreshUIPart()
                Case "Delete"
                    Dim delconfirmEMPlist As List(Of EMPInfo) = GetSelectedEMPs()
                    ' Nothing is deleted here. The dialog is named by cmd and carries the list,
                    ' which DialogClosed reads back.
                    ConfirmDialog.Confirm1(cmd, delconfirmEMPlist, Me, "Delete {0} selected employees?", delconfirmEMPlist.Count)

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
            ' Any failure, including the stop raised when no row is selected, is reported through
            ' SendMsg.
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub LoadLayout()
        DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
    End Sub
    Private Sub SaveLayout()
        DGVExtension.SaveLayout(GridEX1, IsolatedFileName)
    End Sub
    Private Sub ResetLayout()
        DGVExtension.ResetLayout(GridEX1, IsolatedFileName)
    End Sub


    ''' <summary>
    ''' Respond to the close dialog event and act according to the clicked Button in the closed dialog
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then
            Exit Sub
        End If
        Try
            If TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' The dialog is matched by the Name that Confirm1 received from the "Delete"
                ' command.
                If dlg.Name = "Delete" AndAlso dlg.DialogResult = DialogResult.OK Then
                    Dim obj = dlg.GetAttachedData
                    Me.Cursor = Cursors.WaitCursor
                    ' The attached items are iterated as Object, so EmplCode is read late-bound.
                    For Each d In CType(obj, System.Collections.IEnumerable)
                        EMP.DeleteEMP(d.EmplCode)
                    Next
                    ' The grid is reloaded once, after all deletions.
                    RefreshUIPart()
                    Me.Cursor = Cursors.Arrow
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region
End Class
End Namespace
