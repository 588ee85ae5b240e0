' A purchase order import screen that loads order headers with their lines, shows them in master
' and detail grids, and posts them. Data comes from one of two places: a master/detail dataset
' handed over by the dashboard, or an Excel file. The constructor stores a dashboard dataset, and
' RefreshUIPart later turns it into the POHList held in _List and binds it. When there is no
' dataset, a file name is used instead, through RefreshUIPart or ReadFile. RouteCommand then works
' on that same _List: it previews the invalid headers or posts the batch. All of these members
' read and replace the shared _List, _dataset and _workingMode fields.
Imports velvatix.BO
Imports velvatix.BO.PO
Imports velvatix.Helper

Namespace PO
Public Class POIUI
    Inherits TransImportUI

#Region "Constructor"

    ''' <summary>
    ''' Columns for the header grid, in display order. The order reference column is aggregated with
    ''' Count, so the grid can total the number of orders. Every Ex* column is built with _hide set
    ''' to True. OrderVal uses a two-section format whose second section applies to negatives and
    ''' has no minus sign, so -1234.5 displays as 1,234.5.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As GridExCol()
        Return New GridExCol() _
            {New GridExCol(POH.Prop.OrderRef.Name, String.Empty, String.Empty, AggregateFunction.Count), _
             New GridExCol(POH.Prop.SuppCode.Name, False), _
             New GridExCol(POH.Prop.OrderDate.Name, String.Empty, False), _
             New GridExCol(POH.Prop.OrderPrd.Name, False), _
                New GridExCol(POH.Prop.SecondRef.Name), _
                New GridExCol(POH.Prop.TransType.Name, False), _
             New GridExCol(POH.Prop.DelAdd.Name), _
             New GridExCol(POH.Prop.Comments.Name, False), _
                New GridExCol(POH.Prop.AckRef.Name, False), _
                New GridExCol(POH.Prop.AckDate.Name, False), _
                New GridExCol(POH.Prop.DelDate.Name, False), _
                New GridExCol(POH.Prop.DelAdvisd.Name, False), _
             New GridExCol(POH.Prop.OrderVal.Name, String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False), _
             New GridExCol(POH.Prop.OrderQty.Name, String.Empty, Helper.Context.velvatixContext.FormatStr_OtherAmount), _
             New GridExCol(POH.Prop.AnalM0.Name, "M0"), _
             New GridExCol(POH.Prop.AnalM1.Name, "M1"), _
             New GridExCol(POH.Prop.AnalM2.Name, "M2"), _
             New GridExCol(POH.Prop.AnalM3.Name, "M3"), _
             New GridExCol(POH.Prop.AnalM4.Name, "M4"), _
             New GridExCol(POH.Prop.AnalM5.Name, "M5"), _
             New GridExCol(POH.Prop.AnalM6.Name, "M6"), _
             New GridExCol(POH.Prop.AnalM7.Name, "M7"), _
             New GridExCol(POH.Prop.AnalM8.Name, "M8"), _
             New GridExCol(POH.Prop.AnalM9.Name, "M9"), _
                New GridExCol(POH.Prop.ExSuppCode1.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExSuppCode2.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText1.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText2.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText3.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText4.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText5.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText6.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExText7.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExVal1.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExVal2.Name) With {._hide = True}, _
                New GridExCol(POH.Prop.ExVal3.Name) With {._hide = True}}
    End Function

    ''' <summary>
    ''' Columns for the line grid. Value1 to Value17 set _hide to False explicitly. The
    ''' goods-received, account, receipt, asset and movement columns are created hidden.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As GridExCol()
        Return New GridExCol() _
            {New GridExCol(POI.Prop.TransLine.Name), _
                New GridExCol(POI.Prop.Location.Name), _
                New GridExCol(POI.Prop.ItemCode.Name), _
                New GridExCol(POI.Prop.SuppItemCode.Name), _
                New GridExCol(POI.Prop.SuppDescr.Name), _
                New GridExCol(POI.Prop.SuppItemCode.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.PurchQty.Name), _
                New GridExCol(POI.Prop.PurchUnit.Name), _
                New GridExCol(POI.Prop.StockQty.Name), _
                New GridExCol(POI.Prop.BaseCost.Name), _
                New GridExCol(POI.Prop.Value1.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value2.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value3.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value4.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value5.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value6.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value7.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value8.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value9.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value10.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value11.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value12.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value13.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value14.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value15.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value16.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.Value17.Name) With {._hide = False}, _
                New GridExCol(POI.Prop.AnalM0.Name, "M0"), _
                New GridExCol(POI.Prop.AnalM1.Name, "M1"), _
                New GridExCol(POI.Prop.AnalM2.Name, "M2"), _
                New GridExCol(POI.Prop.AnalM3.Name, "M3"), _
                New GridExCol(POI.Prop.AnalM4.Name, "M4"), _
                New GridExCol(POI.Prop.AnalM5.Name, "M5"), _
                New GridExCol(POI.Prop.AnalM6.Name, "M6"), _
                New GridExCol(POI.Prop.AnalM7.Name, "M7"), _
                New GridExCol(POI.Prop.AnalM8.Name, "M8"), _
                New GridExCol(POI.Prop.AnalM9.Name, "M9"), _
                New GridExCol(POI.Prop.GrnRef.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.GrnDate.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.AccntCode.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.ReceiptRef.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.AssetCode.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.AssetSub.Name) With {._hide = True}, _
                New GridExCol(POI.Prop.MovementValue.Name) With {._hide = True}}
    End Function

#End Region

#Region "Methods"
    Public Overrides Function GetIdValue() As Object
        ' A fixed identifier string, so every instance of this screen reports the same id.
        Return "POIUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            ' Reuses the "POE" image resource for this screen's icon.
            Return velvatixRes.ResImg("POE", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' A custom title, when one is set, replaces the default name. This name is also the
            ' title of the invalid-lines preview in RouteCommand.
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If

            Return "Purchase Order Import"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then
                ' With no custom title, e.g. _customTitle "Q1", the result is ResStr("Purchase
                ' Order Import") & "-" & ResStr("Q1"); only the default text is returned when it
                ' is empty or Nothing.
                Return ResStr("Purchase Order Import")
            End If

            Return String.Concat(ResStr("Purchase Order Import"), "-", ResStr(_customTitle))
        End Get
    End Property

    'Imports from DashBoard
    Public Sub New(ByVal args As velvatixCmdArgs)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The command context is the full type name of POH, and the security key is built from it
        ' with ".Import" appended.
        _commandContext = GetType(POH).ToString
        'In context of SecObject in velvatix.POH, change "PreviewOnly" to "Import"
        Me.SecurityKey = Me._commandContext & ".Import"

        ' Only a MasterDetailSet is accepted; any other BO, or no args, leaves _dataset unset so
        ' RefreshUIPart falls through to the file or base path.
        If Not args Is Nothing AndAlso Not args.BO Is Nothing Then
            If TypeOf args.BO Is BO.MasterDetailSet Then
                _dataset = args.BO
                _workingMode = "Preview"
            End If
        End If

        ' Starts with an empty POHList so the casts in RouteCommand, ReadFile and ProcessPOI have
        ' a list before any import has run.
        _List = New POHList
    End Sub

    ''' <summary>
    ''' Handles this screen's commands itself and passes every other command to the base class. The
    ''' cursor is reset after the Try block, so it returns to the arrow even when a command throws.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If Me._List Is Nothing Then Exit Sub
                    ' Collects the headers whose IsValid is False, so the dialog shows only the
                    ' orders that failed validation.
                    Dim previewlist = (From line In DirectCast(_List, POHList) Where Not line.IsValid).ToList
                    Using preview As New PreviewList(previewlist, Me.IsolatedFileName, "")
                        preview.ShowDialog()
                    End Using

                Case "Post"
                    ' Posting is skipped entirely when the working mode is "PreviewOnly".
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim poiList = DirectCast(_List, POHList)
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    RunCommandBeforePosting()
                    ' The references returned by PostRevision are reused twice: joined with commas
                    ' for the status message, and passed to the post-import file step.
                    Dim lines As List(Of String) = DirectCast(poiList.PostRevision(False), List(Of String))
                    SendMsg(String.Join(",", lines.ToArray))
                    RunFormFlaggingAfterPosting(Nothing)
                    ProcessFileAfterImporting(lines)
                    ' The form is closed only after posting, flagging and file processing have all
                    ' completed without an exception; a failure keeps it open with the error
                    ' message.
                    Me.Close()
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation failures are both sent as a message and shown in an error dialog. Other
            ' exceptions are only sent as a message.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                velvatix.UI.ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If

        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()
        'Imports from DashBoard
        If _workingMode = "PreviewOnly" Then Me.ActionBar1.Visible = False
        ' Source priority is the dashboard dataset first, then a file name, and only then the base
        ' refresh.
        If Not _dataset Is Nothing Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                SendMsg(ResStr("ImportingFromDashBoard"))
                ' Replaces _List with headers built from the dataset's master and detail tables.
                ' The count message then reads this new list through a List(Of POH) cast.
                _List = POH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                SendMsg(String.Format(ResStr("Result_Transfer_In"), DirectCast(_List, List(Of POH)).Count, ResStr("DashBoard")))

            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                ' Only names ending in xls or xlsx are imported. For any other name, _List keeps
                ' its earlier contents, and BindBO still rebinds them.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(ResStr("ImportingFromFile"))
                    _List = POH.ImportFromExcelFile(Me._IFileName)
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
    ''' Appends the import result to the caller's message through the ByRef parameter. For a
    ''' non-Excel file, only a status message is sent; _List is left unchanged, yet it is still
    ''' bound and its existing count is reported against the file name.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        If Me._IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(ResStr("ImportingFromFile"))
            _List = POH.ImportFromExcelFile(Me._IFileName)
        Else
            SendMsg(ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        msg = msg & String.Format(ResStr("Result_Transfer_In"), DirectCast(_List, List(Of POH)).Count, Me._IFileName)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Private Sub ProcessPOI(ByVal info As CMDInfo)
        If Me._List Is Nothing Then Exit Sub
        ' Flattens the header list into a single DataTable named "POHList". Both branches below
        ' receive it wrapped in a one-item list.
        Dim tbl = List2Table.CreateTable(DirectCast(_List, IEnumerable), "POHList")

        Dim ds = New List(Of DataTable)
        ds.Add(tbl)

        'Run Template
        If info.SaveReport Then
            ' When the command asks to save a report, the table goes to the template runner.
            ' Otherwise it goes to validation and update together with the POHList itself.
            Me.RunTemplateBaseCommand(info, ds, Nothing, False)
        Else
            Me.Validate_UpdateBO(info, ds, DirectCast(_List, POHList))
        End If
    End Sub
#End Region ' Methods

End Class
End Namespace
