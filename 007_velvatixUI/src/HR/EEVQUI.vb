' Shows a grid of employee events and handles the commands that create, amend, delete, lock and
' export them. RefreshUIPart fills _List from an argument dictionary, a query definition or one
' employee code, binds it, and then DecorateColLabel names, shows or hides the generic value,
' date, description and analysis columns from the event type's definition. Delete and Lock open a
' ConfirmDialog with the chosen rows attached, and DialogClosed acts on the answer. Export with
' several templates returns the same way through a ValueSelector. Loading, saving and resetting
' the layout all use one rule to pick the layout key.
Imports velvatix.Helper
Imports velvatix.BO.HR
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.BO

Namespace HR
Partial Public Class EEVQUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Column list handed to DecorateMeWithLayout and ArrangeMyColumnsWithLayout. The value, date
    ''' and description columns start hidden, and only DecorateColLabel can show them. The NcEv
    ''' columns are not hidden here, but DecorateColLabel hides any that the event type does not
    ''' use. DecorateColLabel finds columns by these same name strings, so a name changed here must
    ''' change there too.
    ''' </summary>
    Friend Shared GridExCol_EEVQ As GridExCol() = {New GridExCol("LineNo", False), _
        New GridExCol("EventType", False), _
        New GridExCol("EmplCode", False), _
        New GridExCol("EmplName", False), _
        New GridExCol("EventDate", False), _
        New GridExCol("Descriptn", False), _
        New GridExCol("EvValue0", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue1", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue2", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue3", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue4", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue5", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue6", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue7", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue8", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvValue9", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True}, _
        New GridExCol("EvDate1", False) With {._hide = True}, _
        New GridExCol("EvDate2", False) With {._hide = True}, _
        New GridExCol("EvDate3", False) With {._hide = True}, _
        New GridExCol("EvDate4", False) With {._hide = True}, _
        New GridExCol("EvDate5", False) With {._hide = True}, _
        New GridExCol("EvDesc1", False) With {._hide = True}, _
        New GridExCol("EvDesc2", False) With {._hide = True}, _
        New GridExCol("EvDesc3", False) With {._hide = True}, _
        New GridExCol("EvDesc4", False) With {._hide = True}, _
        New GridExCol("EvDesc5", False) With {._hide = True}, _
        New GridExCol("NcEv0", False), _
        New GridExCol("NcEv1", False), _
        New GridExCol("NcEv2", False), _
        New GridExCol("NcEv3", False), _
        New GridExCol("NcEv4", False), _
        New GridExCol("NcEv5", False), _
        New GridExCol("NcEv6", False), _
        New GridExCol("NcEv7", False), _
        New GridExCol("NcEv8", False), _
        New GridExCol("NcEv9", False), _
        New GridExCol("LockedBy", False), _
        New GridExCol("Notes", False)}

    ''' <summary>
    ''' Event type whose labels are on the grid now, so DecorateColLabel can skip work while the
    ''' type stays the same. It starts as Nothing, which VB's string comparison treats as equal to
    ''' an empty type.
    ''' </summary>
    Private oldType As String

    Public Overrides ReadOnly Property Image As ResourceHandle
        Get
            Return velvatixRes.ResImg("EEV", False)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EEVQ")
        End Get
    End Property
    ''' <summary>
    ''' The employee text comes before the query description. The constructor can set both, and then
    ''' the employee wins: an ID of E001 gives the localized "EmplCode" string, then ":E001".
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property
    ''' <summary>
    ''' Layout key that LoadLayout, SaveLayout and ResetLayout use, unless a system query gives its
    ''' own key.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return StrUtilities.Nz(_theLayout, "EEVQ")
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "EEVQUI"
    End Function
    ''' <summary>The employee whose events the screen lists where no query is given.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>The layout the arguments' "layout" entry names; the screen's own where none.</summary>
    Private _theLayout As String

    ''' <summary>Where a screen this one opens shows: the "window" value of its arguments.</summary>
    Private Enum uiPosition
        popup = 1
    End Enum

    ''' <summary>
    ''' Lists the events of the query the arguments hand over (the selection screen's Extract), else
    ''' those of the employee they name.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' With no arguments the screen has neither a query nor an employee, so RefreshUIPart loads
        ' the empty list unless _dic is set.
        If args IsNot Nothing Then
            ' Only a QD object is kept and any other BO is dropped. The ID is copied either way,
            ' so both sources can be set at once.
            If TypeOf args.BO Is BO.SQLBuilder.QD Then _qd = args.BO
            _emplCode = args.ID
        End If
    End Sub

    ''' <summary>
    ''' First tries the saved layout. If loading or decorating throws, the columns are rebuilt from
    ''' GridExCol_EEVQ, their headers are localized, and the grid is decorated again. A failure
    ''' there is only logged, so the screen still opens.
    ''' </summary>
    Private Sub EEVQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadLayout()
            GridEX1.DecorateMeWithLayout(GridExCol_EEVQ)
        Catch ex As System.Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_EEVQ)
                Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_EEVQ)

            Catch exinner As System.Exception
                TextLogger.Log(exinner)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell()
        ' Runs after both layout paths, so the query button is hidden on every load.
        _specButtons.btnQuery.Visible = False

    End Sub
    ''' <summary>
    ''' Acts only when the rows of _List share one EventType. An empty list or a mix of types leaves
    ''' the columns as they were. It looks up that type's EVTInfo and shows each value, date and
    ''' description column only when the type gives it a name, which also becomes the header.
    ''' Analysis columns take the category description of their analysis code.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim bo As EEVInfoList = _List
            Dim dstinctType As List(Of String)
            dstinctType = (From t In bo Select t.EventType).Distinct.ToList

            ' Types A, A give one distinct value, so the columns are decorated. Types A, B give
            ' two and an empty list gives none, so nothing changes.
            If dstinctType.Count = 1 Then
                Dim _eventType As String = dstinctType(0)
                ' A refresh that keeps type A, such as one after a delete, keeps A's labels
                ' without another lookup.
                If _eventType <> oldType Then
                    oldType = _eventType
                    Dim oEvt As EVTInfo = EVTInfoList.GetEVTInfo(_eventType)

                    '-- Decorate EvValue
                    Dim f As Boolean
                    ' An empty name hides the column and also blanks its header.
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue0)
                    GridEX1.Columns("EvValue0").Visible = f
                    GridEX1.Columns("EvValue0").HeaderText = oEvt.NameEvValue0
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue1)
                    GridEX1.Columns("EvValue1").Visible = f
                    GridEX1.Columns("EvValue1").HeaderText = oEvt.NameEvValue1
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue2)
                    GridEX1.Columns("EvValue2").Visible = f
                    GridEX1.Columns("EvValue2").HeaderText = oEvt.NameEvValue2
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue3)
                    GridEX1.Columns("EvValue3").Visible = f
                    GridEX1.Columns("EvValue3").HeaderText = oEvt.NameEvValue3
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue4)
                    GridEX1.Columns("EvValue4").Visible = f
                    GridEX1.Columns("EvValue4").HeaderText = oEvt.NameEvValue4
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue5)
                    GridEX1.Columns("EvValue5").Visible = f
                    GridEX1.Columns("EvValue5").HeaderText = oEvt.NameEvValue5
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue6)
                    GridEX1.Columns("EvValue6").Visible = f
                    GridEX1.Columns("EvValue6").HeaderText = oEvt.NameEvValue6
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue7)
                    GridEX1.Columns("EvValue7").Visible = f
                    GridEX1.Columns("EvValue7").HeaderText = oEvt.NameEvValue7
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue8)
                    GridEX1.Columns("EvValue8").Visible = f
                    GridEX1.Columns("EvValue8").HeaderText = oEvt.NameEvValue8
                    f = Not String.IsNullOrEmpty(oEvt.NameEvValue9)
                    GridEX1.Columns("EvValue9").Visible = f
                    GridEX1.Columns("EvValue9").HeaderText = oEvt.NameEvValue9

                    '-- decorate EvDate
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDate1)
                    GridEX1.Columns("EvDate1").Visible = f
                    GridEX1.Columns("EvDate1").HeaderText = oEvt.NameEvDate1
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDesc1)
                    GridEX1.Columns("EvDesc1").Visible = f
                    GridEX1.Columns("EvDesc1").HeaderText = oEvt.NameEvDesc1
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDate2)
                    GridEX1.Columns("EvDate2").Visible = f
                    GridEX1.Columns("EvDate2").HeaderText = oEvt.NameEvDate2
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDesc2)
                    GridEX1.Columns("EvDesc2").Visible = f
                    GridEX1.Columns("EvDesc2").HeaderText = oEvt.NameEvDesc2
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDate3)
                    GridEX1.Columns("EvDate3").Visible = f
                    GridEX1.Columns("EvDate3").HeaderText = oEvt.NameEvDate3
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDesc3)
                    GridEX1.Columns("EvDesc3").Visible = f
                    GridEX1.Columns("EvDesc3").HeaderText = oEvt.NameEvDesc3
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDate4)
                    GridEX1.Columns("EvDate4").Visible = f
                    GridEX1.Columns("EvDate4").HeaderText = oEvt.NameEvDate4
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDesc4)
                    GridEX1.Columns("EvDesc4").Visible = f
                    GridEX1.Columns("EvDesc4").HeaderText = oEvt.NameEvDesc4
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDate5)
                    GridEX1.Columns("EvDate5").Visible = f
                    GridEX1.Columns("EvDate5").HeaderText = oEvt.NameEvDate5
                    f = Not String.IsNullOrEmpty(oEvt.NameEvDesc5)
                    GridEX1.Columns("EvDesc5").Visible = f
                    GridEX1.Columns("EvDesc5").HeaderText = oEvt.NameEvDesc5

                    '--decorate ncev name
                    GridEX1.Columns("NcEv0").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis0) Then
                        GridEX1.Columns("NcEv0").Visible = True
                        GridEX1.Columns("NcEv0").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis0)
                    End If
                    GridEX1.Columns("NcEv1").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis1) Then
                        GridEX1.Columns("NcEv1").Visible = True
                        GridEX1.Columns("NcEv1").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis1)
                    End If
                    GridEX1.Columns("NcEv2").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis2) Then
                        GridEX1.Columns("NcEv2").Visible = True
                        GridEX1.Columns("NcEv2").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis2)
                    End If
                    GridEX1.Columns("NcEv3").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis3) Then
                        GridEX1.Columns("NcEv3").Visible = True
                        GridEX1.Columns("NcEv3").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis3)
                    End If
                    GridEX1.Columns("NcEv4").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis4) Then
                        GridEX1.Columns("NcEv4").Visible = True
                        GridEX1.Columns("NcEv4").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis4)
                    End If
                    GridEX1.Columns("NcEv5").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis5) Then
                        GridEX1.Columns("NcEv5").Visible = True
                        GridEX1.Columns("NcEv5").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis5)
                    End If
                    GridEX1.Columns("NcEv6").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis6) Then
                        GridEX1.Columns("NcEv6").Visible = True
                        GridEX1.Columns("NcEv6").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis6)
                    End If
                    GridEX1.Columns("NcEv7").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis7) Then
                        GridEX1.Columns("NcEv7").Visible = True
                        GridEX1.Columns("NcEv7").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis7)
                    End If
                    GridEX1.Columns("NcEv8").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis8) Then
                        GridEX1.Columns("NcEv8").Visible = True
                        GridEX1.Columns("NcEv8").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis8)
                    End If
                    GridEX1.Columns("NcEv9").Visible = False
                    If Not String.IsNullOrEmpty(oEvt.EvAnalysis9) Then
                        GridEX1.Columns("NcEv9").Visible = True
                        GridEX1.Columns("NcEv9").HeaderText = CATEGORYInfoList.GetDescription(oEvt.EvAnalysis9)
                    End If

                End If

            End If
        Catch ex As System.Exception
            ' Errors here, such as a failed type lookup, are only logged, and the grid keeps
            ' whatever labels it had.
            TextLogger.Log(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sources are tried in order: argument dictionary, then query, then employee code, else an
    ''' empty list. The list is bound before DecorateColLabel runs, because the labels come from the
    ''' loaded rows and act on the bound columns.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' The cache is cleared first, so a refresh after the deletes or locks in DialogClosed
        ' reads the changed data.
        EEVInfoList.InvalidateCache()
        If _dic IsNot Nothing Then
            _List = EEVInfoList.GetEEVInfoListByDic(_dic)
            ' A "layout" entry replaces the layout key that IsolatedFileName returns to later
            ' layout calls.
            If _dic.ContainsKey("layout") Then
                _theLayout = _dic.Item("layout")
            End If
        ElseIf _qd IsNot Nothing Then
            _List = EEVInfoList.GetEEVInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = EEVInfoList.GetEEVInfoListByEmpl(_emplCode)
        Else
            _List = EEVInfoList.EmptyEEVInfoList
        End If
        BindBO()
        GridEX1.SetFirstCurrentCell()
        UIReset()

        DecorateColLabel()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the EEVInfo bound to the current row. With no usable row it calls
    ''' ExceptionThower.BusinessRuleStop with a message, and returns Nothing if that call comes
    ''' back.
    ''' </summary>
    Private Function GetCurrentEEVInfo() As EEVInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Collects the checked rows whose bound object is an EEVInfo. With three rows checked, it
    ''' returns those three. With none checked and the cursor on one row, it returns that one row.
    ''' With none checked and no current row, it goes through GetCurrentEEVInfo's stop.
    ''' </summary>
    Private Function GetSelectedEEVEntries() As List(Of EEVInfo)
        Dim lst As New List(Of EEVInfo)
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In GridEX1.GetCheckedRows
            If Row IsNot Nothing Then
                If DGVExtension.DataRow(Row) IsNot Nothing AndAlso TypeOf (DGVExtension.DataRow(Row)) Is EEVInfo Then
                    lst.Add(DGVExtension.DataRow(Row))
                End If
            End If
        Next
        If lst.Count = 0 Then
            lst.Add(GetCurrentEEVInfo)
        End If
        Return lst
    End Function
    ''' <summary>
    ''' Chooses a template from the RDInfo records with LayoutType "EEV". None means "EEVQ" is used,
    ''' one means its Code is used at once, and more opens a selector. The selector's name
    ''' "FlexcelSelectTemplate" must match the check in DialogClosed, and cmd rides along as its
    ''' attached data.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)

        Dim oRDList As List(Of RDInfo) = (From lRD As RDInfo In RDInfoList.GetRDInfoList Where lRD.LayoutType = "EEV").ToList

        If oRDList.Count = 0 Then
            FlexcelOuput_Asked(cmd, "EEVQ")

        ElseIf oRDList.Count = 1 Then
            Dim objectID As String = oRDList(0).Code
            FlexcelOuput_Asked(cmd, objectID)

        Else
            ValueSelector.SelectValue(oRDList, Me, SatResourceProxy.ResStr("Please select one layout below"), _
                                         "FlexcelSelectTemplate", cmd)
        End If
    End Sub
    ''' <summary>
    ''' An empty template code gives a message and stops. Otherwise the whole loaded _List, not only
    ''' the selected rows, goes as data tables to FlexcelOuput_WithData with cmd. The DirectCast
    ''' needs _List to be an EEVInfoList.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal _template As String)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Event template is not defined"))
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            Exit Sub
        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim oBoList As List(Of System.Data.DataTable) = DirectCast(_List, EEVInfoList).GetDataset
        FlexcelOuput_WithData(oBoList, cmd, _template)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

    ''' <summary>
    ''' One Try covers every command, so any exception, including the stop from GetCurrentEEVInfo,
    ''' reaches the user through SendMsg. Commands not listed here go to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    ' The current row is checked before GetCurrentEEVInfo is called, so having no
                    ' row only means no employee is filled in, rather than a stop.
                    Dim trefo As EEVInfo = Nothing
                    If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
                        trefo = GetCurrentEEVInfo()
                    End If

                    Dim dic As New Dictionary(Of String, String)
                    Dim bo As EEV = EEV.NewEEV(Nothing)
                    If trefo IsNot Nothing Then
                        bo.EmplCode = trefo.EmplCode
                        dic.Add("EmplCode", trefo.EmplCode)
                    End If
                    ' The new event opens in a popup with mode "i", and RefreshUICallBack is
                    ' passed along as the callback.
                    dic.Add("window", CInt(uiPosition.popup))
                    dic.Add("mode", "i")
                    SendCmd(New velvatixCmdArgs("EEV", bo) With {._RelatedData = dic}, AddressOf Me.RefreshUICallBack)

                Case "Amend"
                    ' Reloads the full EEV by the current row's LineNo and checks its status
                    ' before opening the dialog. If either call throws, no dialog opens and the
                    ' outer Catch shows the message.
                    Dim bo As EEV = EEV.GetEEV(GetCurrentEEVInfo.LineNo)
                    bo.CheckStatusBeforeEditing()
                    Dialog("EEV", bo, AddressOf Me.RefreshUICallBack)
                Case "Delete"
                    Dim lstEEVSource As List(Of EEVInfo) = GetSelectedEEVEntries()
                    ' Locked entries are dropped first. For example, four selected with one locked
                    ' gives three offered for deletion, and all locked gives a message instead of
                    ' a dialog. The dialog takes cmd as its name, which is what DialogClosed
                    ' tests.
                    Dim lstEEV As List(Of EEVInfo) = lstEEVSource.Where(Function(info) Not info.isLocked).ToList
                    If lstEEV.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, lstEEV, _
                                               Me, SatResourceProxy.ResStr("Delete selected events?"))
                    Else
                        SendMsg("Cannot delete any entry from your selection")
                    End If
                Case "Lock"
                    Dim lstEEVSource As List(Of EEVInfo) = GetSelectedEEVEntries()
                    ' Already locked entries are skipped here as well. When every chosen entry is
                    ' locked, no dialog opens and no message is shown.
                    Dim lstEEV As List(Of EEVInfo) = lstEEVSource.Where(Function(info) Not info.isLocked).ToList
                    Dim _msg As String = String.Empty
                    If lstEEV.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, lstEEV, _
                                               Me, SatResourceProxy.ResStr("Lock selected events ?"))
                    End If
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
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' For a query whose DAG is "SYSTM", the layout is kept per query, so QdId 12 gives "EEVQ_12".
    ''' Otherwise the key is IsolatedFileName.
    ''' </summary>
    Private Sub LoadLayout()
        If (Not (_qd Is Nothing)) AndAlso (_qd.DAG = "SYSTM") Then
            GridEX1.LoadLayout("EEVQ_" & _qd.QdId)
        Else
            GridEX1.LoadLayout(IsolatedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same key rule as LoadLayout, so a saved layout is the one loaded next time.
    ''' </summary>
    Private Sub SaveLayout()
        If (Not (_qd Is Nothing)) AndAlso (_qd.DAG = "SYSTM") Then
            GridEX1.SaveLayout("EEVQ_" & _qd.QdId)
        Else
            GridEX1.SaveLayout(IsolatedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Resets under the same key rule as LoadLayout and SaveLayout.
    ''' </summary>
    Private Sub ResetLayout()
        If (Not (_qd Is Nothing)) AndAlso (_qd.DAG = "SYSTM") Then
            GridEX1.ResetLayout("EEVQ_" & _qd.QdId)
        Else
            GridEX1.ResetLayout(IsolatedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Handles the answers to this screen's template selector and its delete and lock
    ''' confirmations. Any other dialog goes to the base class, and a Nothing sender is ignored.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim oSelector As ValueSelector = CType(Sender, ValueSelector)
                ' A selector closed without OK is ignored and is not passed to the base class.
                If oSelector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If oSelector.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = oSelector.Code
                        ' The attached data is the cmd stored by FlexcelOuput, so the chosen
                        ' template runs the same Report or Excel output.
                        Dim _cmd As String = oSelector.GetAttachedDataAsString
                        FlexcelOuput_Asked(_cmd, _template)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                Dim oDialog As ConfirmDialog = CType(Sender, ConfirmDialog)
                If oDialog.Name = "Delete" Then
                    If oDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The rows are the ones attached when the confirmation opened. Each is
                        ' deleted by LineNo and logged, then there is one refresh and a count
                        ' message, so three entries give three deletes and a count of 3. An
                        ' exception midway goes to the outer Catch: earlier deletes stay and no
                        ' refresh happens.
                        Dim lst As List(Of EEVInfo) = CType(oDialog.GetAttachedData, List(Of EEVInfo))

                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        For Each info As EEVInfo In lst
                            EEV.DeleteEEV(info.LineNo)
                            ALOG.Log(info, "Delete")
                        Next
                        RefreshUIPart()
                        SendMsg(SatResourceProxy.ResStr("'{0}' entries has been deleted"), lst.Count)
                    End If
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                ElseIf oDialog.Name = "Lock" Then
                    ' Each lock is tried on its own. A failure adds a line to the message and the
                    ' loop goes on, so partial success is reported entry by entry in one combined
                    ' message after the refresh.
                    If oDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim lst As List(Of EEVInfo) = CType(oDialog.GetAttachedData, List(Of EEVInfo))
                        Dim _msg As String = String.Empty
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        For Each oInfo As EEVInfo In lst
                            Try
                                oInfo.Lock()
                                _msg = _msg & String.Format(SatResourceProxy.ResStr("Locked events {0} of {1} .{2}"), oInfo.LineNo, oInfo.EmplCode, Environment.NewLine)
                            Catch ex As Exception
                                _msg = _msg & String.Format(SatResourceProxy.ResStr("Cannot lock event entry {0}: {2}.{1}"), oInfo.LineNo, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                        RefreshUIPart()
                        SendMsg(_msg)
                    End If
                Else
                    ' Confirmations with other names go to the base class.
                    MyBase.DialogClosed(Sender, e)
                End If
                Exit Sub
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As System.Exception
            SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
