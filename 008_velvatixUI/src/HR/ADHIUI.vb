' Loads records of type ADH into a two-grid import form, either from a master/detail dataset
' handed to the constructor or from an Excel file named by _IFileName, and then posts them. The
' constructor picks the source: a MasterDetailSet argument is stored in _dataset and sets the
' working mode, and RefreshUIPart reads from it before it falls back to the file. The grid column
' lists describe how master and detail rows are shown, and RouteCommand handles the marked-line
' preview and posting. _List is the shared state: every method casts it to ADHList, so it must
' hold one whenever those casts run.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class ADHIUI
	Inherits velvatix.UI.TransImportUI

    ''' <summary>
    ''' Columns for the master grid, in display order. AdvNo is the only column built with an
    ''' aggregate (Count); every other column uses the two-argument form with False.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() _
        {New velvatix.UI.ListViewExtension.GridExCol("AdvNo", "", "", AggregateFunction.Count, False),
            New velvatix.UI.ListViewExtension.GridExCol("AdvDate", False),
            New velvatix.UI.ListViewExtension.GridExCol("Period", False),
            New velvatix.UI.ListViewExtension.GridExCol("EmplCode", False),
            New velvatix.UI.ListViewExtension.GridExCol("ReceivedBy", False),
            New velvatix.UI.ListViewExtension.GridExCol("Purpose", False),
            New velvatix.UI.ListViewExtension.GridExCol("ApprovedBy", False),
            New velvatix.UI.ListViewExtension.GridExCol("ApprovedDate", False),
            New velvatix.UI.ListViewExtension.GridExCol("SubmitBy", False),
            New velvatix.UI.ListViewExtension.GridExCol("SubmitDate", False),
            New velvatix.UI.ListViewExtension.GridExCol("VerifiedBy", False),
            New velvatix.UI.ListViewExtension.GridExCol("VerifiedDate", False),
            New velvatix.UI.ListViewExtension.GridExCol("TxnAmount", False),
            New velvatix.UI.ListViewExtension.GridExCol("Value1", False),
            New velvatix.UI.ListViewExtension.GridExCol("Value2", False),
            New velvatix.UI.ListViewExtension.GridExCol("Value3", False),
            New velvatix.UI.ListViewExtension.GridExCol("Value4", False),
            New velvatix.UI.ListViewExtension.GridExCol("Value5", False),
            New velvatix.UI.ListViewExtension.GridExCol("ExtDesc1", False),
            New velvatix.UI.ListViewExtension.GridExCol("ExtDesc2", False),
            New velvatix.UI.ListViewExtension.GridExCol("ExtDesc3", False)}
    End Function

    ''' <summary>
    ''' Columns for the detail grid. NcAd0 to NcAd9 are all hidden through _hide. NcAd0 and NcAd1
    ''' pass False, while NcAd2 to NcAd9 and Notes pass True.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() _
               {New velvatix.UI.ListViewExtension.GridExCol("LineNo", False),
            New velvatix.UI.ListViewExtension.GridExCol("AdvNo", False),
            New velvatix.UI.ListViewExtension.GridExCol("ExpDate", False),
            New velvatix.UI.ListViewExtension.GridExCol("ExpDoc", False),
            New velvatix.UI.ListViewExtension.GridExCol("PurposeOfExp", False),
            New velvatix.UI.ListViewExtension.GridExCol("TxnAmount", False),
            New velvatix.UI.ListViewExtension.GridExCol("ConvCode", False),
            New velvatix.UI.ListViewExtension.GridExCol("Amount", False),
            New velvatix.UI.ListViewExtension.GridExCol("MemoAmt", False),
            New velvatix.UI.ListViewExtension.GridExCol("BudgetCode", False),
            New velvatix.UI.ListViewExtension.GridExCol("DrAccnt", False),
            New velvatix.UI.ListViewExtension.GridExCol("CrAccnt", False),
            New velvatix.UI.ListViewExtension.GridExCol("NcAd0", False) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd1", False) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd2", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd3", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd4", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd5", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd6", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd7", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd8", True) With {._hide = True},
            New velvatix.UI.ListViewExtension.GridExCol("NcAd9", True) With {._hide = True},
               New velvatix.UI.ListViewExtension.GridExCol("Notes", True)}
    End Function

	''' <summary>
	''' A constant id, so it does not depend on the loaded data or on _customTitle.
	''' </summary>
	Public Overrides Function GetIdValue() As Object
		Return "ADHIUI"
	End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("ADHI", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' A non-empty _customTitle replaces the default name; Nothing or "" falls back to "ADHImport".
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then Return _customTitle
            Return "ADHImport"
        End Get
    End Property

    ''' <summary>
    ''' Both parts are translated. For example, a _customTitle of "Q1" gives the translated base
    ''' title, then "-", then the translation of "Q1".
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then Return SatResourceProxy.ResStr("Employee's Advance Import")
            Return SatResourceProxy.ResStr("Employee's Advance Import") & "-" & SatResourceProxy.ResStr(_customTitle)
        End Get
    End Property

    ''' <summary>
    ''' The security key is the full type name of ADH plus ".Import", for example
    ''' "velvatix.BO.HR.ADH.Import". _List is set to an empty ADHList last, so in dataset mode it
    ''' stays empty until RefreshUIPart replaces it.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        _commandContext = GetType(velvatix.BO.HR.ADH).ToString
        SecurityKey = _commandContext & ".Import"
        If args IsNot Nothing AndAlso args.BO IsNot Nothing AndAlso TypeOf args.BO Is BO.MasterDetailSet _
        Then
            _dataset = args.BO
            _workingMode = "Preview"
        End If
        _List = New BO.HR.ADHList
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                ' Only lines whose IsValid is False go to the preview dialog. The Using block
                ' disposes the dialog once the modal ShowDialog returns.
                Case "ShowMarked"
                    If _List Is Nothing Then Return
                    Dim mList As List(Of BO.HR.ADH) = (From line In CType(_List, BO.HR.ADHList)
                                                    Where Not line.IsValid
                                                    Select line).ToList

                    Using dlg = New PreviewList(mList, Me.IsolatedFileName, "")
                        dlg.ShowDialog()
                    End Using
                ' Posting is skipped when the mode is "PreviewOnly". The order matters: the
                ' pre-post command runs first, then PostRevision(False) returns messages. Those
                ' messages are joined with commas for the status line and are also passed on for
                ' file handling before the form closes.
                Case "Post"
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim mList = CType(_List, BO.HR.ADHList)
                    Me.Cursor = Cursors.WaitCursor
                    Dim msgs As List(Of String)
                    RunCommandBeforePosting()
                    msgs = mList.PostRevision(False)
                    SendMsg(String.Join(",", msgs.ToArray))
                    RunFormFlaggingAfterPosting(Nothing)
                    ProcessFileAfterImporting(msgs)
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation failures are also shown in an error dialog, while other exceptions are
            ' only reported through SendMsg. In both cases the form stays open, because Me.Close
            ' is not reached.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        ' Needed because an exception skips the cursor reset inside the Post branch.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sources are tried in a fixed order: the dashboard dataset first, then the import file, and
    ''' only if neither is set the base class refresh.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then ActionBar1.Visible = False
        If _dataset IsNot Nothing Then 'Item loaded from DashBoard
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' Rebuilds _List from the dataset's master and detail tables. The reported count
                ' is the size of the new list, shown with the translated "DashBoard" label.
                _List = BO.HR.ADH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.HR.ADHList).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Only names ending in xls or xlsx are imported. Any other file leaves _List as it
                ' was, but BindBO still runs on it.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.HR.ADH.ImportFromExcelFile(_IFileName)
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

    ''' <summary>
    ''' Wraps the whole list as one table named "ADHList". SaveReport decides whether that table
    ''' goes to the template command or to validation and update against the same ADHList.
    ''' </summary>
    Private Sub ProcessADHI(info As BO.CMDInfo)
        If _List Is Nothing Then Return
        Dim masterTable = BO.List2Table.CreateTable(CType(_List, BO.HR.ADHList), "ADHList")
        Dim List As New List(Of DataTable) From {masterTable}
        If info.SaveReport Then
            RunTemplateBaseCommand(info, List, Nothing, False)
        Else
            Validate_UpdateBO(info, List, CType(_List, BO.HR.ADHList))
        End If
    End Sub

    ''' <summary>
    ''' msg is passed ByRef, so the result line is appended to whatever text the caller already
    ''' holds instead of replacing it.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Cursors.WaitCursor
        ' Same extension test as in RefreshUIPart. Here a non-Excel file only produces a status
        ' message.
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.HR.ADH.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        ' For a file that is not Excel, _List is not replaced, so the count reported is zero.
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), If(_IFileName.MatchesRegExp("xls$|xlsx$", True), CType(_List, BO.HR.ADHList).Count, 0), _IFileName)
        Me.Cursor = Cursors.Arrow
    End Sub
End Class

End Namespace
