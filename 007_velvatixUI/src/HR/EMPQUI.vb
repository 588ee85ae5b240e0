' Employee list screen built around the grid GridEX1. On load it restores a saved grid layout, or
' falls back to arranging the default columns. RefreshUIPart picks the data source from the held
' query or filter and rebinds the grid. RouteCommand turns toolbar commands into dialogs, a delete
' confirmation, report or Excel output, and layout saving. Deletion finishes in DialogClosed once
' the confirmation returns OK.
#Region " Imports  "
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Common.Resources
#End Region

Namespace HR
Partial Public Class EMPQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Shared by every instance of the screen. Both load paths use this column set, so a column
    ''' added here is arranged and decorated on either path.
    ''' </summary>
    Private Shared GridExCol_EMPQ As GridExCol() = {New GridExCol("EmplCode", False), _
                                                    New GridExCol("FirstName", False), _
                                                    New GridExCol("MidName", False), _
                                                    New GridExCol("LastName", False), _
                                                    New GridExCol("Gender", False), _
                                                    New GridExCol("Dob", False), _
                                                    New GridExCol("CellPhone", False), _
                                                    New GridExCol("Email", False), _
                                                    New GridExCol("AnalE0", False), _
                                                    New GridExCol("AnalE1", False), _
                                                    New GridExCol("AnalE2", False), _
                                                    New GridExCol("AnalE3", False), _
                                                    New GridExCol("AnalE4", False), _
                                                    New GridExCol("AnalE5", False), _
                                                    New GridExCol("AnalE6", False), _
                                                    New GridExCol("AnalE7", False), _
                                                    New GridExCol("AnalE8", False), _
                                                    New GridExCol("AnalE9", False), _
                                                    New GridExCol("EmergencyContact", False)}

#Region " Properties "
    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatix.UI.velvatixRes.ResImg("EMP")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Employees List")
        End Get
    End Property
#End Region

#Region " Method "
    Public Overrides Function GetIdValue() As Object
        Return "EMPQUI"
    End Function
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' Load, save and reset all go through this name, so a saved layout is only restored
            ' for a screen that resolves to the same name.
            Return StrUtilities.Nz(_layout, "EMP_Grid")
        End Get
    End Property
#End Region

#Region " Form Methods "
    ''' <summary>The layout the grid is kept under; the screen's own where none is named.</summary>
    Private _layout As String

    ''' <summary>
    ''' Lists the employees of the query the arguments hand over, else those their related data
    ''' filters (see RefreshUIPart).
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' Only a query definition is kept. Any other business object in the arguments is ignored,
        ' which leaves the refresh to use the filter dictionary or the full list.
        If args IsNot Nothing AndAlso TypeOf args.BO Is BO.SQLBuilder.QD Then _qd = args.BO
    End Sub

    Private Sub EMPQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restoring the saved layout or decorating it may throw. When it does, the catch below
        ' builds the default arrangement instead.
        Try
            LoadLayout()
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_EMPQ)
        Catch ex As Exception
            ' Fallback order: global grid properties, column arrangement, localization, then
            ' decoration. Failures are only logged, so the screen still opens.
            Try
                SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_EMPQ)
                Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_EMPQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try

        ' These steps run after either path, so captions and the first current cell are set even
        ' when the fallback failed.
        DGVExtension.DecorateColumnCaption(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        _specButtons.btnQuery.Visible = False
    End Sub
    Public Overrides Sub RefreshUIPart()
        Cursor = Cursors.WaitCursor
        ' The cache is cleared so that a refresh after create, amend or delete reloads the data.
        BO.HR.EMPInfoList.InvalidateCache()

        ' The held query has precedence, with the filter dictionary merged into it. If only a
        ' dictionary exists, a query is built from it and stored in _qd, so every later refresh
        ' takes this first branch.
        If _qd IsNot Nothing Then
            _qd.AddFilterDictionary(_dic)
            _List = BO.HR.EMPInfoList.GetEMPInfoListByQD(_qd).Add_E_Code_Descriptions
        ElseIf _dic IsNot Nothing Then
            _qd = BO.SQLBuilder.QDFactory.BuildEmplQD(_dic)
            _List = BO.HR.EMPInfoList.GetEMPInfoListByQD(_qd).Add_E_Code_Descriptions

        Else
            ' With neither a query nor a filter, the full employee list is loaded.
            _List = BO.HR.EMPInfoList.GetEMPInfoList.Add_E_Code_Descriptions
        End If
        BindBO()
        Me.UIReset()
        DGVExtension.ShowSelectColumn(GridEX1)
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Callers such as Amend use the result's EmplCode directly. When no row is current or the row
    ''' has no bound object, BusinessRuleStop is called instead.
    ''' </summary>
    Private Function GetCurrentEMPInfo() As BO.HR.EMPInfo
        If GridEX1.CurrentRow IsNot Nothing Then
            If DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
                Return DGVExtension.DataRow(GridEX1.CurrentRow)
            End If
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Checked rows win, and only bound EMPInfo objects are kept. With 3 rows checked the list
    ''' holds 3. With none checked it holds just the current row, so Delete then acts on that one
    ''' employee.
    ''' </summary>
    Private Function GetSelectedEMPs() As List(Of BO.HR.EMPInfo)
        Dim lst As New List(Of BO.HR.EMPInfo)
        For Each row As DataGridViewRow In GridEX1.GetCheckedRows
            If row IsNot Nothing Then
                If DGVExtension.DataRow(row) IsNot Nothing Then
                    If TypeOf (DGVExtension.DataRow(row)) Is BO.HR.EMPInfo Then
                        lst.Add(DGVExtension.DataRow(row))
                    End If
                End If
            End If
        Next
        If lst.Count = 0 Then
            lst.Add(GetCurrentEMPInfo)
        End If

        Return lst
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)
        ' The full type name of EMP serves as the report code and as the file name shown in the
        ' Excel message.
        Dim rdCode As String = GetType(BO.HR.EMP).ToString
        Cursor = Cursors.WaitCursor
        ' The data comes from GetMyReportDataset, not from the rows currently shown in the grid.
        Dim ds As List(Of System.Data.DataTable) = BO.HR.EMPInfoList.GetMyReportDataset
        ' Print and Report both send the bag to the "DGUI" target. RouteCommand forwards only
        ' Report and Excel here.
        If cmd = "Print" OrElse cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = rdCode, .Data = ds})
        ElseIf cmd = "Excel" Then

            Dim strResultFileName As String = BO.FlexelReporter.CreateReport(ds, rdCode)

            Process_Start(strResultFileName)

            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), {rdCode})

        End If

    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        ' The cursor is reset before and after the command. Any exception from a command becomes a
        ' message instead of escaping.
        Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    Dialog("EMP", BO.HR.EMP.BlankEMP)
                    RefreshUIPart()
                Case "Amend", "Select"
                    ' The full EMP record is reloaded by the current row's code before editing.
                    Dim emp As BO.HR.EMP = BO.HR.EMP.GetEMP(GetCurrentEMPInfo.EmplCode)

                    Dialog("EMP", emp)
                    RefreshUIPart()
                Case "Delete"
                    Dim lst As List(Of BO.HR.EMPInfo) = GetSelectedEMPs()
                    ' Deletion is two-step. The confirmation is named after cmd ("Delete") and
                    ' carries the list, and DialogClosed performs the deletes only when that name
                    ' returns OK.
                    ConfirmDialog.Confirm1(cmd, lst, Me, "Delete {0} selected employees?", {lst.Count})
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
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Load, save and reset all share IsolatedFileName, so they act on the same stored layout.
    ''' </summary>
    Private Sub LoadLayout()
        DGVExtension.LoadLayout(Me.GridEX1, IsolatedFileName)
    End Sub
    Private Sub SaveLayout()
        DGVExtension.SaveLayout(Me.GridEX1, IsolatedFileName)
    End Sub
    Private Sub ResetLayout()
        DGVExtension.ResetLayout(Me.GridEX1, IsolatedFileName)
    End Sub


    ''' <summary>
    ''' Only an OK from the "Delete" confirmation is handled here; everything else goes to the base
    ''' class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ConfirmDialog Then
                Dim cd As ConfirmDialog = Sender
                If cd.Name = "Delete" AndAlso cd.DialogResult = DialogResult.OK Then
                    Dim myData As Object = cd.GetAttachedData
                    Cursor = Cursors.WaitCursor
                    ' The attached data is late-bound and each employee is deleted by EmplCode in
                    ' turn. If one delete throws, the earlier ones stay deleted, the refresh is
                    ' skipped, and the error is shown.
                    For Each item In myData
                        BO.HR.EMP.DeleteEMP(item.EmplCode)
                    Next
                    RefreshUIPart()
                    Cursor = Cursors.Arrow
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
    End Sub

#End Region


End Class
End Namespace
