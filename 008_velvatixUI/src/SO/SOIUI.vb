' Drives a sales order import screen on top of TransImportUI: orders come either from a
' MasterDetailSet passed in the constructor arguments or from an Excel file named in _IFileName,
' and are turned into an SOHList kept in _List and bound to the grids. RefreshUIPart and ReadFile
' fill _List, and RouteCommand then acts on it. "ShowMarked" previews the invalid orders, and
' "Post" posts them, reports the result, runs the after-post steps and closes the screen. Any
' other command goes to the base class. GridExCol_Master and GridExCol_Detail supply the column
' layouts for the order header grid and the line grid.
Imports velvatix.Helper
Imports velvatix.BO.SO
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms


Namespace SO
Partial Public Class SOIUI
    Inherits TransImportUI

    ''' <summary>
    ''' Builds the header grid layout of 32 columns. OrderNo is the only column given an aggregate
    ''' function (Count), and the ExCustCode, ExText and ExVal columns are created but marked hidden
    ''' through _hide.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As ListViewExtension.GridExCol()
        ' The bound 31 gives indices 0 to 31, so adding a column means raising this bound, and any
        ' index left unassigned stays Nothing in the returned array.
        Dim colArr(31) As ListViewExtension.GridExCol
        colArr(0) = New ListViewExtension.GridExCol("OrderNo", "", "", AggregateFunction.Count, False)
        colArr(1) = New ListViewExtension.GridExCol("CustCode", False)
        colArr(2) = New ListViewExtension.GridExCol("OrderDate", "", False)
        colArr(3) = New ListViewExtension.GridExCol("CustRef", False)
        colArr(4) = New ListViewExtension.GridExCol("TransCode", False)
        colArr(5) = New ListViewExtension.GridExCol("DelivAdd", False)
        colArr(6) = New ListViewExtension.GridExCol("Comments", False)
        colArr(7) = New ListViewExtension.GridExCol("PickDate", False)
        colArr(8) = New ListViewExtension.GridExCol("AckDate", False)
        colArr(9) = New ListViewExtension.GridExCol("DelDate", False)
        colArr(10) = New ListViewExtension.GridExCol("AnalM0", "M0", True)
        colArr(11) = New ListViewExtension.GridExCol("AnalM1", "M1", True)
        colArr(12) = New ListViewExtension.GridExCol("AnalM2", "M2", True)
        colArr(13) = New ListViewExtension.GridExCol("AnalM3", "M3", True)
        colArr(14) = New ListViewExtension.GridExCol("AnalM4", "M4", True)
        colArr(15) = New ListViewExtension.GridExCol("AnalM5", "M5", True)
        colArr(16) = New ListViewExtension.GridExCol("AnalM6", "M6", True)
        colArr(17) = New ListViewExtension.GridExCol("AnalM7", "M7", True)
        colArr(18) = New ListViewExtension.GridExCol("AnalM8", "M8", True)
        colArr(19) = New ListViewExtension.GridExCol("AnalM9", "M9", True)
        colArr(20) = New ListViewExtension.GridExCol("ExCustCode1", True) With {._hide = True}
        colArr(21) = New ListViewExtension.GridExCol("ExCustCode2", True) With {._hide = True}
        colArr(22) = New ListViewExtension.GridExCol("ExText1", True) With {._hide = True}
        colArr(23) = New ListViewExtension.GridExCol("ExText2", True) With {._hide = True}
        colArr(24) = New ListViewExtension.GridExCol("ExText3", True) With {._hide = True}
        colArr(25) = New ListViewExtension.GridExCol("ExText4", True) With {._hide = True}
        colArr(26) = New ListViewExtension.GridExCol("ExText5", True) With {._hide = True}
        colArr(27) = New ListViewExtension.GridExCol("ExText6", True) With {._hide = True}
        colArr(28) = New ListViewExtension.GridExCol("ExText7", True) With {._hide = True}
        colArr(29) = New ListViewExtension.GridExCol("ExVal1", True) With {._hide = True}
        colArr(30) = New ListViewExtension.GridExCol("ExVal2", True) With {._hide = True}
        colArr(31) = New ListViewExtension.GridExCol("ExVal3", True) With {._hide = True}
        Return colArr
    End Function

    ''' <summary>
    ''' Builds the line grid layout of 43 columns. The twenty Value columns and the trailing DNoteNo
    ''' to MovementValue columns are hidden, while the item columns and AnalM0 to AnalM9 stay
    ''' visible.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As ListViewExtension.GridExCol()
        ' The bound 42 gives indices 0 to 42; it must grow with every column added below.
        Dim colArr(42) As ListViewExtension.GridExCol
        colArr(0) = New ListViewExtension.GridExCol("TransLine", True)
        colArr(1) = New ListViewExtension.GridExCol("Location", True)
        colArr(2) = New ListViewExtension.GridExCol("ItemCode", True)
        colArr(3) = New ListViewExtension.GridExCol("Descriptn", True)
        colArr(4) = New ListViewExtension.GridExCol("SaleQty", True)
        colArr(5) = New ListViewExtension.GridExCol("UnitSale", True)
        colArr(6) = New ListViewExtension.GridExCol("StkQty", True)
        '----------------
        colArr(7) = New ListViewExtension.GridExCol("Value1", True) With {._hide = True}
        colArr(8) = New ListViewExtension.GridExCol("Value2", True) With {._hide = True}
        colArr(9) = New ListViewExtension.GridExCol("Value3", True) With {._hide = True}
        colArr(10) = New ListViewExtension.GridExCol("Value4", True) With {._hide = True}
        colArr(11) = New ListViewExtension.GridExCol("Value5", True) With {._hide = True}
        colArr(12) = New ListViewExtension.GridExCol("Value6", True) With {._hide = True}
        colArr(13) = New ListViewExtension.GridExCol("Value7", True) With {._hide = True}
        colArr(14) = New ListViewExtension.GridExCol("Value8", True) With {._hide = True}
        colArr(15) = New ListViewExtension.GridExCol("Value9", True) With {._hide = True}
        colArr(16) = New ListViewExtension.GridExCol("Value10", True) With {._hide = True}
        colArr(17) = New ListViewExtension.GridExCol("Value11", True) With {._hide = True}
        colArr(18) = New ListViewExtension.GridExCol("Value12", True) With {._hide = True}
        colArr(19) = New ListViewExtension.GridExCol("Value13", True) With {._hide = True}
        colArr(20) = New ListViewExtension.GridExCol("Value14", True) With {._hide = True}
        colArr(21) = New ListViewExtension.GridExCol("Value15", True) With {._hide = True}
        colArr(22) = New ListViewExtension.GridExCol("Value16", True) With {._hide = True}
        colArr(23) = New ListViewExtension.GridExCol("Value17", True) With {._hide = True}
        colArr(24) = New ListViewExtension.GridExCol("Value18", True) With {._hide = True}
        colArr(25) = New ListViewExtension.GridExCol("Value19", True) With {._hide = True}
        colArr(26) = New ListViewExtension.GridExCol("Value20", True) With {._hide = True}
        colArr(27) = New ListViewExtension.GridExCol("AnalM0", "M0", True)
        colArr(28) = New ListViewExtension.GridExCol("AnalM1", "M1", True)
        colArr(29) = New ListViewExtension.GridExCol("AnalM2", "M2", True)
        colArr(30) = New ListViewExtension.GridExCol("AnalM3", "M3", True)
        colArr(31) = New ListViewExtension.GridExCol("AnalM4", "M4", True)
        colArr(32) = New ListViewExtension.GridExCol("AnalM5", "M5", True)
        colArr(33) = New ListViewExtension.GridExCol("AnalM6", "M6", True)
        colArr(34) = New ListViewExtension.GridExCol("AnalM7", "M7", True)
        colArr(35) = New ListViewExtension.GridExCol("AnalM8", "M8", True)
        colArr(36) = New ListViewExtension.GridExCol("AnalM9", "M9", True)
        colArr(37) = New ListViewExtension.GridExCol("DNoteNo", True) With {._hide = True}
        colArr(38) = New ListViewExtension.GridExCol("AccntCode", True) With {._hide = True}
        colArr(39) = New ListViewExtension.GridExCol("AssetCode", True) With {._hide = True}
        colArr(40) = New ListViewExtension.GridExCol("AssetSub", True) With {._hide = True}
        colArr(41) = New ListViewExtension.GridExCol("AssetInd", True) With {._hide = True}
        colArr(42) = New ListViewExtension.GridExCol("MovementValue", True) With {._hide = True}
        Return colArr
    End Function


    ''' <summary>
    ''' Returns a constant, so every instance of this screen reports the same identity.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "SOIUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SOE", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Falls back to the fixed text when no custom title is set; ShowMarked also uses this value as
    ''' the title of its preview window.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If
            Return "Sales Order Import"
        End Get
    End Property

    ''' <summary>
    ''' Both parts are passed through the resource lookup. For example, with _customTitle "Weekly"
    ''' the title is the translated "Sales Order Import", a dash, then the translated "Weekly".
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then
                Return SatResourceProxy.ResStr("Sales Order Import")
            Else
                Return SatResourceProxy.ResStr("Sales Order Import") & "-" &
                    SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property


    ''' <summary>
    ''' The command context and the security key are both taken from the SOH type name.
    ''' </summary>
    Sub New(args As velvatixCmdArgs)
        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _commandContext = GetType(SOH).ToString()
        ' The security key is the full SOH type name with ".Import" appended.
        Me.SecurityKey = GetType(SOH).ToString() + ".Import"
        ' Only a MasterDetailSet is taken as preloaded data. Any other argument leaves _dataset
        ' unset, so RefreshUIPart falls back to the file or to the base behaviour.
        If args IsNot Nothing AndAlso args.BO IsNot Nothing AndAlso TypeOf args.BO Is MasterDetailSet Then
            _dataset = args.BO
            _workingMode = "Preview"
        End If
        ' Starting with an empty SOHList means Post and ShowMarked act on a list even before any
        ' import has run.
        _List = New SOHList
    End Sub

    ''' <summary>
    ''' Handles ShowMarked and Post here and passes every other command to the base class.
    ''' Exceptions are reported instead of being thrown, and the cursor is reset at the end on every
    ''' path.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then
                        Exit Sub
                    End If
                    ' Picks only the orders whose IsValid is False, so the preview lists just the
                    ' rejected entries.
                    Dim slist = CType(_List, SOHList).Where(Function(line) line.IsValid = False).ToList
                    Using pfrm As New PreviewList(slist, IsolatedFileName, "")
                        pfrm.ShowDialog()
                    End Using
                    ' Leaving the Try skips the base RouteCommand call, so the command is not
                    ' handled a second time.
                    Exit Try
                Case "Post"
                    ' Posting is skipped only when _workingMode is exactly "PreviewOnly".
                    If _workingmode = "PreviewOnly" Then Exit Try
                    Dim slist = CType(_List, SOHList)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    ' PostRevision returns a list of messages, which are sent on as one
                    ' comma-separated string.
                    Dim msgList = slist.PostRevision(False)
                    SendMsg(String.Join(",", msgList.ToArray()))
                    ' Flagging runs before the file handling, and both run before Close. An
                    ' exception in either one skips Close and lands in the Catch.
                    RunFormFlaggingAfterPosting(Nothing)
                    ProcessFileAfterImporting(msgList)
                    Close()
                    Me.Cursor = Cursors.Arrow
                    Exit Try

            End Select
            ' Reached only by commands not handled above, because both handled cases leave the Try
            ' first.
            MyBase.RouteCommand(cmd)
        Catch ex As Exception
            ' Validation failures are also shown in an error dialog, while any other exception is
            ' only sent as a message.
            If TypeOf (ex) Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Picks the data source in this order: the preloaded dataset first, then the file name, and
    ''' otherwise the base refresh.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then
            Me.ActionBar1.Visible = False
        End If
        If _dataset IsNot Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))

                ' Replaces _List with orders built from the dataset's master and detail tables.
                _List = SOH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                ' Reports the number of imported orders, with the translated "DashBoard" text as
                ' the source.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, SOHList).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' When the file name ends in neither xls nor xlsx, _List keeps its previous
                ' contents, but BindBO still runs.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = SOH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' Appends its result to the caller's msg by reference instead of returning it.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Cursors.WaitCursor
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = SOH.ImportFromExcelFile(_IFileName)
        Else
            ' For other file types only a message is sent, so the count added to msg below is that
            ' of the list already held.
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        ' For example, 12 orders read from a file named orders.xlsx fill the Result_Transfer_In
        ' format with 12 and that file name.
        msg = msg & String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, SOHList).Count, _IFileName)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Converts _List into a single DataTable named "SOHList" and hands it on in a list. When
    ''' info.SaveReport is set it runs the template command, and otherwise it validates and updates
    ''' against the same list.
    ''' </summary>
    Private Sub ProcessSOI(info As CMDInfo)
        If _List Is Nothing Then Exit Sub
        Dim dt5 = List2Table.CreateTable(CType(_list, SOHList), "SOHList")
        Dim dtList As New List(Of DataTable)
        dtList.Add(dt5)
        If info.SaveReport Then
            RunTemplateBaseCommand(info, dtList, Nothing, False)
        Else
            Validate_UpdateBO(info, dtList, CType(_List, SOHList))
        End If
    End Sub

End Class
End Namespace
