' Shows payroll import rows in a grid and posts them. The rows come either from a DataTable passed
' in the constructor arguments, which RefreshUIPart imports ahead of anything else, or from an
' Excel or XML file named by _IFileName, which RefreshUIPart and ReadFile read. Both paths put an
' EPRList in _List and call BindBO. Post posts the list at once when it has lines and is valid;
' otherwise a ConfirmDialog named "Post" asks first, and DialogClosed does the posting on OK. The
' grid layout is restored under IsolatedFileName, and the column headers are taken from the HR
' labels.
Imports velvatix.Helper

Namespace HR

Partial Public Class EPIUI : Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Every instance returns the same fixed "EPIUI" identifier.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "EPIUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EPR", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Key under which the grid layout is loaded: the custom title when one is set, otherwise
    ''' "PayrollImport", so screens with different custom titles keep separate layouts.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If

            Return "PayrollImport"
        End Get
    End Property

    ''' <summary>
    ''' Localized "Payroll Import", with the localized custom title appended after a dash when one
    ''' is set; for example, the custom title "Monthly" gives "Payroll Import-Monthly" before
    ''' translation.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then
                Return SatResourceProxy.ResStr("Payroll Import")
            Else
                Return SatResourceProxy.ResStr("Payroll Import") & "-" & SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property

    ''' <summary>
    ''' MakeupMyButtons is called after Cmds is assigned, so the bar is built from the Import and
    ''' Post list.
    ''' </summary>
    Private Sub CustomizeCmdButtons()
        'customize dashboard sheet buttons
        ActionBar1.Cmds = {"Import", "Post"}
        ActionBar1.MakeupMyButtons()
    End Sub

    ''' <summary>The title the import is shown and its layout kept under; the screen's own where empty.</summary>
    Private _customTitle As String = String.Empty

    ''' <summary>The payroll rows a command hands over to import, instead of a file.</summary>
    Private _dashBoardData As DataTable

    ''' <summary>
    ''' Imports the payroll rows the arguments hand over (a command's data), else waits for a file.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' Any other BO type, or Nothing for args, leaves _dashBoardData as Nothing, so
        ' RefreshUIPart falls through to the file branch or the base refresh.
        If args IsNot Nothing AndAlso TypeOf args.BO Is DataTable Then _dashBoardData = args.BO
    End Sub

    Private Sub EPIUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Design-time loads stop here, before any layout or label lookup.
        If Me.DesignMode Then Exit Sub
        ' A saved layout is tried first; if loading or decorating it throws, the grid is rebuilt
        ' from the EPRQUI column definition instead.
        Try
            'CMD Buttons
            CustomizeCmdButtons()

            'grid

            UI.DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, EPRQUI.GridExCol_EPRQ)

        Catch ex As Exception

            ' The fallback applies global grid settings, then the column order from
            ' EPRQUI.GridExCol_EPRQ, then localized headers, then decoration; a failure here is
            ' only logged, so the screen still opens.
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)

                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, EPRQUI.GridExCol_EPRQ)

                Localization.Localize(GridEX1)

                DGVExtension.DecorateMeWithLayout(GridEX1, EPRQUI.GridExCol_EPRQ)
            Catch ex2 As Exception
                Helper.TextLogger.Log(ex2)
            End Try

        End Try

        'layout of grid is arranged, now set the first current cell
        UI.DGVExtension.SetFirstCurrentCell(GridEX1)

        'also decorate column labels according to the HR labels
        DecorateColLabel()


        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Replaces the headers of the generic columns SValue01 to SValue30 and ExtDate1 to ExtDate5
    ''' with the captions stored in the HR labels, and an empty caption keeps the existing header.
    ''' Any exception ends the renaming silently, so the columns after the one that failed keep
    ''' their previous headers.
    ''' </summary>
    Private Sub DecorateColLabel()
        'customize columns

        Try
            ' The record comes through the same GetLBL call HRLABUI uses, so captions saved there
            ' appear here the next time this screen loads.
            Dim hrl As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL

            'decorate columns based on received labels
            If Not String.IsNullOrEmpty(hrl.EprValue01) Then GridEX1.Columns("SValue01").HeaderText = hrl.EprValue01
            If Not String.IsNullOrEmpty(hrl.EprValue02) Then GridEX1.Columns("SValue02").HeaderText = hrl.EprValue02
            If Not String.IsNullOrEmpty(hrl.EprValue03) Then GridEX1.Columns("SValue03").HeaderText = hrl.EprValue03
            If Not String.IsNullOrEmpty(hrl.EprValue04) Then GridEX1.Columns("SValue04").HeaderText = hrl.EprValue04
            If Not String.IsNullOrEmpty(hrl.EprValue05) Then GridEX1.Columns("SValue05").HeaderText = hrl.EprValue05
            If Not String.IsNullOrEmpty(hrl.EprValue06) Then GridEX1.Columns("SValue06").HeaderText = hrl.EprValue06
            If Not String.IsNullOrEmpty(hrl.EprValue07) Then GridEX1.Columns("SValue07").HeaderText = hrl.EprValue07
            If Not String.IsNullOrEmpty(hrl.EprValue08) Then GridEX1.Columns("SValue08").HeaderText = hrl.EprValue08
            If Not String.IsNullOrEmpty(hrl.EprValue09) Then GridEX1.Columns("SValue09").HeaderText = hrl.EprValue09
            If Not String.IsNullOrEmpty(hrl.EprValue10) Then GridEX1.Columns("SValue10").HeaderText = hrl.EprValue10
            If Not String.IsNullOrEmpty(hrl.EprValue11) Then GridEX1.Columns("SValue11").HeaderText = hrl.EprValue11
            If Not String.IsNullOrEmpty(hrl.EprValue12) Then GridEX1.Columns("SValue12").HeaderText = hrl.EprValue12
            If Not String.IsNullOrEmpty(hrl.EprValue13) Then GridEX1.Columns("SValue13").HeaderText = hrl.EprValue13
            If Not String.IsNullOrEmpty(hrl.EprValue14) Then GridEX1.Columns("SValue14").HeaderText = hrl.EprValue14
            If Not String.IsNullOrEmpty(hrl.EprValue15) Then GridEX1.Columns("SValue15").HeaderText = hrl.EprValue15
            If Not String.IsNullOrEmpty(hrl.EprValue16) Then GridEX1.Columns("SValue16").HeaderText = hrl.EprValue16
            If Not String.IsNullOrEmpty(hrl.EprValue17) Then GridEX1.Columns("SValue17").HeaderText = hrl.EprValue17
            If Not String.IsNullOrEmpty(hrl.EprValue18) Then GridEX1.Columns("SValue18").HeaderText = hrl.EprValue18
            If Not String.IsNullOrEmpty(hrl.EprValue19) Then GridEX1.Columns("SValue19").HeaderText = hrl.EprValue19
            If Not String.IsNullOrEmpty(hrl.EprValue20) Then GridEX1.Columns("SValue20").HeaderText = hrl.EprValue20
            If Not String.IsNullOrEmpty(hrl.EprValue21) Then GridEX1.Columns("SValue21").HeaderText = hrl.EprValue21
            If Not String.IsNullOrEmpty(hrl.EprValue22) Then GridEX1.Columns("SValue22").HeaderText = hrl.EprValue22
            If Not String.IsNullOrEmpty(hrl.EprValue23) Then GridEX1.Columns("SValue23").HeaderText = hrl.EprValue23
            If Not String.IsNullOrEmpty(hrl.EprValue24) Then GridEX1.Columns("SValue24").HeaderText = hrl.EprValue24
            If Not String.IsNullOrEmpty(hrl.EprValue25) Then GridEX1.Columns("SValue25").HeaderText = hrl.EprValue25
            If Not String.IsNullOrEmpty(hrl.EprValue26) Then GridEX1.Columns("SValue26").HeaderText = hrl.EprValue26
            If Not String.IsNullOrEmpty(hrl.EprValue27) Then GridEX1.Columns("SValue27").HeaderText = hrl.EprValue27
            If Not String.IsNullOrEmpty(hrl.EprValue28) Then GridEX1.Columns("SValue28").HeaderText = hrl.EprValue28
            If Not String.IsNullOrEmpty(hrl.EprValue29) Then GridEX1.Columns("SValue29").HeaderText = hrl.EprValue29
            If Not String.IsNullOrEmpty(hrl.EprValue30) Then GridEX1.Columns("SValue30").HeaderText = hrl.EprValue30

            If Not String.IsNullOrEmpty(hrl.EprExtDate1) Then GridEX1.Columns("ExtDate1").HeaderText = hrl.EprExtDate1
            If Not String.IsNullOrEmpty(hrl.EprExtDate2) Then GridEX1.Columns("ExtDate2").HeaderText = hrl.EprExtDate2
            If Not String.IsNullOrEmpty(hrl.EprExtDate3) Then GridEX1.Columns("ExtDate3").HeaderText = hrl.EprExtDate3
            If Not String.IsNullOrEmpty(hrl.EprExtDate4) Then GridEX1.Columns("ExtDate4").HeaderText = hrl.EprExtDate4
            If Not String.IsNullOrEmpty(hrl.EprExtDate5) Then GridEX1.Columns("ExtDate5").HeaderText = hrl.EprExtDate5
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Commands from the action bar; any command not listed goes to the base sheet, and any
    ''' exception is reported through SendMsg instead of being thrown.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                ' Select is swallowed, so choosing a single row opens nothing.
                Case "Select"
                    'NO SINGLE SELECT
                Case "ZView"
                    'send the dashboard to a free view
                    SendCmd("DTVIEWER", _dashBoardData)
                ' TransferIn and Import both open a single-file picker limited to .xls, .xlsx and
                ' .xml; nothing runs here after ShowDialog, and the chosen file is handled by
                ' UploadDataFileConfirmed.
                Case "TransferIn", "Import"
                    'look for import file
                    Using ofd As New Gizmox.WebGUI.Forms.OpenFileDialog()
                        ofd.Multiselect = False
                        ofd.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                        ofd.CheckFileExists = True
                        ofd.SupportMultiDottedExtensions = True
                        ofd.ValidateNames = True
                        ofd.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        'use handler on filedialog as it is not subject to gxt tool, it is an html control, not a winform componen
                        'if we use handler on single cell view, when user clicks ok field paint is not fired and choosen file name not shown
                        AddHandler ofd.FileOk, AddressOf UploadDataFileConfirmed

                        ofd.ShowDialog()
                    End Using
                Case "Post", "PostRevision"
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                    Dim lst As BO.HR.EPRList = _List

                    ' The list is posted at once only when it has lines and IsValid holds. An
                    ' empty or invalid list goes to the confirmation branch, so even 0 lines
                    ' brings up the prompt about ignoring erroneous data.
                    If lst.Count > 0 AndAlso lst.IsValid Then
                        'there are lines, data is complete  first enter validation
                        Dim dl As Integer = CType(_List, BO.HR.EPRList).Count
                        ' The count from PostRevision is shown against the count taken just before
                        ' it; for example, 8 posted out of 10 gives "Posted 8/10 lines".
                        Dim l As Integer = CType(_List, BO.HR.EPRList).PostRevision()
                        Dim msg As String = String.Format(SatResourceProxy.ResStr("Posted {0}/{1} lines"), l, dl)

                        ' The result is shown both in a dialog and through SendMsg, and then the
                        ' screen closes; the import file is deleted only after posting has run.
                        ConfirmDialog.Confirm(msg)
                        SendMsg(msg)
                        Close()

                        'delete the import file if it is not the whole db
                        DeleteImportFileAfterSaving()
                    Else
                        'offer to post what we have
                        ConfirmDialog.Confirm1("Post", lst, Me, SatResourceProxy.ResStr("Import data contains error. Ignore errorneous data and import the valid only?"))
                    End If

                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' The cursor is reset again here, so it returns to normal even when a command threw before
        ' its own reset.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Dashboard data, when present, always takes precedence, so a screen opened with rows never
    ''' reads a file here; when there are neither rows nor a file name, the base refresh runs.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        'refresh from worklist or a broadcast on the dashboardlist
        If _dashBoardData IsNot Nothing Then
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                _List = BO.HR.EPRList.Import(_dashBoardData)
                BindBO()

                ' Reports how many rows were imported and names the dashboard as the source.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.HR.EPRList).Count, SatResourceProxy.ResStr("DashBoard")))

            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            'selected a fresh data file
            Try
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                ' Names ending in xls or xlsx go to the Excel reader, and anything else, such as
                ' pay.xml, goes to Import. Both alternatives are needed because xls$ alone does
                ' not match pay.xlsx.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.HR.EPRList.ImportFromExcelFile(_IFileName)
                Else
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.HR.EPRList.Import(_IFileName)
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
    ''' Only an OK from a ConfirmDialog is acted on here. A ConfirmDialog closed any other way does
    ''' nothing, and any other sender goes to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            Dim cd As ConfirmDialog
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                cd = Sender
                If cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim msg As String
                    'user confirmed
                    Select Case cd.Name
                        ' Same posting as the direct Post path: the first number is what
                        ' PostRevision returns, and the second is the list count taken before
                        ' posting.
                        Case "Post"
                            Dim dl As Integer = CType(_List, BO.HR.EPRList).Count
                            Dim l As Integer = CType(_List, BO.HR.EPRList).PostRevision()
                            msg = String.Format(SatResourceProxy.ResStr("Posted {0}/{1} lines"), l, dl)
                            SendMsg(msg)
                            Me.Close()
                            'delete the import file if it is not the whole db
                            DeleteImportFileAfterSaving()
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' File read for the base sheet. Unlike RefreshUIPart, it ignores dashboard data and rebinds
    ''' even when no file is named. It appends the row count and the file name to msg for the
    ''' caller, for example 12 rows from pay.xml.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        If Not String.IsNullOrEmpty(_IFileName) Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            'selected a fresh data file
            If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                _List = BO.HR.EPRList.ImportFromExcelFile(_IFileName)
            Else
                SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                _List = BO.HR.EPRList.Import(_IFileName)
            End If
        End If
        BindBO()
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.HR.EPRList).Count, _IFileName)
    End Sub

End Class
End Namespace
