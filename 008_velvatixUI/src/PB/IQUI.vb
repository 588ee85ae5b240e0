' Shows the stock movements of one item in a grid, with totals on the received, issued and value
' columns. RefreshUIPart loads the movement list for the current item code through a query
' definition that is built only when none exists yet, then rebinds and resets the view. Load wires
' the action bar and grid layout, falling back to the static column table when a saved layout
' cannot be loaded. DialogClosed carries the follow-up steps: picking an item rebuilds the query
' and refreshes, picking a template produces output, a Split input splits one movement, and
' confirming ItemAllocation saves the list and reloads.
Imports System.IO
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.PI
Imports velvatix.BO.LA
Imports velvatix.BO.CN.LT
Imports velvatix.BO.CN.PO
Imports velvatix.UsrMan
Imports DevExpress.Data

Namespace PB

    Partial Public Class IQUI
        Inherits UISheetDGV

        ''' <summary>
        ''' Static column table used by Load, both to arrange columns when no saved layout loads and
        ''' to decorate the grid afterwards. Quantity and value columns (Received, Issued,
        ''' MvmntValue, StdValue, AveValue) use Sum so the grid shows totals. Per-unit costs (Cost,
        ''' StdCost, AveCost) use None, because adding unit prices across rows gives no useful
        ''' figure. Entries set with _hide start hidden. AnalM0 to AnalM9 carry the captions M0 to
        ''' M9, the same codes DesignQuery checks.
        ''' </summary>
        Private Shared GridExCol_IQ As ListViewExtension.GridExCol() = {
            New ListViewExtension.GridExCol("MvmntRef", False),
            New ListViewExtension.GridExCol("MvmntLine", False),
            New ListViewExtension.GridExCol("Location", False),
            New ListViewExtension.GridExCol("MvmntDate", False),
            New ListViewExtension.GridExCol("RecptRef", True) With {._hide = True},
            New ListViewExtension.GridExCol("AuditDate", True) With {._hide = True},
            New ListViewExtension.GridExCol("Received", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
            New ListViewExtension.GridExCol("Issued", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
            New ListViewExtension.GridExCol("Cost", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, True),
            New ListViewExtension.GridExCol("MvmntValue", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, True),
            New ListViewExtension.GridExCol("StdCost", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True},
            New ListViewExtension.GridExCol("StdValue", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True},
            New ListViewExtension.GridExCol("AveCost", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True},
            New ListViewExtension.GridExCol("AveValue", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True},
            New ListViewExtension.GridExCol("MovDesc1", True) With {._hide = True},
            New ListViewExtension.GridExCol("MovDesc2", True) With {._hide = True},
            New ListViewExtension.GridExCol("MovDesc3", True) With {._hide = True},
            New ListViewExtension.GridExCol("MovDesc4", True) With {._hide = True},
            New ListViewExtension.GridExCol("MovDesc5", True) With {._hide = True},
            New ListViewExtension.GridExCol("Period", False),
            New ListViewExtension.GridExCol("AnalM0", "M0", True),
            New ListViewExtension.GridExCol("AnalM1", "M1", True),
            New ListViewExtension.GridExCol("AnalM2", "M2", True),
            New ListViewExtension.GridExCol("AnalM3", "M3", True),
            New ListViewExtension.GridExCol("AnalM4", "M4", True),
            New ListViewExtension.GridExCol("AnalM5", "M5", True),
            New ListViewExtension.GridExCol("AnalM6", "M6", True),
            New ListViewExtension.GridExCol("AnalM7", "M7", True),
            New ListViewExtension.GridExCol("AnalM8", "M8", True),
            New ListViewExtension.GridExCol("AnalM9", "M9", True)
        }

        Public Overrides Function GetIdValue() As Object
            Return "IQUI"
        End Function

        Public Overrides ReadOnly Property PartTitle As String
            Get
                Return SatResourceProxy.ResStr("Item Inquiry")
            End Get
        End Property

        Public Overrides ReadOnly Property Image As ResourceHandle
            Get
                Return velvatixRes.ResImg("IQ", False, Nothing)
            End Get
        End Property

        Public Overrides ReadOnly Property ExtendedDescriptn As String
            Get
                ' With item code A100 and description Bolt, this gives "<Item Code label>:
                ' A100-Bolt".
                Return String.Format("{0}: {1}-{2}", SatResourceProxy.ResStr("Item Code"), _itemCode, velvatix.BO.PB.IRInfoList.GetDescription(_itemCode))
            End Get
        End Property

        ''' <summary>
        ''' Name under which Load reads the saved grid layout; it matches the value GetIdValue
        ''' returns.
        ''' </summary>
        Public Overrides ReadOnly Property IsolatedFileName As String
            Get
                Return "IQUI"
            End Get

        End Property

        Public Overrides Sub RefreshUIPart()
            Me.Cursor = Cursors.WaitCursor

            ' This marker value does not load any data; it routes to the Query command so the user
            ' can choose an item first.
            If _itemCode = "_#ITM#_" Then
                RouteCommand("Query")
            Else
                If Not String.IsNullOrEmpty(_itemCode) Then
                    ' The query is built only once per item, so filters added by DesignQuery
                    ' survive later refreshes. DialogClosed replaces it explicitly when the item
                    ' changes.
                    If _qd Is Nothing Then _qd = QDFactory.Movement.BuildIAByItem(_itemCode)
                    _List = IAList.GetIAListByQD(_qd, _dic)
                Else
                    ' With no item code, an empty list is bound so the grid shows no rows rather
                    ' than stale data.
                    _List = IAList.NewIAList()
                End If
            End If
            ' Binding and reset run on all three paths, including after the Query command was
            ' routed.
            BindBO()
            UIReset()
            Me.Cursor = Cursors.Arrow
        End Sub

        Private Sub IQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' Skips runtime setup while the form is hosted in the designer.
            If Me.DesignMode Then Exit Sub

            GridEX1.HookMovementDGVFormat()

            ' Any failure in the action bar setup or in LoadLayout falls back to global grid
            ' properties and the static column arrangement. A failure of that fallback is
            ' swallowed, so Load still goes on to decorate the grid.
            Try
                ActionBar1.BOFullName = Me.SecurityKey()
                ActionBar1.AddCommand("ItemAllocation")
                ActionBar1.MakeupMyButtons()
                GridEX1.LoadLayout(IsolatedFileName)
            Catch ex As Exception
                Try
                    GridEX1.SetGridGlobalProperties()
                    GridEX1.ArrangeMyColumnsWithLayout(GridExCol_IQ)
                Catch ex1 As Exception

                End Try

            End Try

            ' Runs after either path, so the static column table is applied whether or not a saved
            ' layout was loaded.
            GridEX1.DecorateMeWithLayout(GridExCol_IQ)
            GridEX1.SetFirstCurrentCell()

            ' The query button is made visible so the user can choose which item to inquire on.
            _specButtons.btnQuery.Visible = True
        End Sub

        Protected Overrides Sub DesignQuery()
            ' Filters are added only while the query holds exactly one fixed filter. Once the
            ' first run has added the period and date filters, the count exceeds one, so a
            ' repeated call adds nothing twice. For example, with M0 and M3 defined, the query
            ' ends with 5 filters: the fixed one, period, date, M0 and M3.
            If _qd IsNot Nothing AndAlso _qd.Filters.Count = 1 AndAlso _qd.Filters(0)._IsFixFilter Then
                _qd.AddFilter("_ME\PERIOD", "SPN", "<ALL>", "")
                _qd.AddFilter("_ME\MVMNT_DATE", "SDN", "<ALL>", "")

                ' An analysis filter is added only for codes that NDInfoList contains. It is
                ' labelled with that code's description and starts at <ALL>, so adding it does not
                ' narrow the result.
                If NDInfoList.ContainsCode("M0") Then
                    Dim M0Field As New Field("", "_ME\ANAL_M0", NDInfoList.GetDescription("M0"), "", False)
                    M0Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M0Field)

                End If

                If NDInfoList.ContainsCode("M1") Then
                    Dim M1Field As New Field("", "_ME\ANAL_M1", NDInfoList.GetDescription("M1"), "", False)
                    M1Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M1Field)

                End If

                If NDInfoList.ContainsCode("M2") Then
                    Dim M2Field As New Field("", "_ME\ANAL_M2", NDInfoList.GetDescription("M2"), "", False)
                    M2Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M2Field)

                End If

                If NDInfoList.ContainsCode("M3") Then
                    Dim M3Field As New Field("", "_ME\ANAL_M3", NDInfoList.GetDescription("M3"), "", False)
                    M3Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M3Field)

                End If

                If NDInfoList.ContainsCode("M4") Then
                    Dim M4Field As New Field("", "_ME\ANAL_M4", NDInfoList.GetDescription("M4"), "", False)
                    M4Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M4Field)

                End If

                If NDInfoList.ContainsCode("M5") Then
                    Dim M5Field As New Field("", "_ME\ANAL_M5", NDInfoList.GetDescription("M5"), "", False)
                    M5Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M5Field)

                End If

                If NDInfoList.ContainsCode("M6") Then
                    Dim M6Field As New Field("", "_ME\ANAL_M6", NDInfoList.GetDescription("M6"), "", False)
                    M6Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M6Field)

                End If

                If NDInfoList.ContainsCode("M7") Then
                    Dim M7Field As New Field("", "_ME\ANAL_M7", NDInfoList.GetDescription("M7"), "", False)
                    M7Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M7Field)

                End If

                If NDInfoList.ContainsCode("M8") Then
                    Dim M8Field As New Field("", "_ME\ANAL_M8", NDInfoList.GetDescription("M8"), "", False)
                    M8Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M8Field)

                End If

                If NDInfoList.ContainsCode("M9") Then
                    Dim M9Field As New Field("", "_ME\ANAL_M9", NDInfoList.GetDescription("M9"), "", False)
                    M9Field.FilterFrom = "<ALL>"

                    _qd.AddFilter(M9Field)

                End If
            End If
        End Sub

        Private Overloads Sub FlexcelOuput(ByVal cmd As String)
            ' Picks the output template from the layouts of type IL. With none, the built-in
            ' ItemInquiry layout is used. With one, its code is used directly. With several, a
            ' selector named SelectReportTemplate is opened with cmd attached, and DialogClosed
            ' finishes the output once a choice is made.
            Dim AllTemplates As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("IL")
            If AllTemplates.Count = 0 Then
                MyClass.FlexcelOuput(cmd, "ItemInquiry")
            ElseIf AllTemplates.Count = 1 Then
                MyClass.FlexcelOuput(cmd, AllTemplates.Item(0).Code)
            Else
                ValueSelector.SelectValue(AllTemplates, Me, SatResourceProxy.ResStr("Please select one layout below"), "SelectReportTemplate", cmd, Nothing, "")
            End If
        End Sub

        Private Overloads Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
            Me.Cursor = Cursors.WaitCursor
            ' The dataset is fetched for the current item code on every call, whatever the command
            ' is.
            Dim sls As List(Of System.Data.DataTable) = DataSetFactory.GetIQDataset(_itemCode, "")
            ' Report hands the template code and data to the DGUI part. Excel builds a file and
            ' starts it. Word builds a file and sends it through the download gateway. Any other
            ' command fetches the data and does nothing with it.
            If cmd = "Report" Then
                Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = sls})
            ElseIf cmd = "Excel" Then
                Dim newFile As String = FlexelReporter.CreateReport(sls, _template, Nothing)
                Process_Start(newFile)
                SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
            ElseIf cmd = "Word" Then
                Dim newFile As String = RtfReporter.CreateReport(sls, _template, Nothing)

                DownloadGateway.Start(newFile, Me)

                SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.doc. Openning {0}.doc ..."), _template)
            End If
            Me.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Sets which grid columns the user may edit, based on the amend permissions for the IA
        ''' object. Permission and grid errors are reported through SendMsg and are not rethrown.
        ''' </summary>
        Private Sub ApplyIQAmendingPermission()
            Try
                If Permission.isPermited("velvatix.BO.PI.IA.AmendAuditDate") Then
                    GridEX1.MakeColumnEditable("AuditDate")
                Else
                    GridEX1.MakeColumnReadOnly("AuditDate")
                End If

                If Permission.isPermited("velvatix.BO.PI.IA.AmendRecptRef") Then
                    GridEX1.MakeColumnEditable("RecptRef")
                Else
                    GridEX1.MakeColumnReadOnly("RecptRef")
                End If

                ' Cost and value columns are switched in pairs, so a user who may amend a unit
                ' cost may also amend the matching value.
                If Permission.isPermited("velvatix.BO.PI.IA.AmendSTD") Then
                    GridEX1.MakeColumnEditable("StdCost")
                    GridEX1.MakeColumnEditable("StdValue")
                Else
                    GridEX1.MakeColumnReadOnly("StdCost")
                    GridEX1.MakeColumnReadOnly("StdValue")
                End If

                If Permission.isPermited("velvatix.BO.PI.IA.AmendLAT") Then
                    GridEX1.MakeColumnEditable("LatCost")
                    GridEX1.MakeColumnEditable("LatValue")
                Else
                    GridEX1.MakeColumnReadOnly("LatCost")
                    GridEX1.MakeColumnReadOnly("LatValue")
                End If

                If Permission.isPermited("velvatix.BO.PI.IA.AmendAVE") Then
                    GridEX1.MakeColumnEditable("AveCost")
                    GridEX1.MakeColumnEditable("AveValue")
                Else
                    GridEX1.MakeColumnReadOnly("AveCost")
                    GridEX1.MakeColumnReadOnly("AveValue")
                End If

                ' Builds the permission key and column name from the same index; for example, i =
                ' 3 checks velvatix.BO.PI.IA.AmendM3 and affects AnalM3. These columns are only
                ' ever made read-only here, never made editable.
                For i As Integer = 0 To 9
                    If Not Permission.isPermited("velvatix.BO.PI.IA.AmendM" & i) Then
                        GridEX1.MakeColumnReadOnly("AnalM" & i)
                    End If
                Next

                ' These columns are set read-only regardless of any permission.
                GridEX1.MakeColumnReadOnly("MvmntDate")
                GridEX1.MakeColumnReadOnly("ItemCode")
                GridEX1.MakeColumnReadOnly("Location")

                GridEX1.MakeColumnReadOnly("Quantity")

                GridEX1.MakeColumnReadOnly("Period")
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Routes each closed dialog to the step that opened it, matching on dialog type and name.
        ''' Anything not recognised goes to the base class, and every exception is reported through
        ''' SendMsg.
        ''' </summary>
        Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
            If Sender Is Nothing Then Exit Sub

            Try
                If TypeOf (Sender) Is ValueSelector Then
                    Dim vs As ValueSelector = Sender

                    If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        If vs.Name = "SelectReportTemplate" Then

                            Dim NewValue As String = vs.ReturnID

                            ' The attached data is the Report, Excel or Word command stored when
                            ' FlexcelOuput opened the selector.
                            Dim cmd As String = vs.GetAttachedDataAsString()
                            MyClass.FlexcelOuput(cmd, NewValue)

                        ElseIf vs.Name = "Query" Then
                            Dim para As String = vs.ReturnID
                            ' An empty selection leaves the current item and query untouched.
                            If Not String.IsNullOrEmpty(para) Then
                                _itemCode = para
                                ' The query must be rebuilt here, because RefreshUIPart only
                                ' builds one when none exists and would otherwise keep the
                                ' previous item's query.
                                _qd = QDFactory.Movement.BuildIAByItem(_itemCode)

                                RefreshUIPart()
                            End If
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If

                    End If

                ElseIf TypeOf (Sender) Is InputDlg Then
                    If TypeOf (Sender) Is InputDlg Then
                        Dim idlg As InputDlg = Sender

                        Select Case idlg.Name
                            Case "Split"
                                If idlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                    Dim NewValue As Decimal
                                    ' Text that does not parse as a decimal in the current culture
                                    ' is ignored and nothing is split. For example, input "2.5"
                                    ' splits the movement with 2.5.
                                    If Decimal.TryParse(idlg.InputTextBox.Text, NewValue) Then
                                        ' The movement to split is the one attached to the input
                                        ' dialog when it was opened.
                                        Dim itemAdj As velvatix.BO.PI.IA = idlg._attachedData
                                        itemAdj.Split(NewValue)
                                        GridEX1.Update()
                                    End If

                                End If
                            Case Else
                                MyBase.DialogClosed(Sender, e)
                        End Select

                    End If

                ElseIf TypeOf (Sender) Is ConfirmDialog Then
                    Dim cfd As ConfirmDialog = Sender

                    If cfd.Name = "ItemAllocation" Then
                        If cfd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The confirmed list is committed with ApplyEdit, then saved, then
                            ' reloaded so the grid shows the stored state.
                            Dim IAList As IAList = cfd.GetAttachedData
                            IAList.ApplyEdit()

                            IAList.Save()

                            RefreshUIPart()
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
        End Sub
    End Class
End Namespace
