' Provides two inventory-movement inquiry screens. NQSUI builds a movement query with
' QDFactory.Movement.BuildInventoryInquiry and, when its data is extracted, sends that query with
' the "NQUI" command. NQUI takes a query from Args.BO, or else works from _dic, loads the list in
' RefreshUIPart and binds it to GridEX1. On Load it lays out the grid from a saved layout keyed by
' IsolatedFileName, or from the static column table GridExCol_NQ. RouteCommand handles action-bar
' commands such as print, Excel report, export and amend mode with permission-based column
' editing, and it splits a row through an input dialog that DialogClosed completes. Both screens
' use the security key "velvatix.BO.PI.IA".
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms

Namespace PI
Public Class NQSUI
    ''' <summary>
    ''' Create a system pre-defined query.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal Args As velvatixCmdArgs)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            ' If the factory throws, the error is reported and the constructor still finishes, so
            ' the screen opens with _QD unchanged.
            _QD = BO.SQLBuilder.QDFactory.Movement.BuildInventoryInquiry
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' An ID is kept only when Args exists and the ID is non-empty; otherwise _selectedID keeps
        ' its default value.
        If Args IsNot Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
            _selectedID = Args.ID
        End If

        ' setup permission key
        Me.SecurityKey = "velvatix.BO.PI.IA"
    End Sub
    ''' <summary>
    ''' Return the ID of this NQS. To comply interface of velvatix.Helper.IPermission.GetIdValue()
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetIdValue() As Object
        ' Identifier for the permission interface; the result screen returns "NQUI" instead.
        Return "IQS"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Inventory Inquiry-Selection")
        End Get
    End Property

    Protected Overrides Sub ExtractData()
        Try
            ' Passes the query built in the constructor to the "NQUI" command, which NQUI's
            ' constructor receives through Args.BO.
            Me.SendCmd("NQUI", _QD)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class

Public Class NQUI

    ''' <summary>
    ''' Shows the movements of the query the selection screen hands on; without one, those of the
    ''' values the caller passes (the factory puts them in _dic).
    ''' </summary>
    Public Sub New(ByVal Args As velvatixCmdArgs)
        InitializeComponent()
        ' Args is stored for the rest of the screen's life, and only a QD-typed Args.BO is taken
        ' as the query.
        _args = Args
        SecurityKey = "velvatix.BO.PI.IA"
        ' TryCast gives Nothing when Args.BO is missing or is not a QD, so RefreshUIPart then
        ' falls back to _dic or to an empty list.
        If Args IsNot Nothing Then _qd = TryCast(Args.BO, BO.SQLBuilder.QD)
    End Sub

    ''' <summary>
    ''' Shared table, so it is built once per application domain and FormatStr_BusinessValue is read
    ''' once at type initialisation. The fallback layout path applies it to GridEX1 in this order,
    ''' and DecorateMeWithLayout runs on both paths. Entries with _hide set start hidden. Received,
    ''' Issued, MvmntValue, StdValue and AveValue carry a Sum aggregate, while the per-unit Cost,
    ''' StdCost and AveCost use None.
    ''' </summary>
    Public Shared GridExCol_NQ() As GridExCol = {
            New GridExCol("MvmntDate", True),
            New GridExCol("Location", False),
            New GridExCol("ItemCode", False),
            New GridExCol("Descriptn", False),
            New GridExCol("MvmntType", False),
            New GridExCol("MvmntRef", False),
            New GridExCol("MvmntLine", False),
            New GridExCol("RecptRef", True) With {._hide = True},
            New GridExCol("AuditDate", True) With {._hide = True},
            New GridExCol("Received", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
            New GridExCol("Issued", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
            New GridExCol("Cost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, True),
            New GridExCol("MvmntValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, True),
            New GridExCol("StdCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True},
            New GridExCol("StdValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True},
            New GridExCol("AveCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True},
            New GridExCol("AveValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True},
            New GridExCol("MovDesc1", True) With {._hide = True},
            New GridExCol("MovDesc2", True) With {._hide = True},
            New GridExCol("MovDesc3", True) With {._hide = True},
            New GridExCol("MovDesc4", True) With {._hide = True},
            New GridExCol("MovDesc5", True) With {._hide = True},
            New GridExCol("MovDate1", True) With {._hide = True},
            New GridExCol("MovDate2", True) With {._hide = True},
            New GridExCol("MovDate3", True) With {._hide = True},
            New GridExCol("MovDate4", True) With {._hide = True},
            New GridExCol("MovDate5", True) With {._hide = True},
            New GridExCol("DocPref1", True) With {._hide = True},
            New GridExCol("DocPref2", True) With {._hide = True},
            New GridExCol("DocPref3", True) With {._hide = True},
            New GridExCol("DocPref4", True) With {._hide = True},
            New GridExCol("DocPref5", True) With {._hide = True},
            New GridExCol("Period", False),
            New GridExCol("AnalM0", "M0", True),
            New GridExCol("AnalM1", "M1", True),
            New GridExCol("AnalM2", "M2", True),
            New GridExCol("AnalM3", "M3", True),
            New GridExCol("AnalM4", "M4", True),
            New GridExCol("AnalM5", "M5", True),
            New GridExCol("AnalM6", "M6", True),
            New GridExCol("AnalM7", "M7", True),
            New GridExCol("AnalM8", "M8", True),
            New GridExCol("AnalM9", "M9", True)
    }
 
    ''' <summary>
    ''' Key under which LoadLayout, SaveLayout and ResetLayout store the grid layout; changing it
    ''' means layouts saved under the old name are no longer found.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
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

    ''' <summary>
    ''' Return the ID of this NQS. To comply interface of velvatix.Helper.IPermission.GetIdValue()
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetIdValue() As Object
        Return "NQUI"
    End Function

    ''' <summary>
    ''' A query has priority over _dic. Opened from NQSUI, _qd is set and the list comes from
    ''' GetIAListByQD. Opened with only _dic, the list comes from the dictionary, and a query is
    ''' built from the same dictionary so that Print, Report and Excel later have a _qd to use. With
    ''' neither, an empty list is bound.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        If _qd IsNot Nothing Then
            _List = BO.PI.IAList.GetIAListByQD(_qd, Nothing)
        ElseIf _dic IsNot Nothing Then
            _List = BO.PI.IAList.GetByDic(_dic)
            _qd = BO.SQLBuilder.QDFactory.Movement.BuildIAByDic(_dic)
        Else
            _List = BO.PI.IAList.NewIAList()
        End If
        ' Binding happens before UIReset, so the reset acts on the newly loaded list.
        BindBO()

        Me.UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub NQUI_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' In the designer, none of the grid hooks or layout work below is run.
        If Me.DesignMode Then Exit Sub

        ' Outside the Try, so the movement formatting hook is attached whether the saved layout
        ' loads or the fallback is used.
        DGVExtension.HookMovementDGVFormat(Me.GridEX1)

        Try
            Me.ActionBar1.BOFullName = SecurityKey

            LoadLayout()

            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_NQ)
        Catch ex As Exception
            ' Fallback when the saved layout fails: apply global grid properties, arrange columns
            ' by GridExCol_NQ, then decorate. Errors here are swallowed so the screen still opens.
            Try
                ' 2. apply global format
                DGVExtension.SetGridGlobalProperties(Me.GridEX1)

                ' 3. arrange columns
                DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, GridExCol_NQ)

                DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_NQ)
            Catch ex2 As Exception
                ' donothing
            End Try
        End Try

        ' Runs after either layout path, so the first current cell is chosen from the final column
        ' arrangement.
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        ' The query button is hidden on this screen; its query arrives at construction or is built
        ' in RefreshUIPart.
        _specButtons.btnQuery.Visible = False
    End Sub

    Private Sub FlexcelOuput()
        Me.Cursor = Cursors.WaitCursor
        Dim rptName As String = "InventoryInquiry"

        Dim lst As New List(Of DataTable)
        Dim queryDt As DataTable
        ' The report receives two tables in this order: the query data named "data", then the
        ' parameters of the same _qd. CreateReport returns the file path that Process_Start then
        ' opens, and {0} in the message is filled with rptName.
        queryDt = FlexelReporter.QD2Datatable(Me._qd)
        queryDt.TableName = "data"
        lst.Add(queryDt)
        lst.Add(FlexelReporter.QD2Parameters(Me._qd))

        Dim f As String = FlexelReporter.CreateReport(lst, rptName, Nothing)
        Process_Start(f)
        Me.SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rptName)
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Print", "Report"
                    ' Print and Report both send a clone of _qd to "DGUI" rather than this
                    ' screen's own instance.
                    Me.SendCmd("DGUI", Me._qd.Clone())
                Case "Select"
                    DGVExtension.ShowSelectColumn(Me.GridEX1)
                Case "Split"
                    ' Nothing happens when there is no current row or the row has no bound data
                    ' object.
                    If Me.GridEX1.CurrentRow Is Nothing OrElse DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then Exit Select
                    Dim IA As BO.PI.IA = DGVExtension.DataRow(Me.GridEX1.CurrentRow)

                    Using dlg As New InputDlg()
                        dlg.Name = cmd
                        dlg.InputLabel.Text = SatResourceProxy.ResStr("Enter spliting quantity")
                        ' Prefills the absolute quantity; for example, a row with quantity -5
                        ' shows 5.
                        dlg.InputTextBox.Text = Math.Abs(IA.Quantity)
                        ' Name = cmd makes DialogClosed take its "Split" branch, and the attached
                        ' row is the object that gets split there.
                        dlg._attachedData = IA

                        ' The handler is attached before ShowDialog so that the close of this
                        ' dialog reaches DialogClosed.
                        AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                        dlg.ShowDialog()
                    End Using

                Case "Excel"
                    FlexcelOuput()
                Case "Amend"
                    ' The grid is first put into amend mode, and then ApplyIQAmendingPermission
                    ' narrows editing column by column; reversing the order would let the amend
                    ' setup override the permission choices.
                    Me._uiStage = PartStages.Amend
                    DGVExtension.UISheetDGV_Amend(Me.GridEX1)
                    ApplyIQAmendingPermission()
                Case "AmendAllocation"
                    ' Only changes the stage; the grid's editability is left as it is.
                    Me._uiStage = PartStages.Amend
                Case "TransferOut"
                    Dim path As String
                    ' The file name carries the current timestamp and sits in the user's folder.
                    ' Export returns the number of rows written for the message, and
                    ' DownloadGateway.Start then serves the file.
                    path = String.Format("MovementData_{0}", Now.ToDateTimeString)
                    path = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, path)
                    If String.IsNullOrEmpty(path) Then Exit Select
                    Dim Count As Integer
                    Count = CType(_List, BO.PI.IAList).Export(path)
                    SendMsg(SatResourceProxy.ResStr("Result_Transfer_Out"), Count, path)
                    DownloadGateway.Start(path, Me)
                Case "cmnSaveLayout"
                    SaveLayout()
                Case "cmnResetLayout"
                    ResetLayout()

                ' Commands not handled here go to the base class.
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' The cursor is reset on both the error and success paths, since the try block may
            ' leave it set to wait.
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Apply amending permission to GridEX1
    ''' </summary>
    Private Sub ApplyIQAmendingPermission()
        Try
            ' Each column group is switched by its own permission key, "velvatix.BO.PI.IA." plus a
            ' suffix, and becomes editable or read-only accordingly.
            If Permission.isPermited("velvatix.BO.PI.IA.AmendAuditDate") Then
                DGVExtension.MakeColumnEditable(Me.GridEX1, "AuditDate")
            Else
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "AuditDate")
            End If

            If Permission.isPermited("velvatix.BO.PI.IA.AmendRecptRef") Then
                DGVExtension.MakeColumnEditable(Me.GridEX1, "RecptRef")
            Else
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "RecptRef")
            End If

            If Permission.isPermited("velvatix.BO.PI.IA.AmendSTD") Then
                DGVExtension.MakeColumnEditable(Me.GridEX1, "StdCost")
                DGVExtension.MakeColumnEditable(Me.GridEX1, "StdValue")
            Else
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "StdCost")
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "StdValue")
            End If

            If Permission.isPermited("velvatix.BO.PI.IA.AmendLAT") Then
                DGVExtension.MakeColumnEditable(Me.GridEX1, "LatCost")
                DGVExtension.MakeColumnEditable(Me.GridEX1, "LatValue")
            Else
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "LatCost")
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "LatValue")
            End If

            If Permission.isPermited("velvatix.BO.PI.IA.AmendAVE") Then
                DGVExtension.MakeColumnEditable(Me.GridEX1, "AveCost")
                DGVExtension.MakeColumnEditable(Me.GridEX1, "AveValue")
            Else
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "AveCost")
                DGVExtension.MakeColumnReadOnly(Me.GridEX1, "AveValue")
            End If

            ' Analysis columns are only ever made read-only here. For example, i = 3 checks
            ' "velvatix.BO.PI.IA.AmendM3" and locks "AnalM3" when that permission is missing; a
            ' granted column keeps whatever editability the amend setup gave it.
            For i As Integer = 0 To 9
                If Not Permission.isPermited("velvatix.BO.PI.IA.AmendM" & i) Then
                    DGVExtension.MakeColumnReadOnly(Me.GridEX1, "AnalM" & i)
                End If
            Next

            ' fixed readonly columns
            DGVExtension.MakeColumnReadOnly(Me.GridEX1, "ItemCode")
            ' These locks come after every permission check, so no permission can leave these
            ' columns editable.
            DGVExtension.MakeColumnReadOnly(Me.GridEX1, "Location")
            DGVExtension.MakeColumnReadOnly(Me.GridEX1, "Quantity")
            DGVExtension.MakeColumnReadOnly(Me.GridEX1, "Period")
            DGVExtension.MakeColumnReadOnly(Me.GridEX1, "MvmntDate")
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Private Sub LoadLayout()
        DGVExtension.LoadLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

    Private Sub SaveLayout()
        DGVExtension.SaveLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

    Private Sub ResetLayout()
        DGVExtension.ResetLayout(Me.GridEX1, Me.IsolatedFileName)
    End Sub

    ''' <summary>
    ''' Handle situation when a dialog is closed.
    ''' </summary>
    ''' <param name="Sender">Dialog to be closed</param>
    ''' <param name="e"></param>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        ' A Nothing sender is ignored without calling the base handler.
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is InputDlg Then
                Dim dlg As InputDlg
                dlg = CType(Sender, InputDlg)
                ' The dialog's Name, set from the command in RouteCommand, selects the branch.
                Select Case dlg.Name
                    Case "Split"
                        If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim Qty As Decimal
                            ' The split runs only on OK with text that parses as a decimal; for
                            ' example, "2.5" calls Split(2.5) on the attached row and then updates
                            ' the grid. Cancel or unparseable text leaves the row unchanged with
                            ' no message.
                            If Decimal.TryParse(dlg.InputTextBox.Text, Qty) = True Then
                                Dim IA As BO.PI.IA
                                IA = dlg._attachedData
                                IA.Split(Qty)
                                GridEX1.Update()
                            End If
                        End If

                    Case Else
                        ' InputDlg instances with other names, like all other dialogs, fall
                        ' through to the base handler.
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                ' to call default dialogclosed
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub 'DialogClosed

End Class
End Namespace
