' Shows the stock movement lines of one item in a grid. The user can switch item, amend the
' columns their permissions allow, split a line, save the allocation, and send the movements to a
' report, Excel or Word. The item code in _itemCode drives everything: RefreshUIPart builds the
' query definition _qd for it once and loads _List from it. DialogClosed receives every dialog
' this sheet opens; it changes the item, finishes an output or saves, and then calls RefreshUIPart
' again where needed. Until an item is known, RefreshUIPart opens the item selector instead of
' loading.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.LA
Imports velvatix.BO.PB
Imports velvatix.BO.PI
Imports velvatix.Helper

Namespace PB
Public Class IQUI
  Inherits velvatix.UI.UISheetDGV

  ''' <summary>
  ''' Column layout shared by every instance: it arranges the grid when no saved layout loads and
  ''' decorates it after every load. Quantities and values carry a Sum aggregate while the per-unit
  ''' cost columns use none; the entries set with ._hide = True start hidden.
  ''' </summary>
  Private Shared GridExCol_IQ As GridExCol() = New GridExCol() { _
    New GridExCol("MvmntRef", False), _
    New GridExCol("MvmntLine", False), _
    New GridExCol("Location", False), _
    New GridExCol("MvmntDate", False), _
    New GridExCol("RecptRef", True) With {._hide = True}, _
    New GridExCol("AuditDate", True) With {._hide = True}, _
    New GridExCol("Received", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False), _
    New GridExCol("Issued", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False), _
    New GridExCol("Cost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, True), _
    New GridExCol("MvmntValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, True), _
    New GridExCol("StdCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True}, _
    New GridExCol("StdValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True}, _
    New GridExCol("AveCost", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True}, _
    New GridExCol("AveValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False) With {._hide = True}, _
    New GridExCol("MovDesc1", True) With {._hide = True}, _
    New GridExCol("MovDesc2", True) With {._hide = True}, _
    New GridExCol("MovDesc3", True) With {._hide = True}, _
    New GridExCol("MovDesc4", True) With {._hide = True}, _
    New GridExCol("MovDesc5", True) With {._hide = True}, _
    New GridExCol("Period", False), _
    New GridExCol("AnalM0", "M0", True), _
    New GridExCol("AnalM1", "M1", True), _
    New GridExCol("AnalM2", "M2", True), _
    New GridExCol("AnalM3", "M3", True), _
    New GridExCol("AnalM4", "M4", True), _
    New GridExCol("AnalM5", "M5", True), _
    New GridExCol("AnalM6", "M6", True), _
    New GridExCol("AnalM7", "M7", True), _
    New GridExCol("AnalM8", "M8", True), _
    New GridExCol("AnalM9", "M9", True)}

  ''' <summary>The item whose movements are shown; "_#ITM#_" until the user has picked one.</summary>
  Private _itemCode As String = "_#ITM#_"

  ''' <summary>
  ''' Opens on the item the arguments name; without one, the item list is offered first and the
  ''' grid holds no rows until an item is picked.
  ''' </summary>
  Public Sub New(ByVal args As velvatixCmdArgs)
    InitializeComponent()
    _args = args
    ' The same key names the action bar's business object in IQUI_Load, and every amend permission
    ' checked in ApplyIQAmendingPermission starts with it.
    SecurityKey = "velvatix.BO.PI.IA"
    ' An empty list, so the grid can be bound before any item is loaded.
    _List = IAList.NewIAList()
    ' A missing or empty ID keeps the placeholder, which makes the first RefreshUIPart ask for an
    ' item.
    If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _itemCode = args.ID
  End Sub

  Public Overrides Function GetIdValue() As Object
    Return "IQUI"
  End Function

  Public Overrides ReadOnly Property PartTitle() As String
    Get
      Return SatResourceProxy.ResStr("Item Inquiry")
    End Get
  End Property

  Public Overrides ReadOnly Property Image() As ResourceHandle
    Get
      Return velvatixRes.ResImg("IQ")
    End Get
  End Property

  Public Overrides ReadOnly Property ExtendedDescriptn() As String
    Get
      ' For item code ABC this reads the translated "Item Code" label, then ": ABC-" and the
      ' description IRInfoList gives for ABC; before a pick the placeholder is shown as the code.
      Return String.Format("{0}: {1}-{2}", SatResourceProxy.ResStr("Item Code"), _itemCode, IRInfoList.GetDescription(_itemCode))
    End Get
  End Property

  Public Overrides ReadOnly Property IsolatedFileName() As String
    Get
      Return "IQUI"
    End Get
  End Property

  Public Overrides Sub RefreshUIPart()
    Cursor = Cursors.WaitCursor

    ' With the placeholder, the item selector opens and this pass binds the still empty list; the
    ' choice comes back through DialogClosed, which sets the item and calls this method again.
    If _itemCode = "_#ITM#_" Then
      RouteCommand("Query")
      '#Query has been defined in Selector
    ElseIf Not String.IsNullOrEmpty(_itemCode) Then
      ' _qd is built once per item so that filters added later, including DesignQuery's defaults,
      ' survive refreshes; picking another item in DialogClosed replaces it.
      If _qd Is Nothing Then
        _qd = QDFactory.Movement.BuildIAByItem(_itemCode)
      End If
      _List = IAList.GetIAListByQD(_qd, _dic)
    Else
      ' An empty code loads nothing and leaves an empty grid.
      _List = IAList.NewIAList()
    End If

    BindBO()
    MyBase.UIReset()
    Cursor = Cursors.Arrow
  End Sub

  Private Sub IQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If DesignMode Then
      Exit Sub
    End If

    DGVExtension.HookMovementDGVFormat(GridEX1)

    'Column Format
    Try
      ' An exception anywhere in this block, including the action bar setup, skips the saved
      ' layout and falls back to the global grid properties and GridExCol_IQ; a failure of the
      ' fallback itself is swallowed.
      ActionBar1.BOFullName = SecurityKey
      ActionBar1.AddCommand("ItemAllocation")
      ActionBar1.MakeupMyButtons()

      DGVExtension.LoadLayout(GridEX1, IsolatedFileName)

    Catch exg As Exception
      Try
        DGVExtension.SetGridGlobalProperties(GridEX1)
        DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_IQ)
      Catch ex As Exception
      End Try
    End Try

    ' Decoration from GridExCol_IQ runs whether the saved layout or the fallback arranged the
    ' columns.
    DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_IQ)

    DGVExtension.SetFirstCurrentCell(GridEX1)

    ' Kept visible so another item can be chosen after one is loaded.
    _specButtons.btnQuery.Visible = True

  End Sub

  ''' <summary>
  ''' Adds open default filters only to a query whose sole filter is fixed. Once period and date are
  ''' added the count exceeds one, so later calls add nothing twice. With analysis codes M0 and M3
  ''' defined, the query ends with five filters: the fixed one, period, movement date, M0 and M3.
  ''' </summary>
  Protected Overrides Sub DesignQuery()

    If Not _qd Is Nothing Then
      '#For StandAlone Mode, Setup the default filter for first time run.
      If _qd.Filters.Count = 1 AndAlso _qd.Filters(0)._IsFixFilter Then

        '#Means ALL
        _qd.AddFilter("_ME\PERIOD", "SPN", "<ALL>", "")
        _qd.AddFilter("_ME\MVMNT_DATE", "SDN", "<ALL>", "")

        ' Each analysis code M0 to M9 gets a filter only if NDInfoList defines it, captioned with
        ' that code's description and opened to "<ALL>" like the period and date filters.
        If NDInfoList.ContainsCode("M0") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M0", _
                                     NDInfoList.GetDescription("M0"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If

        If NDInfoList.ContainsCode("M1") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M1", _
                                     NDInfoList.GetDescription("M1"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If

        If NDInfoList.ContainsCode("M2") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M2", _
                                     NDInfoList.GetDescription("M2"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If

        If NDInfoList.ContainsCode("M3") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M3", _
                                     NDInfoList.GetDescription("M3"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If

        If NDInfoList.ContainsCode("M4") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M4", _
                                     NDInfoList.GetDescription("M4"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


        If NDInfoList.ContainsCode("M5") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M5", _
                                     NDInfoList.GetDescription("M5"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


        If NDInfoList.ContainsCode("M6") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M6", _
                                     NDInfoList.GetDescription("M6"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


        If NDInfoList.ContainsCode("M7") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M7", _
                                     NDInfoList.GetDescription("M7"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


        If NDInfoList.ContainsCode("M8") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M8", _
                                     NDInfoList.GetDescription("M8"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


        If NDInfoList.ContainsCode("M9") Then
          Dim F As Field = New Field(String.Empty, _
                                     "_ME\ANAL_M9", _
                                     NDInfoList.GetDescription("M9"))
          F.FilterFrom = "<ALL>"
          _qd.AddFilter(F)
        End If


      End If
    End If

  End Sub

  ''' <summary>
  ''' Picks the template from layouts of type "IL", the same type ILSUI uses. With none,
  ''' "ItemInquiry" is used; with exactly one, its code is used. With several, a selector named
  ''' "SelectReportTemplate" carries cmd, and DialogClosed finishes the output with the chosen code.
  ''' </summary>
  Private Sub FlexcelOuput(ByVal cmd As String)
    Dim LayoutList As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("IL")
    If LayoutList.Count = 0 Then
      FlexcelOuput(cmd, "ItemInquiry")
    ElseIf LayoutList.Count = 1 Then
      FlexcelOuput(cmd, LayoutList(0).Code)
    Else
      ValueSelector.SelectValue(LayoutList, Me, SatResourceProxy.ResStr("Please select one layout below"), _
                                "SelectReportTemplate", _
                                cmd, Nothing, "")
    End If
  End Sub

  Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
    Me.Cursor = Cursors.WaitCursor
    ' The tables come from the item code and an empty second argument, not from _qd, so filters on
    ' the grid's query are not passed in.
    Dim dtlist As List(Of DataTable) = DataSetFactory.GetIQDataset(_itemCode, "")

    ' Report hands the tables to the DGUI part with the template code, Excel builds a file and
    ' starts it, and Word builds an RTF file and downloads it; any other cmd only toggles the
    ' cursor.
    If cmd = "Report" Then
      SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = dtlist})
    ElseIf cmd = "Excel" Then
      Dim pathname As String = FlexelReporter.CreateReport(dtlist, _template, Nothing)
      Process_Start(pathname)
      SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
    ElseIf cmd = "Word" Then
      Dim pathname As String = RtfReporter.CreateReport(dtlist, _template, Nothing)
      DownloadGateway.Start(pathname, Me)
      SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.doc. Openning {0}.doc ..."), _template)
    End If
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Runs after the grid has entered amend mode and narrows it column by column. Each Amend
  ''' permission under the sheet's key makes its column editable or read-only, with cost and value
  ''' columns switching as pairs. An exception is reported and stops the remaining columns, which
  ''' keep their earlier state.
  ''' </summary>
  Private Sub ApplyIQAmendingPermission()
    Try
      If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendAuditDate") Then
        DGVExtension.MakeColumnEditable(GridEX1, "AuditDate")
      Else
        DGVExtension.MakeColumnReadOnly(GridEX1, "AuditDate")
      End If

      If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendRecptRef") Then
        DGVExtension.MakeColumnEditable(GridEX1, "RecptRef")
      Else
        DGVExtension.MakeColumnReadOnly(GridEX1, "RecptRef")
      End If

      If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendSTD") Then
        DGVExtension.MakeColumnEditable(GridEX1, "StdCost")
        DGVExtension.MakeColumnEditable(GridEX1, "StdValue")
      Else
        DGVExtension.MakeColumnReadOnly(GridEX1, "StdCost")
        DGVExtension.MakeColumnReadOnly(GridEX1, "StdValue")
      End If

      If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendLAT") Then
        DGVExtension.MakeColumnEditable(GridEX1, "LatCost")
        DGVExtension.MakeColumnEditable(GridEX1, "LatValue")
      Else
        DGVExtension.MakeColumnReadOnly(GridEX1, "LatCost")
        DGVExtension.MakeColumnReadOnly(GridEX1, "LatValue")
      End If

      If UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendAVE") Then
        DGVExtension.MakeColumnEditable(GridEX1, "AveCost")
        DGVExtension.MakeColumnEditable(GridEX1, "AveValue")
      Else
        DGVExtension.MakeColumnReadOnly(GridEX1, "AveCost")
        DGVExtension.MakeColumnReadOnly(GridEX1, "AveValue")
      End If


      ' Analysis columns are only ever locked here: with just AmendM3 granted, AnalM3 keeps
      ' whatever UISheetDGV_Amend set and the other nine are made read-only.
      For i As Integer = 0 To 9
        If Not UsrMan.Permission.isPermited("velvatix.BO.PI.IA.AmendM" & i) Then
          DGVExtension.MakeColumnReadOnly(GridEX1, "AnalM" & i)
        End If
      Next

      ' Locked whatever the user's permissions.
      DGVExtension.MakeColumnReadOnly(GridEX1, "MvmntDate")
      DGVExtension.MakeColumnReadOnly(GridEX1, "ItemCode")
      DGVExtension.MakeColumnReadOnly(GridEX1, "Location")
      DGVExtension.MakeColumnReadOnly(GridEX1, "Quantity")
      DGVExtension.MakeColumnReadOnly(GridEX1, "Period")
    Catch ex As Exception
      SendMsg(ex)
    End Try

  End Sub

  ''' <summary>
  ''' The item inquiry's own commands: another item (Query), the outputs, amending the columns the
  ''' user may change, splitting a line and saving the allocation; the rest go to the sheet.
  ''' </summary>
  Protected Overrides Sub RouteCommand(ByVal cmd As String)
    Try
      Select Case cmd
        Case "Query"
          ' The selector is named by cmd, "Query", which is the name DialogClosed matches to take
          ' the chosen item.
          ValueSelector.SelectValue(IRInfoList.GetIRInfoList(), Me, SatResourceProxy.ResStr("Please select an item"), cmd, Nothing, Nothing, "")
        Case "Report", "Excel", "Word"
          FlexcelOuput(cmd)
        Case "Amend"
          ' The stage and the whole grid switch to amend mode before the permissions lock columns,
          ' so the permission rules have the last word.
          _uiStage = PartStages.Amend
          DGVExtension.UISheetDGV_Amend(GridEX1)
          ApplyIQAmendingPermission()
        Case "Split"
          ' Nothing happens without a current row bound to a movement line.
          If GridEX1.CurrentRow Is Nothing OrElse DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Select
          Dim line As IA = DGVExtension.DataRow(GridEX1.CurrentRow)
          Using dlg As New InputDlg()
            dlg.Name = cmd
            dlg.InputLabel.Text = SatResourceProxy.ResStr("Enter spliting quantity")
            ' The default is the line's quantity without sign, so an issue of -5 offers 5.
            dlg.InputTextBox.Text = CStr(Math.Abs(line.Quantity))
            ' The line travels with the dialog, and DialogClosed, wired here, splits it when OK is
            ' pressed.
            dlg._attachedData = line
            AddHandler dlg.FormClosing, AddressOf DialogClosed
            dlg.ShowDialog()
          End Using
        Case "ItemAllocation"
          ' _List itself is attached, so DialogClosed saves the very list the grid shows.
          ConfirmDialog.Confirm1(cmd, _List, Me, SatResourceProxy.ResStr("Save the allocation of the movements of item {0}?"), _itemCode)
        Case Else
          MyBase.RouteCommand(cmd)
      End Select
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Cursor = Cursors.Arrow
  End Sub

  Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
    If Sender Is Nothing Then
      Exit Sub
    End If

    Try
      If TypeOf Sender Is ValueSelector Then
        Dim VS As ValueSelector = CType(Sender, ValueSelector)
        ' A cancelled ValueSelector is dropped here without reaching the base handler.
        If VS.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

          If VS.Name = "SelectReportTemplate" Then
            Dim rdcode As String = VS.ReturnID
            ' FlexcelOuput(cmd) attached this as "Report", "Excel" or "Word".
            Dim cmd As String = VS.GetAttachedDataAsString
            FlexcelOuput(cmd, rdcode)
          ElseIf VS.Name = "Query" Then
            Dim _code As String = VS.ReturnID
            If Not String.IsNullOrEmpty(_code) Then
              _itemCode = _code
              ' A fresh query drops the previous item's filters, and RefreshUIPart reuses it
              ' instead of building its own.
              _qd = QDFactory.Movement.BuildIAByItem(_itemCode)
              RefreshUIPart()
            End If
          Else
            MyBase.DialogClosed(Sender, e)
          End If
          Exit Sub
        End If

      ElseIf TypeOf Sender Is InputDlg Then
        Dim D As InputDlg = CType(Sender, InputDlg)
        Select Case D.Name
          Case "Split"
            If D.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
              Dim _num As Decimal
              ' Text that is not a decimal number leaves the line as it is without a message;
              ' "2.5" passes 2.5 to IA.Split.
              If Decimal.TryParse(D.InputTextBox.Text, _num) Then
                Dim IA As IA = CType(D._attachedData, IA)
                IA.Split(_num)
                GridEX1.Update()
              End If
              Exit Sub
            End If
          Case Else
            MyBase.DialogClosed(Sender, e)
        End Select

      ElseIf TypeOf Sender Is ConfirmDialog Then
        Dim D As ConfirmDialog = CType(Sender, ConfirmDialog)
        If D.Name = "ItemAllocation" Then
          If D.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            ' The list attached in RouteCommand has its edits applied before Save, and
            ' RefreshUIPart then reloads it through _qd.
            Dim allocList As IAList = CType(D.GetAttachedData(), IAList)
            allocList.ApplyEdit()
            allocList.Save()
            RefreshUIPart()
            Exit Sub
          End If
        Else
          MyBase.DialogClosed(Sender, e)
        End If

      Else
        ' Dialogs of any other kind go to the base sheet.
        MyBase.DialogClosed(Sender, e)
      End If

    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub
End Class
End Namespace
