' Loads purchase orders for import and lets the user check and post them. The orders come either
' from a master/detail set handed in by the caller or from an Excel file. The constructor decides
' the source by storing the set. RefreshUIPart or ReadFile then fills _List, and BindBO shows it
' in the master and detail grids described by the two GridExCol functions. RouteCommand acts on
' that same _List: "ShowMarked" previews the invalid orders, and "Post" posts them and closes the
' part. ProcessPOI turns the list into a table and passes it to report or update processing.
Imports velvatix.BO
Imports velvatix.BO.PO
Imports velvatix.Data
Imports velvatix.Helper
Imports Csla
Imports System.Data


Namespace PO
Partial Public Class POIUI

#Region "3 Functions To Be Override"

    ''' <summary>
    ''' Builds the column layout of the order header grid. OrderRef carries a Count aggregate and
    ''' OrderQty a Sum aggregate, while OrderVal has none. OrderQty takes its format from the
    ''' context's FormatStr_OtherAmount, so it follows that application setting and not a fixed
    ''' pattern. The ten AnalM columns get the short captions "M0" to "M9". The Ex* columns are kept
    ''' in the layout but marked _hide = True.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() _
                {New velvatix.UI.ListViewExtension.GridExCol("OrderRef", String.Empty, "000;000;-", AggregateFunction.Count, False), _
                 New velvatix.UI.ListViewExtension.GridExCol("SuppCode", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("OrderDate", String.Empty, False), _
                 New velvatix.UI.ListViewExtension.GridExCol("OrderPrd", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("SecondRef", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("TransType", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("DelAdd", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("Comments", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("AckRef", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("AckDate", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("DelDate", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("DelAdvisd", False), _
                 New velvatix.UI.ListViewExtension.GridExCol("OrderVal", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False), _
                 New velvatix.UI.ListViewExtension.GridExCol("OrderQty", String.Empty, Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM0", "M0", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM1", "M1", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM2", "M2", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM3", "M3", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM4", "M4", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM5", "M5", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM6", "M6", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM7", "M7", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM8", "M8", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM9", "M9", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("ExSuppCode1", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExSuppCode2", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText1", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText2", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText3", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText4", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText5", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText6", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExText7", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExVal1", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExVal2", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ExVal3", True) With {._hide = True}}
    End Function

    ''' <summary>
    ''' Builds the column layout of the order line grid. Value1 to Value17 set _hide = False
    ''' explicitly. The lines after AnalM9, from GrnRef to MovementValue, are marked hidden.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() _
                {New velvatix.UI.ListViewExtension.GridExCol("TransLine", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("Location", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("ItemCode", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("SuppItemCode", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("SuppDescr", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("SuppItemCode", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("PurchQty", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("PurchUnit", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("StockQty", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("BaseCost", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("Value1", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value2", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value3", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value4", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value5", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value6", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value7", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value8", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value9", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value10", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value11", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value12", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value13", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value14", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value15", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value16", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("Value17", True) With {._hide = False}, _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM0", "M0", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM1", "M1", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM2", "M2", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM3", "M3", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM4", "M4", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM5", "M5", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM6", "M6", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM7", "M7", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM8", "M8", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("AnalM9", "M9", True), _
                 New velvatix.UI.ListViewExtension.GridExCol("GrnRef", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("GrnDate", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("AccntCode", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("ReceiptRef", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("AssetCode", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("AssetSub", True) With {._hide = True}, _
                 New velvatix.UI.ListViewExtension.GridExCol("MovementValue", True) With {._hide = True}}
    End Function

    ''' <summary>
    ''' Returns a fixed identity string, so every instance of this part reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "POIUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            ' Looks up the "POE" image through velvatixRes and uses it as the icon of this part.
            Return velvatixRes.ResImg("POE", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' A non-empty _customTitle replaces the default name. Otherwise the plain text
            ' "Purchase Order Import" is returned without a resource lookup.
            If Not String.IsNullOrEmpty(_customTitle) Then Return _customTitle
            Return "Purchase Order Import"
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' The title always starts with the localized "Purchase Order Import". When
            ' _customTitle is set, its localized text is added after a dash. For example, a custom
            ' title "Weekly" gives ResStr("Purchase Order Import") & "-" & ResStr("Weekly").
            If String.IsNullOrEmpty(_customTitle) Then
                Return SatResourceProxy.ResStr("Purchase Order Import")
            Else
                Return SatResourceProxy.ResStr("Purchase Order Import") & "-" & SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Receives optional command arguments. A caller can pass a BO.MasterDetailSet in args.BO to
    ''' feed orders in directly instead of reading a file.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        'Add initialization code after the call to InitializeComponent
        _commandContext = GetType(BO.PO.POH).ToString
        ' The security key is the namespace-qualified name of POH with ".Import" added. Permission
        ' for this part is therefore tied to the POH business object.
        Me.SecurityKey = _commandContext & ".Import"
        ' Each check guards the next. A Nothing args, a Nothing BO or a BO of another type leaves
        ' _dataset unset, and the part then reads from a file or falls back to the base behaviour.
        If Not args Is Nothing AndAlso Not args.BO Is Nothing AndAlso TypeOf args.BO Is BO.MasterDetailSet Then
            _dataset = args.BO
            _workingMode = "Preview"
        End If
        ' Starts with an empty list, so _List.Count is 0 and not an error if a command runs before
        ' anything is loaded.
        _List = New BO.PO.POHList
    End Sub

#End Region

#Region "ToolBar Command"

    ''' <summary>
    ''' Handles the two commands of this part and passes every other command to the base class. The
    ''' cursor is reset to Arrow after the Try block, so it is restored whether a command succeeds
    ''' or throws.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Only orders whose IsValid is False are shown, so the user can see what will
                    ' fail before posting.
                    Dim licol As List(Of BO.PO.POH) = _List.Where(Function(line) Not line.IsValid).ToList
                    ' The preview is modal, and the Using block disposes the form once the user
                    ' closes it.
                    Using frm As New velvatix.UI.PreviewList(licol, IsolatedFileName, "")
                        frm.ShowDialog()
                    End Using
                Case "Post"
                    ' Posting is skipped when the mode is "PreviewOnly".
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim licol As BO.PO.POHList = _List
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    ' run command before posting
                    RunCommandBeforePosting()
                    ' posting
                    Dim msgItems As List(Of String) = licol.PostRevision(False)
                    ' PostRevision returns one message string per item. The strings are joined
                    ' with commas into a single status message.
                    SendMsg(String.Join(",", msgItems.ToArray))
                    ' run form flagging after posting
                    RunFormFlaggingAfterPosting(Nothing)
                    ' system parameter
                    ProcessFileAfterImporting(msgItems)
                    ' Close runs only after posting, flagging and file processing have all
                    ' finished. If any of them throws, execution jumps to the Catch and the part
                    ' stays open with its list.
                    Me.Close()
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            ' A validation failure is shown both as a status message and in an error dialog. Any
            ' other exception is only sent as a message.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

#End Region

#Region "Refresh UI Part "

    ''' <summary>
    ''' Picks one source for _List in a fixed order. A master/detail set from the constructor comes
    ''' first, then a file name in _IFileName, and otherwise the base refresh runs.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then
            Me.ActionBar1.Visible = False
        End If
        ' ImportFromDashBoard
        If Not _dataset Is Nothing Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' Builds the POH list from the master and detail tables of the set. The list is
                ' then bound, and its Count is reported in the "Result_Transfer_In" message.
                _List = BO.PO.POH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), _List.Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ' Errors during the import are reported but not rethrown. The cursor is still
                ' reset on the next line.
                SendMsg(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                ' The pattern accepts names ending in "xls" or "xlsx". For example, "po.xlsx"
                ' matches, while "po.csv" does not. A name that does not match skips the import,
                ' and BindBO binds whatever list is already held.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.PO.POH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' Reads _IFileName into _List and adds the resulting count to the caller's msg through ByRef.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.PO.POH.ImportFromExcelFile(_IFileName)
        Else
            ' For extensions other than xls and xlsx, only a message is sent and _List is left
            ' unchanged. The count added to msg below is therefore that of the list already held.
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), _List.Count, _IFileName)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

#End Region

#Region "Process"

    ''' <summary>
    ''' Does nothing when there is no list. Otherwise it wraps the orders in a single DataTable
    ''' named "POHList" inside a list of tables.
    ''' </summary>
    Private Sub ProcessPOI(ByVal info As BO.CMDInfo)
        If _List Is Nothing Then Exit Sub
        Dim tbl As DataTable = BO.List2Table.CreateTable(_List, "POHList")
        Dim ds As New List(Of DataTable)
        ds.Add(tbl)
        ' SaveReport decides the route. When it is set, the table goes to the template-based
        ' command for output. Otherwise the table and _List go to Validate_UpdateBO.
        If info.SaveReport Then
            RunTemplateBaseCommand(info, ds, Nothing, False)
        Else
            Validate_UpdateBO(info, ds, _List)
        End If

    End Sub

#End Region


End Class
End Namespace
