' Imports and posts employee advance transactions (ADH records). Records are loaded either from a
' master-detail dataset handed in at construction or from an Excel file, then bound for review.
' The constructor sets _commandContext, _dataset and _workingMode, and RefreshUIPart and
' RouteCommand later read them. RefreshUIPart prefers the dataset over _IFileName and falls back
' to the base class when neither is set. Posting runs pre-posting commands, PostRevision, form
' flagging and file processing in that order, then closes the form.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class ADHIUI
    Inherits TransImportUI


#Region "UI Override"

    Public Overrides Function GridExCol_Master() As GridExCol()
        ' Master grid columns in display order; AdvNo is the only column given an aggregate, a
        ' count.
        Dim ucl() As GridExCol = {
            New GridExCol("AdvNo", "", "", AggregateFunction.Count, False),
            New GridExCol("AdvDate", False),
            New GridExCol("Period", False),
            New GridExCol("EmplCode", False),
            New GridExCol("ReceivedBy", False),
            New GridExCol("Purpose", False),
            New GridExCol("ApprovedBy", False),
            New GridExCol("ApprovedDate", False),
            New GridExCol("SubmitBy", False),
            New GridExCol("SubmitDate", False),
            New GridExCol("VerifiedBy", False),
            New GridExCol("VerifiedDate", False),
            New GridExCol("TxnAmount", False),
            New GridExCol("Value1", False),
            New GridExCol("Value2", False),
            New GridExCol("Value3", False),
            New GridExCol("Value4", False),
            New GridExCol("Value5", False),
            New GridExCol("ExtDesc1", False),
            New GridExCol("ExtDesc2", False),
            New GridExCol("ExtDesc3", False)}
        Return ucl
    End Function

    Public Overrides Function GridExCol_Detail() As GridExCol()
        ' Detail grid columns; NcAd0 through NcAd9 stay in the column set but are hidden through
        ' _hide.
        Dim ucl() As GridExCol = {
            New GridExCol("LineNo", False),
            New GridExCol("AdvNo", False),
            New GridExCol("ExpDate", False),
            New GridExCol("ExpDoc", False),
            New GridExCol("PurposeOfExp", False),
            New GridExCol("TxnAmount", False),
            New GridExCol("ConvCode", False),
            New GridExCol("Amount", False),
            New GridExCol("MemoAmt", False),
            New GridExCol("BudgetCode", False),
            New GridExCol("DrAccnt", False),
            New GridExCol("CrAccnt", False),
            New GridExCol("NcAd0", False) With {._hide = True},
            New GridExCol("NcAd1", False) With {._hide = True},
            New GridExCol("NcAd2", True) With {._hide = True},
            New GridExCol("NcAd3", True) With {._hide = True},
            New GridExCol("NcAd4", True) With {._hide = True},
            New GridExCol("NcAd5", True) With {._hide = True},
            New GridExCol("NcAd6", True) With {._hide = True},
            New GridExCol("NcAd7", True) With {._hide = True},
            New GridExCol("NcAd8", True) With {._hide = True},
            New GridExCol("NcAd9", True) With {._hide = True},
            New GridExCol("Notes", True)}
        Return ucl
    End Function

    Public Overrides Function GetIdValue() As Object
        Return "ADHIUI"
    End Function

    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("ADHI")
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' A non-empty _customTitle replaces the default name; ShowMarked passes this name to
            ' PreviewList.
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            Else
                Return "ADHImport"
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then
                Return SatResourceProxy.ResStr("Employee's Advance Import")
            Else
                ' Each part is localized separately before joining, e.g. custom title "Q1" gives
                ' the localized base title, then "-", then the localized "Q1".
                Return SatResourceProxy.ResStr("Employee's Advance Import") + "-" + SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property
#End Region

    Sub New(args As velvatixCmdArgs)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The full type name of ADH becomes the command context, and the security key appends
        ' ".Import" to it, e.g. "velvatix.BO.HR.ADH.Import".
        _commandContext = GetType(velvatix.BO.HR.ADH).ToString
        SecurityKey = _commandContext + ".Import"

        ' Only a MasterDetailSet business object switches to "Preview" and supplies _dataset; any
        ' other argument leaves _dataset Nothing, so RefreshUIPart reads from _IFileName instead.
        If args IsNot Nothing AndAlso args.BO IsNot Nothing AndAlso TypeOf args.BO Is MasterDetailSet Then
            _dataset = CType(args.BO, MasterDetailSet)
            _workingMode = "Preview"
        End If
        ' An empty list exists from the start, so commands that cast _List to ADHList have an
        ' object before any import.
        _List = New ADHList
    End Sub

#Region "Routine command"

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Only records failing validation are collected, so the preview shows just the
                    ' rows blocking a clean post.
                    Dim V = (From m In CType(_List, ADHList) Where Not m.IsValid).ToList
                    Using prvF As New PreviewList(V, Me.IsolatedFileName)
                        prvF.ShowDialog()
                    End Using
                Case "Post"
                    ' Posting is blocked only when the mode is exactly "PreviewOnly"; the
                    ' "Preview" mode set by the constructor still allows it.
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim lst = CType(_List, ADHList)
                    Me.Cursor = Cursors.WaitCursor
                    RunCommandBeforePosting()
                    ' The messages from PostRevision are shown comma-joined and also handed to
                    ' ProcessFileAfterImporting.
                    Dim msg = lst.PostRevision()
                    SendMsg(String.Join(",", msg.ToArray))
                    RunFormFlaggingAfterPosting()
                    ProcessFileAfterImporting(msg)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation failures raise a dialog as well as a message; other exceptions are only
            ' reported through SendMsg.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then ActionBar1.Visible = False
        If _dataset IsNot Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' Dataset import takes priority over a file name; the count reported afterwards is
                ' the size of the new list.
                _List = ADH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, List(Of ADH)).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Only names ending in xls or xlsx are read; any other file leaves _List
                ' unchanged, but it is still rebound.
                If _IFileName.MatchesRegExp("xls$|xlsx$") Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = ADH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    Private Sub ProcessADHI(info As CMDInfo)
        If _List Is Nothing Then Exit Sub
        ' The whole list becomes a single table named "ADHList", which is the only entry in the
        ' table list.
        Dim dt As DataTable = List2Table.CreateTable(CType(_List, ADHList), "ADHList")
        Dim lsdts As New List(Of DataTable)
        lsdts.Add(dt)
        ' SaveReport selects the template report path; otherwise the tables go to
        ' Validate_UpdateBO together with the list.
        If info.SaveReport Then
            RunTemplateBaseCommand(info, lsdts)
        Else
            Validate_UpdateBO(info, lsdts, CType(_List, ADHList))
        End If
    End Sub

    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Cursors.WaitCursor
        If _IFileName.MatchesRegExp("xls$|xlsx$") Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = ADH.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        ' Appends to the caller's msg rather than replacing it; a non-Excel file reports a count
        ' of 0, while an Excel file with 12 records reports 12 alongside the file name.
        msg += String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), If(_IFileName.MatchesRegExp("xls$|xlsx$"), CType(_List, List(Of ADH)).Count, 0), _IFileName)
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
