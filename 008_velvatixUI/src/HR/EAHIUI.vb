' Imports employee appraisal records into a master grid and a detail grid, then posts them.
' Records come either from a MasterDetailSet handed to the constructor or from an Excel file named
' by _IFileName. Both paths replace _List and bind it to the grids. The Post command works on that
' same _List: it runs the pre-posting commands, posts revisions, reports the messages, flags
' forms, processes the file and closes the screen.
#Region "Imports"
Imports velvatix.BO
Imports velvatix.UI.ListViewExtension
Imports velvatix.Helper.spcExtensions

Imports Parts
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
#End Region

Namespace HR
Partial Public Class EAHIUI
    Inherits TransImportUI

#Region "Override"
    ''' <summary>
    ''' Master grid columns, one GridExCol per field name, each created with False as its second
    ''' argument.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As GridExCol()
        Return New GridExCol() {New GridExCol("AppraisalNo", False), New GridExCol("AppraisalDate", False),
                                    New GridExCol("PerformanceReviewCycle", False), New GridExCol("EmplCode", False), New GridExCol("AppraisalType", False), New GridExCol("WloId", False),
                                    New GridExCol("YearInPosition", False),
                                    New GridExCol("Superior", False), New GridExCol("SuperiorWloId", False), New GridExCol("SuperiorPosition", False),
                                    New GridExCol("ApprStatus", False), New GridExCol("DueDate", False)}
    End Function

    ''' <summary>
    ''' Detail columns hold five numbered AprDate/AprResult/AprComment triples, so supporting
    ''' another appraisal stage means adding three more columns in the same pattern.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As GridExCol()
        Return New GridExCol() {New GridExCol("LineNo", False), New GridExCol("AppraisalNo", False), New GridExCol("Code", False), New GridExCol("Descriptn", False),
                                New GridExCol("Descriptn1", False), New GridExCol("Notes", False), New GridExCol("Rating", False),
                                New GridExCol("SupervisorRating", False), New GridExCol("ActionBy", False),
                                New GridExCol("AprDate1", False), New GridExCol("AprResult1", False), New GridExCol("AprComment1", False),
                                New GridExCol("AprDate2", False), New GridExCol("AprResult2", False), New GridExCol("AprComment2", False),
                                New GridExCol("AprDate3", False), New GridExCol("AprResult3", False), New GridExCol("AprComment3", False),
                                New GridExCol("AprDate4", False), New GridExCol("AprResult4", False), New GridExCol("AprComment4", False),
                                New GridExCol("AprDate5", False), New GridExCol("AprResult5", False), New GridExCol("AprComment5", False)}
    End Function

    Public Overrides Function GetIdValue() As Object
        Return "EAHIUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EAHI", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' IIf evaluates both branches and returns Object, which is converted to String here; a
            ' Nothing or empty _customTitle falls back to "EAHImport".
            Return IIf(String.IsNullOrEmpty(_customTitle), "EAHImport", _customTitle)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' With _customTitle "X", the title becomes the localized base title, then "-", then
            ' the localized "X".
            Return IIf(String.IsNullOrEmpty(_customTitle), SatResourceProxy.ResStr("Employee's Appraisal Import"), SatResourceProxy.ResStr("Employee's Appraisal Import") & "-" & SatResourceProxy.ResStr(_customTitle))
        End Get
    End Property

#Region "Shared Method"
#End Region

    Public Sub New(args As velvatixCmdArgs)
        ' This call is required by the WebGUI Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _commandContext = GetType(BO.HR.EAH).ToString()
        ' The key is the full type name of BO.HR.EAH followed by ".Import".
        SecurityKey = _commandContext & ".Import"
        ' Only a MasterDetailSet in args.BO switches the screen to dataset input; any other
        ' argument leaves _dataset unset, so RefreshUIPart falls through to the file or base path.
        If Not args Is Nothing AndAlso Not args.BO Is Nothing AndAlso TypeOf (args.BO) Is MasterDetailSet Then
            _dataset = args.BO
            _workingMode = "Preview"
        End If
        ' _List starts as an empty EAHList, so ShowMarked and Post have a list to work on before
        ' any import.
        _List = New EAHList
    End Sub


    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Return
                    ' Rows whose IsValid is False are collected and shown in a dialog titled with
                    ' IsolatedFileName; Using disposes the dialog when it closes.
                    Dim l = (From o In _List Where Not o.IsValid Select o).ToList
                    Using dlg As New PreviewList(l, Me.IsolatedFileName, "")
                        dlg.ShowDialog()
                    End Using
                Case "Post"
                    ' In "PreviewOnly" mode, Post does nothing.
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim EAHlst As EAHList = _List
                    Me.Cursor = Cursors.WaitCursor

                    RunCommandBeforePosting()
                    ' PostRevision returns its messages, and they are joined with commas into one
                    ' status message.
                    Dim msgs As List(Of String) = EAHlst.PostRevision(False)

                    SendMsg(String.Join(",", msgs.ToArray()))

                    RunFormFlaggingAfterPosting(Nothing)

                    ProcessFileAfterImporting(msgs)

                    ' If any step before this throws, the screen stays open; the cursor is still
                    ' reset after the Try block.
                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            ' Validation exceptions are both sent as a message and shown in an error dialog; all
            ' other exceptions are only sent as a message.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then ActionBar1.Visible = False
        ' Input sources are tried in order: the dataset first, then the file name, then the base
        ' class.
        If Not _dataset Is Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                _List = BO.HR.EAH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                ' The count comes from casting _List to a List of EAH, and the message names the
                ' dashboard as the source.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, Global.System.Collections.Generic.List(Of velvatix.BO.HR.EAH)).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor

                ' Only names ending in xls or xlsx are imported; any other name keeps the previous
                ' _List, which is still rebound.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.HR.EAH.ImportFromExcelFile(_IFileName)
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
        If _List Is Nothing Then Return
        ' The list is flattened into a table named "EAHList", which either feeds a report template
        ' or goes through validation and update, depending on SaveReport.
        Dim dt As DataTable = BO.List2Table.CreateTable(_List, "EAHList")
        Dim tbls As New List(Of Data.DataTable)
        tbls.Add(dt)
        If info.SaveReport Then
            Me.RunTemplateBaseCommand(info, tbls, Nothing, False)
        Else
            Me.Validate_UpdateBO(info, tbls, _List)
        End If
    End Sub

    ''' <summary>
    ''' The result text is appended to the ByRef msg rather than replacing it.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Cursors.WaitCursor
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.HR.EAH.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        ' If 12 rows are read from a.xlsx, the formatted text carries 12 and the file name; for a
        ' non-Excel file, the count is that of the earlier list.
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, Global.System.Collections.Generic.List(Of BO.HR.EAH)).Count, _IFileName)
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
End Class

End Namespace
