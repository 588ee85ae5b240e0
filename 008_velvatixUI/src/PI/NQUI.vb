' Two UI parts for inventory movement inquiry. NQSUI builds a movement query definition and, on
' ExtractData, sends it under the command NQUI, the same value NQUI returns from GetIdValue. NQUI
' fills an IA list from either a query definition (_qd) or a dictionary (_dic), binds it to
' GridEX1 and lays the grid out from the shared GridExCol_NQ table. Its commands work on that
' state: reports and Excel output read _qd, export reads _List, and amend mode applies per-column
' permissions. A split starts in RouteCommand and ends in DialogClosed, with the chosen IA row
' carried on the dialog.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Forms


Namespace PI
Partial Public Class NQSUI
    Inherits velvatix.UI.UIQueryPart
    ''' <summary>
    ''' Failing to build the query is reported through SendMsg rather than thrown, so the part still
    ''' opens with _QD left unset.
    ''' </summary>
    Sub New(ByVal Args As velvatixCmdArgs)
        Me.InitializeComponent()
        Try

            Me._QD = QDFactory.Movement.BuildInventoryInquiry()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

        ' A null Args or an empty ID leaves _selectedID unchanged.
        If Args IsNot Nothing Then
            If Not String.IsNullOrEmpty(Args.ID) Then
                Me._selectedID = Args.ID
            End If
        End If

        ' Assigned after the Try, so the key is set even when building the query failed.
        Me.SecurityKey = "velvatix.BO.PI.IA"
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "IQS"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Inventory Inquiry-Selection")
        End Get
    End Property

    ''' <summary>
    ''' Errors from sending are reported, not rethrown; if the constructor failed, _QD is sent as
    ''' Nothing.
    ''' </summary>
    Protected Overrides Sub ExtractData()
        Try
            Me.SendCmd("NQUI", _QD)
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

End Class


Partial Public Class NQUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Shared column layout used by both the normal and fallback paths in NQUI_Load. Money columns
    ''' use the business value format. Received, Issued, MvmntValue, StdValue and AveValue total
    ''' with Sum, while the unit cost columns use None. Entries set with _hide start hidden, and
    ''' AnalM0 to AnalM9 get the captions M0 to M9.
    ''' </summary>
    Shared GridExCol_NQ As ListViewExtension.GridExCol() = New ListViewExtension.GridExCol() _
     {
            New ListViewExtension.GridExCol("MvmntDate", True) _
           , New ListViewExtension.GridExCol("Location", False) _
           , New ListViewExtension.GridExCol("ItemCode", False) _
           , New ListViewExtension.GridExCol("Descriptn", False) _
           , New ListViewExtension.GridExCol("MvmntType", False) _
           , New ListViewExtension.GridExCol("MvmntRef", False) _
           , New ListViewExtension.GridExCol("MvmntLine", False) _
           , New ListViewExtension.GridExCol("RecptRef", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("AuditDate", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("Received", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.Sum, False) _
           , New ListViewExtension.GridExCol("Issued", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.Sum, False) _
           , New ListViewExtension.GridExCol("Cost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.None, True) _
           , New ListViewExtension.GridExCol("MvmntValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.Sum, True) _
           , New ListViewExtension.GridExCol("StdCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.None, False) With {._hide = True} _
           , New ListViewExtension.GridExCol("StdValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.Sum, False) With {._hide = True} _
           , New ListViewExtension.GridExCol("AveCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.None, False) With {._hide = True} _
           , New ListViewExtension.GridExCol("AveValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, velvatix.UI.AggregateFunction.Sum, False) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDesc1", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDesc2", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDesc3", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDesc4", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDesc5", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDate1", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDate2", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDate3", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDate4", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("MovDate5", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("DocPref1", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("DocPref2", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("DocPref3", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("DocPref4", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("DocPref5", True) With {._hide = True} _
           , New ListViewExtension.GridExCol("Period", False) _
           , New ListViewExtension.GridExCol("AnalM0", "M0", True) _
           , New ListViewExtension.GridExCol("AnalM1", "M1", True) _
           , New ListViewExtension.GridExCol("AnalM2", "M2", True) _
           , New ListViewExtension.GridExCol("AnalM3", "M3", True) _
           , New ListViewExtension.GridExCol("AnalM4", "M4", True) _
           , New ListViewExtension.GridExCol("AnalM5", "M5", True) _
           , New ListViewExtension.GridExCol("AnalM6", "M6", True) _
           , New ListViewExtension.GridExCol("AnalM7", "M7", True) _
           , New ListViewExtension.GridExCol("AnalM8", "M8", True) _
           , New ListViewExtension.GridExCol("AnalM9", "M9", True)
     }

    ''' <summary>
    ''' LoadLayout, SaveLayout and ResetLayout all pass this key, so they act on one stored grid
    ''' layout.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "NQUI"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Inventory Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("IQS", False, Nothing)
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "NQUI"
    End Function


    ''' <summary>
    ''' _qd takes precedence over _dic; with neither set, an empty list is bound so the grid still
    ''' resets.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        If Me._qd IsNot Nothing Then
            Me._List = IAList.GetIAListByQD(Me._qd, Nothing)
        ElseIf Me._dic IsNot Nothing Then
            Me._List = IAList.GetByDic(Me._dic) 'as a query
            ' Deriving _qd from the same dictionary lets later refreshes take the first branch,
            ' and gives Print, Report and Excel a query to work from.
            Me._qd = velvatix.BO.SQLBuilder.QDFactory.Movement.BuildIAByDic(Me._dic)
        Else
            Me._List = IAList.NewIAList()  'Get empty one
        End If

        ' The list is bound before the base reset, so the reset acts on the new data.
        BindBO()
        MyBase.UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Designer mode skips setup. If loading or applying the saved layout throws, the grid is
    ''' rebuilt from global properties and GridExCol_NQ. Errors in that fallback are swallowed so
    ''' the form still loads.
    ''' </summary>
    Private Sub NQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        DGVExtension.HookMovementDGVFormat(Me.GridEX1)
        Try
            Me.ActionBar1.BOFullName = Me.SecurityKey
            Me.LoadLayout()
            GridEX1.DecorateMeWithLayout(GridExCol_NQ)

        Catch ex As Exception
            Try
                Me.GridEX1.SetGridGlobalProperties()
                Me.GridEX1.ArrangeMyColumnsWithLayout(GridExCol_NQ)
                Me.GridEX1.DecorateMeWithLayout(GridExCol_NQ)
            Catch

            End Try

        End Try


        ' Runs on both the saved-layout and fallback paths.
        GridEX1.SetFirstCurrentCell()
        Me._specButtons.btnQuery.Visible = False
    End Sub


    ''' <summary>
    ''' Two tables go to the report: the rows from _qd, named "data", and a parameters table built
    ''' from the same _qd. This needs _qd to be set, as RefreshUIPart does when _qd or _dic is
    ''' present. The report name fills both {0} placeholders in the message.
    ''' </summary>
    Private Sub FlexcelOuput()
        ' 1. Gather Data
        Me.Cursor = Cursors.WaitCursor

        Dim report_name = "InventoryInquiry"
        Dim dt As DataTable
        Dim tables As New List(Of DataTable)

        dt = FlexelReporter.QD2Datatable(_qd)
        dt.TableName = "data"
        tables.Add(dt)

        tables.Add(FlexelReporter.QD2Parameters(_qd))
        Dim ret = FlexelReporter.CreateReport(tables, report_name, Nothing)
        Process_Start(ret)
        Me.SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), report_name)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A handled command leaves through Exit Try and skips MyBase.RouteCommand; unmatched commands
    ''' fall through to the base. The cursor is set back to Arrow on both the normal and the
    ''' exception path.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try
            Select Case cmd
                Case "Print", "Report"
                    Me.SendCmd("DGUI", _qd.Clone)
                    Exit Try
                Case "Select"
                    Me.GridEX1.ShowSelectColumn()
                    Exit Try
                Case "Split"
                    ' Without a current row or its data row, the command does nothing. A data row
                    ' that is not an IA fails the cast and is reported by the Catch. The dialog
                    ' starts at the absolute quantity (for example, -5 shows 5), and the row rides
                    ' on _attachedData for DialogClosed.
                    If Me.GridEX1.CurrentRow Is Nothing Then Exit Try
                    If Me.GridEX1.CurrentRow.DataRow Is Nothing Then Exit Try
                    Dim col = DirectCast(Me.GridEX1.CurrentRow.DataRow, IA)
                    Using dlg As New InputDlg
                        dlg.Name = cmd
                        dlg.InputLabel.Text = SatResourceProxy.ResStr("Enter spliting quantity")
                        dlg.InputTextBox.Text = Math.Abs(col.Quantity)
                        dlg._attachedData = col
                        AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                        dlg.ShowDialog()
                    End Using
                    Exit Try

                Case "Excel"
                    Me.FlexcelOuput()
                    Exit Try
                ' Amend switches the grid to amend mode before applying permissions, so the column
                ' states set there take effect last. AmendAllocation only changes the stage.
                Case "Amend"
                    Me._uiStage = PartStages.Amend
                    Me.GridEX1.UISheetDGV_Amend
                    Me.ApplyIQAmendingPermission()
                    Exit Try
                Case "AmendAllocation"
                    Me._uiStage = PartStages.Amend
                    Exit Try
                Case "TransferOut"
                    ' The name is MovementData_ plus the current timestamp, under the user folder.
                    ' Export's return value is reported as the count together with the path before
                    ' the download starts.
                    Dim FName As String = String.Format("MovementData_{0}", Now.ToDateTimeString)
                    FName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, FName)
                    If String.IsNullOrEmpty(FName) Then Exit Try
                    Dim cnt = DirectCast(Me._List, IAList).Export(FName)
                    Me.SendMsg(SatResourceProxy.ResStr("Result_Transfer_Out"), cnt, FName)
                    DownloadGateway.Start(FName, Me)
                    Exit Try
                Case "cmnSaveLayout"
                    Me.SaveLayout()
                    Exit Try

                Case "cmnResetLayout"
                    Me.ResetLayout()
                    Exit Try
            End Select

            MyBase.RouteCommand(cmd)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Me.SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each permission pair either makes its columns editable or read-only. Any exception stops the
    ''' remaining steps and is reported.
    ''' </summary>
    Private Sub ApplyIQAmendingPermission()
        Try
            If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendAuditDate") Then
                Me.GridEX1.MakeColumnEditable("AuditDate")
            Else
                Me.GridEX1.MakeColumnReadOnly("AuditDate")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendRecptRef") Then
                Me.GridEX1.MakeColumnEditable("RecptRef")
            Else
                Me.GridEX1.MakeColumnReadOnly("RecptRef")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendSTD") Then
                Me.GridEX1.MakeColumnEditable("StdCost")
                Me.GridEX1.MakeColumnEditable("StdValue")
            Else
                Me.GridEX1.MakeColumnReadOnly("StdCost")
                Me.GridEX1.MakeColumnReadOnly("StdValue")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendLAT") Then
                Me.GridEX1.MakeColumnEditable("LatCost")
                Me.GridEX1.MakeColumnEditable("LatValue")
            Else
                Me.GridEX1.MakeColumnReadOnly("LatCost")
                Me.GridEX1.MakeColumnReadOnly("LatValue")
            End If

            If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendAVE") Then
                Me.GridEX1.MakeColumnEditable("AveCost")
                Me.GridEX1.MakeColumnEditable("AveValue")
            Else
                Me.GridEX1.MakeColumnReadOnly("AveCost")
                Me.GridEX1.MakeColumnReadOnly("AveValue")
            End If

            ' Analysis columns are only ever made read-only here; for example, i = 3 checks the
            ' key ending AmendM3 and locks AnalM3 when it is denied. Granted columns keep whatever
            ' state amend mode gave them.
            For i = 0 To 9
                If Not UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendM" & i) Then
                    Me.GridEX1.MakeColumnReadOnly("AnalM" & i)
                End If
            Next

            ' Applied after all the permission checks, so these key columns stay read-only
            ' whatever the user is granted.
            Me.GridEX1.MakeColumnReadOnly("ItemCode")
            Me.GridEX1.MakeColumnReadOnly("Location")
            Me.GridEX1.MakeColumnReadOnly("Quantity")
            Me.GridEX1.MakeColumnReadOnly("Period")
            Me.GridEX1.MakeColumnReadOnly("MvmntDate")

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    Private Sub LoadLayout()
        Me.GridEX1.LoadLayout(Me.IsolatedFileName)
    End Sub

    Private Sub SaveLayout()
        Me.GridEX1.SaveLayout(Me.IsolatedFileName)
    End Sub

    Private Sub ResetLayout()
        Me.GridEX1.ResetLayout(Me.IsolatedFileName)
    End Sub

    ''' <summary>
    ''' A null sender is ignored. Only an InputDlg named Split is handled here; every other dialog,
    ''' or sender that is not an InputDlg, goes to the base.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is InputDlg Then
                Dim dlg = DirectCast(Sender, InputDlg)
                Select Case dlg.Name
                    Case "Split"
                        ' When Split is cancelled, the inner If is skipped and Exit Sub after the
                        ' Select runs, so the base handler is not called.
                        If dlg.DialogResult = DialogResult.OK Then
                            Dim QtySplit As Decimal
                            ' Text that is not a number, such as "abc", is ignored without a
                            ' message. Valid input such as "2.5" splits the attached IA by that
                            ' amount, and the grid is then updated.
                            If Decimal.TryParse(dlg.InputTextBox.Text, QtySplit) Then
                                Dim mvmnt As IA = dlg._attachedData
                                mvmnt.Split(QtySplit)
                                Me.GridEX1.Update()
                            End If
                            Exit Sub

                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)

                End Select
                Exit Sub
            Else
                MyBase.DialogClosed(Sender, e)
                Exit Sub
            End If

        Catch ex As Exception
            Me.SendMsg(ex)

        End Try
    End Sub
End Class
End Namespace
