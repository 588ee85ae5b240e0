' Loads employee appraisal records into an EAHList, shows them in master and detail grids, and
' posts them. The constructor picks the source: a MasterDetailSet passed in the arguments is kept
' in _dataset and switches the working mode to "Preview", and RefreshUIPart then converts its
' master and detail tables. Without a dataset, the Excel file named by _IFileName is read, in
' RefreshUIPart or in ReadFile. Every path stores its result in the shared _List field, which
' BindBO, the ShowMarked and Post commands, and ProcessADHI all read back as an EAHList.
Imports System.Windows.Forms
Imports System.Linq

Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper

Namespace HR
Partial Public Class EAHIUI
    Inherits TransImportUI
    ''' <summary>
    ''' Header columns for the master grid, one per appraisal field; every entry passes False as its
    ''' second argument.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As GridExCol()
        Return {New GridExCol("AppraisalNo", False),
                New GridExCol("AppraisalDate", False),
                New GridExCol("PerformanceReviewCycle", False),
                New GridExCol("EmplCode", False),
                New GridExCol("AppraisalType", False),
                New GridExCol("WloId", False),
                New GridExCol("YearInPosition", False),
                New GridExCol("Superior", False),
                New GridExCol("SuperiorWloId", False),
                New GridExCol("SuperiorPosition", False),
                New GridExCol("ApprStatus", False),
                New GridExCol("DueDate", False)
                }
    End Function
    ''' <summary>
    ''' Detail columns repeat AppraisalNo, the field shared with the master columns, and end with
    ''' five numbered date, result and comment triples.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As GridExCol()
        Return {New GridExCol("LineNo", False),
                New GridExCol("AppraisalNo", False),
                New GridExCol("Code", False),
                New GridExCol("Descriptn", False),
                New GridExCol("Descriptn1", False),
                New GridExCol("Notes", False),
                New GridExCol("Rating", False),
                New GridExCol("SupervisorRating", False),
                New GridExCol("ActionBy", False),
                New GridExCol("AprDate1", False),
                New GridExCol("AprResult1", False),
                New GridExCol("AprComment1", False),
                New GridExCol("AprDate2", False),
                New GridExCol("AprResult2", False),
                New GridExCol("AprComment2", False),
                New GridExCol("AprDate3", False),
                New GridExCol("AprResult3", False),
                New GridExCol("AprComment3", False),
                New GridExCol("AprDate4", False),
                New GridExCol("AprResult4", False),
                New GridExCol("AprComment4", False),
                New GridExCol("AprDate5", False),
                New GridExCol("AprResult5", False),
                New GridExCol("AprComment5", False)
                }
    End Function
    Public Overrides Function GetIdValue() As Object
        Return "EAHIUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EAHI")
        End Get
    End Property

    ''' <summary>
    ''' A non-empty _customTitle replaces the default name, and PartTitle uses the same field.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then Return _customTitle
            Return "EAHImport"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Dim _str As String

            ' With _customTitle "X", the title is the translated "Employee's Appraisal Import"
            ' joined to the translated "X" by a hyphen.
            If String.IsNullOrEmpty(_customTitle) Then
                _str = SatResourceProxy.ResStr("Employee's Appraisal Import")
            Else
                _str = SatResourceProxy.ResStr("Employee's Appraisal Import") & "-" & SatResourceProxy.ResStr(_customTitle)
            End If

            Return _str
        End Get
    End Property
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()

        ' The security key is the full name of the EAH type with ".Import" appended, so import
        ' rights are checked separately from the EAH type's own context.
        _commandContext = GetType(EAH).ToString
        SecurityKey = _commandContext & ".Import"
        ' Only a MasterDetailSet is accepted; any other argument leaves _dataset as Nothing, so
        ' RefreshUIPart falls through to the file branch.
        If Not args Is Nothing AndAlso Not args.BO Is Nothing AndAlso TypeOf args.BO Is BO.MasterDetailSet Then
            _dataset = args.BO
            _workingMode = "Preview"
        End If
        ' Starting with an empty EAHList lets the commands and casts below work before any import
        ' has run.
        _List = New EAHList
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then
                        Return
                    End If
                    ' Only lines whose IsValid is false are shown, so the preview lists the rows
                    ' that would fail validation.
                    Dim _tmp As List(Of EAH) = (From line In CType(_List, EAHList) Where Not line.IsValid).ToList

                    Using preview As New PreviewList(_tmp, IsolatedFileName, "")
                        preview.ShowDialog()
                    End Using
                Case "Post"
                    ' No posting happens when the working mode is "PreviewOnly".
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim _eahList As EAHList = CType(_List, EAHList)
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                    RunCommandBeforePosting()
                    ' PostRevision returns a list of strings; it is joined with commas for the
                    ' message and also handed to ProcessFileAfterImporting.
                    Dim _result As List(Of String) = CType(_eahList.PostRevision(False), List(Of String))
                    SendMsg(String.Join(",", _result.ToArray))

                    RunFormFlaggingAfterPosting(Nothing)
                    ProcessFileAfterImporting(_result)
                    ' If any step above throws, the Catch block runs instead and the cursor is
                    ' restored after the Try.
                    Me.Close()
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation errors are also shown in a dialog; any other exception is only sent as a
            ' message.
            If TypeOf (ex) Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()
        If _workingMode = "PreviewOnly" Then
            ActionBar1.Visible = False
        End If
        ' Dataset input takes priority over a file name.
        If _dataset IsNot Nothing Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                _List = EAH.ImportFromDataTable(_dataset._master, _dataset._detail)

                BindBO()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, EAHList).Count,
                                SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                ' For a name without an xls or xlsx ending, _List keeps its earlier contents, but
                ' BindBO still rebinds it.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = EAH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' The list becomes a single DataTable named "EAHList"; SaveReport decides whether it feeds a
    ''' report template or is validated and used to update the list.
    ''' </summary>
    Private Sub ProcessADHI(ByVal info As BO.CMDInfo)
        If _List Is Nothing Then Return
        Dim _templateDT As DataTable = List2Table.CreateTable(CType(_List, EAHList), "EAHList")
        Dim _DT As New List(Of DataTable)
        _DT.Add(_templateDT)
        If info.SaveReport Then 'Open Report
            RunTemplateBaseCommand(info, _DT, Nothing, False)
        Else 'Set Command 
            Validate_UpdateBO(info, _DT, CType(_List, EAHList))
        End If
    End Sub

    ''' <summary>
    ''' Msg is passed by reference, and the import count is appended to whatever the caller already
    ''' put in it.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef Msg As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = EAH.ImportFromExcelFile(_IFileName)
        Else
            ' For other file types only a message is sent, and the count below reports the list
            ' that was already loaded.
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        Msg = Msg & String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, EAHList).Count, _IFileName)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
End Class

End Namespace
