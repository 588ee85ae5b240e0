' A grid screen lists vocabulary items, each with up to five translations, from the VOCAs cache
' and sends toolbar commands to export, import, add, delete or approve edits. Commands that change
' data only open a confirm dialog or a translation dialog. The real work happens in DialogClosed
' when that dialog closes with OK, and it ends with RefreshUIPart, which clears the cache, reloads
' _List and rebinds the grid. The grid layout is loaded under the name IsolatedFileName, and the
' column table below is used when that load fails.
Option Strict Off
Imports velvatix.Helper
Imports velvatix.BO.PS
Namespace PS


Partial Class VOCAQUI

    Inherits UISheetDGV


    ''' <summary>The item and its translations; only the translations are edited.</summary>
    Private Shared GridExCol_VOCAQ As GridExCol() = {
        New GridExCol("VocaItem", False),
        New GridExCol("English", True),
        New GridExCol("Vietnamese", True),
        New GridExCol("Russian", True),
        New GridExCol("Translation4", True),
        New GridExCol("Translation5", True)}

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The list is loaded right after designer setup, so _List already holds data when Load
        ' decorates the grid.
        _List = BO.PS.VOCAs.GetVOCAs()
    End Sub

    Public Overrides Function GetIdValue() As Object

        Return "VOCAQUI"

    End Function


    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr( _
                "Vocabulary")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("VOCA", False, Nothing)
        End Get
    End Property


    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "VOCAQUI"
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' The cache is cleared before GetVOCAs, otherwise the reload would return the old list and
        ' edits or deletes just made would not show.
        BO.PS.VOCAs.InvalidateCache()
        Me.UIReset()

        _List = BO.PS.VOCAs.GetVOCAs()

        BindBO()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

    Protected Overrides Sub UIAmend()

        MyBase.UIAmend()
        _uiStage = PartStages.Amend
        ' Both the binding source and the grid refuse new rows, so new items can only come through
        ' the translation dialog reached by "Create".
        UISheetDGV_Amend(GridEX1)
        QueryWorkSheetBindingSource.AllowNew = False
        GridEX1.AllowUserToAddRows = False
        GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect

    End Sub

    Protected Overrides Sub GridEX1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.GridEX1_SelectionChanged(sender, e)

        ' Full-row selection is set again after the base handler on every selection change, as it
        ' is in Load and UIAmend.
        GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect

    End Sub

    Private Sub VOCAUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the designer there is no data or layout, so the runtime setup is skipped.
        If Me.DesignMode Then
            Return
        End If
        Try
            GridEX1.LoadLayout(IsolatedFileName)
        Catch ex As Exception
            ' If the stored layout cannot be loaded, the grid falls back to global properties and
            ' this screen's column table, and any error there is ignored, so the screen still
            ' opens.
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_VOCAQ)
            Catch ex2 As Exception
            End Try
        End Try

        ' Decoration runs whichever layout path succeeded.
        GridEX1.DecorateMeWithLayout(GridExCol_VOCAQ)
        GridEX1.DecorateColumnCaption(True)
        GridEX1.SetFirstCurrentCell()

        _specButtons.btnQuery.Visible() = True
        _specButtons.btnNavPosition.Visible() = True

        GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect

    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            With Me
                Select Case cmd

                    Case "Select"
                        GridEX1.ShowSelectColumn()

                        'Export all vocabularies
                    Case "TransferOut"
                        ' The name is "Vocabulary", then the current time string, then ".xml", and
                        ' any existing file with that name is overwritten because append is False.
                        Dim s As String = "Vocabulary" & Now.ToDateTimeString() & ".xml"
                        Dim txt As String = (CType(_List, VOCAs)).ToXML()
                        My.Computer.FileSystem.WriteAllText(s, txt, False)
                        .SendMsg(SatResourceProxy.ResStr( _
                            "Data has been transfer out to file {0}"), s.FileName())

                        DownloadGateway.Start(s, Me)

                        'Import all vocabularies 
                    Case "TransferIn"

                        ' Only .xls, .xlsx and .xml files are offered, and the chosen file is
                        ' handled in UploadDataFileConfirmed when FileOk fires.
                        Using myOpenFileDialog As New Gizmox.WebGUI.Forms.OpenFileDialog()
                            myOpenFileDialog.Multiselect = False
                            myOpenFileDialog.Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                            myOpenFileDialog.CheckFileExists = True
                            myOpenFileDialog.SupportMultiDottedExtensions = True
                            myOpenFileDialog.ValidateNames = True

                            myOpenFileDialog.Title = SatResourceProxy.ResStr( _
            "Select data file for uploading")
                            AddHandler myOpenFileDialog.FileOk, AddressOf UploadDataFileConfirmed
                            myOpenFileDialog.ShowDialog()

                        End Using


                    Case "Approve"
                        ' This only asks the user; the grid edits are stored in DialogClosed,
                        ' which tells dialogs apart by the names "Approve" and "Delete", the same
                        ' strings as the commands passed here.
                        ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr( _
                            "Apply New Translation ?"))

                    Case "Create"
                        Dim usc As New TranslationDialog
                        Using usc
                            AddHandler usc.FormClosing, AddressOf DialogClosed
                            usc.ShowDialog()
                        End Using

                    Case "Delete"
                        ' The selected items are attached to the confirm dialog and deleted only
                        ' after it returns OK.
                        Dim L As List(Of VOCA) = GetSelectedVOCAs()
                        If L.Count <= 0 Then
                            Exit Select
                        End If
                        ConfirmDialog.Confirm1(cmd, L, Me, SatResourceProxy.ResStr( _
                            "Delete selected translations ?"))

                    Case "Amend"
                        UIAmend()

                    Case "Report", "Excel", "Print"
                        FlexcelOutput(cmd)

                    Case "Refresh"
                        RefreshUIPart()

                    Case Else
                        MyBase.RouteCommand(cmd)

                End Select

            End With

        Catch ex As Exception
            ' The cursor is reset on both paths, because FlexcelOutput and RefreshUIPart set the
            ' wait cursor.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            SendMsg(ex)

        End Try

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub


    Private Sub FlexcelOutput(cmd As String)

        ' "Report", "Excel" and "Print" all produce the same workbook; the message shown
        ' afterwards uses this title to name the .xls file.
        Dim title As String = "VOCABULARY"

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim dts As New List(Of Data.DataTable)
        ' The whole of _List goes out as a single table named "VOCA", whatever rows are checked or
        ' filtered.
        dts.Add(BO.List2Table.CreateTable(_List, "VOCA"))
        Dim s As String = BO.FlexelReporter.CreateReport(dts, title, Nothing)
        Process_Start(s)
        SendMsg(SatResourceProxy.ResStr( _
            "Physical Count data has been reported to the Excel file {0}.xls. Openning {0}.xls ..."), title)


    End Sub


    Private Function GetCurrentVOCA() As VOCA

        ' Returns the VOCA bound to the current grid row; with no current row or no bound item it
        ' raises the business-rule stop with the message below.
        If Not GridEX1.CurrentRow Is Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), VOCA)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If

        Return Nothing

    End Function

    Private Function GetSelectedVOCAs() As List(Of VOCA)

        Dim L As New List(Of VOCA)
        ' Only checked rows whose bound item really is a VOCA are collected, so other rows are
        ' skipped.
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If Not r Is Nothing AndAlso DGVExtension.DataRow(r) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(r) Is VOCA Then
                L.Add(CType(DGVExtension.DataRow(r), VOCA))
            End If
        Next

        ' With nothing checked, the current row is used, so one highlighted row can be deleted
        ' without checking it first.
        If L.Count = 0 Then
            L.Add(GetCurrentVOCA())
        End If

        Return L

    End Function


    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        Try
            ' Delete and Approve confirmations and the translation dialog are handled here; any
            ' other sender, or a confirm dialog closed without OK, goes to the base class.
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is ConfirmDialog Then
                Dim cfd As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cfd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK AndAlso cfd.Name = "Delete" Then
                    Dim LL As List(Of VOCA) = cfd.GetAttachedData

                    For Each v As VOCA In LL
                        ' Items are deleted one by one by their VocaItem key, and the grid is
                        ' refreshed once after the loop.
                        VOCA.DeleteVOCA(v.VocaItem)
                    Next

                    Me.RefreshUIPart()
                    Exit Sub
                ElseIf cfd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK AndAlso cfd.Name = "Approve" Then
                    ' The translations changed in the grid are stored.
                    _List.PostRevision(True)
                    Me.RefreshUIPart()
                    Exit Sub
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            ElseIf TypeOf Sender Is TranslationDialog Then

                Dim myUSC As TranslationDialog = CType(Sender, TranslationDialog)

                If myUSC.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The six text boxes are passed in the same order as the grid columns: the
                    ' item, then English, Vietnamese, Russian, Translation4 and Translation5.
                    CType(_List, VOCAs).AddTranslation(myUSC.OrgTextBox.Text, myUSC.EnglishTextBox.Text,
                                                       myUSC.VietnameseTextBox.Text, myUSC.RussianTextBox.Text, myUSC.Translation4TextBox.Text, myUSC.Translation5TextBox.Text)
                    Me.RefreshUIPart()
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' Errors are shown to the user and also logged, so a failed dialog action does not
            ' escape the event handler.
            SendMsg(ex.Message)
            TextLogger.Log(ex)
        End Try

    End Sub

    Protected Overrides Sub ReadFile(ByRef msg As String)

        ' File names ending in xls or xlsx are read through the Excel reader's mapping ranges into
        ' a table; any other name is read as plain text and passed to the string overload of
        ' ReadVocas.
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            Dim excel As New BO.ExcelReader(_IFileName)
            Dim t As Data.DataTable = excel.ReadMappingRanges("")
            BO.PS.VOCAs.ReadVocas(t)
        Else
            Dim txt As String = My.Computer.FileSystem.ReadAllText(_IFileName)
            BO.PS.VOCAs.ReadVocas(txt)
        End If

        ' The import note is added to the end of msg, so text already in msg is kept.
        msg = msg & String.Format(SatResourceProxy.ResStr( _
            "File {0} has been imported"), _IFileName)
    End Sub


End Class

End Namespace
