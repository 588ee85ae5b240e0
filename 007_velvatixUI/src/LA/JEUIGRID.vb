' Shows the journal lines held by the payment or debit object passed in as a read-only grid, and
' lets the user post, print or export them. The constructor takes the object and its journal. The
' Load handler binds the lines, restores a saved grid layout or builds a default one, and sets up
' the action bar. Each bar command goes through RouteCommand, which posts through the payment
' object, passes report data to the "DGUI" part, or writes a file for download. A report with no
' default layout opens a value selector, and its answer returns through DialogClosed, which
' resumes the same report path.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.UI.LA

Namespace LA
Partial Public Class JEUIGRID : Inherits UIPart

    ''' <summary>
    ''' Journal taken from the payment object. Its Lines feed the grid, and its IsDirty flag decides
    ''' whether closing needs a confirmation.
    ''' </summary>
    Private WithEvents _J As J
    ''' <summary>
    ''' Posting goes through this object rather than through the journal itself.
    ''' </summary>
    Private _GP As GP

    ''' <summary>
    ''' Shows the journal that the payment or debit generated on GPUI or GDUI (the arguments'
    ''' object) holds, for it to be posted.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _GP = args.BO
        _J = _GP.Journal
    End Sub
    Public Overrides ReadOnly Property SystemCalledOnly() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "JEUIGRID"
    End Function

    ''' <summary>
    ''' Name under which the Load handler looks for a saved grid layout.
    ''' </summary>
    Public Shared ReadOnly Property IsolatedFileName As String
        Get
            Return "GDGP"
        End Get
    End Property
    Private Sub JEUIGRID_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The data source is bound before RetrieveStructure, so the grid can derive its columns
        ' from the journal lines.
        Me.LinesBindingSource.DataSource = _J.Lines
        'set up the table structure (columns)
        GridEX1.RetrieveStructure()
        ' If no saved layout can be loaded, the grid falls back to global properties, the
        ' JEUI.GridExCol_JE column arrangement and localization. A failure in that fallback is
        ' only logged, so the part still opens.
        Try
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(JEUI.GridExCol_JE)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(JEUI.GridExCol_JE)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(JEUI.GridExCol_JE)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        ' These flags are set after any layout is applied, so a restored layout cannot make the
        ' grid editable.
        GridEX1.AllowUserToAddRows = False
        GridEX1.ReadOnly = True
        GridEX1.AllowUserToDeleteRows = False
        Me.DecorateActionBar()
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
        ' Record navigation and query buttons are hidden because only this one journal is shown.
        Me._specButtons.btnQuery.Visible = False
        Me._specButtons.btnFirst.Visible = False
        Me._specButtons.btnLast.Visible = False
        Me._specButtons.btnNext.Visible = False
        Me._specButtons.btnPrevious.Visible = False
        Me._specButtons.ExtendedDesc.Text = String.Format(SatResourceProxy.ResStr("Posting to Ledger: {0}"), _J._LDG)
    End Sub
    Private Sub DecorateActionBar()
        Me.ActionBar1.AddCommand("Post")
        Me.ActionBar1.AddCommand("PostRough")
        Me.ActionBar1.AddCommand("Seperator")
        Me.ActionBar1.AddCommand("Report")
        Me.ActionBar1.AddCommand("TransferOut")
        Me.ActionBar1.SpecCmd1 = "Print"
        Me.ActionBar1.MakeupMyButtons()
    End Sub
    ''' <summary>
    ''' Uses the journal type's report definition. When it is empty, a selector of "JL" layouts
    ''' opens, named after cmd and carrying pJ as attached data, so DialogClosed can call the
    ''' three-argument overload with the chosen code.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String, pJ As J)
        Dim _template As String = pJ.JrnalTypeInfo.ReportDefinition
        Dim _rdList = RDInfoList.GetRDInfoList_ByLayoutType("JL")
        If String.IsNullOrEmpty(_template) Then
            ValueSelector.SelectValue(_rdList, Me, SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below"), cmd, pJ, Nothing, "")
        Else
            FlexcelOuput(cmd, _template, pJ)
        End If
    End Sub
    Private Sub FlexcelOuput(cmd As String, _template As String, pJ As J)
        ' An empty template means no layout code came back, so the report is treated as cancelled.
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If
        ' The wait cursor is not reset here. RouteCommand and DialogClosed set it back to Arrow
        ' after this call returns.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim dts = DataSetFactory.GetJQDataset(pJ)
        ' Report and Print hand the template code and data set to the "DGUI" part. Excel and Word
        ' build the file here and start its download.
        Select Case cmd
            Case "Report", "Print"
                Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = dts})
            Case "Excel"
                Dim xlsx = FlexelReporter.CreateReport(dts, _template, Nothing)
                DownloadGateway.Start(xlsx, Me)
                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
            Case "Word"
                Dim docx = RtfReporter.CreateReport(dts, _template, Nothing)
                DownloadGateway.Start(docx, Me)
                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)

        End Select
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Escape"
                    ActionBar1.FocusActionBox(True)
                Case "Close", "Exit"
                    ' Closes at once when nothing is unsaved or there are no lines. Otherwise a
                    ' confirm dialog named after cmd opens, and an OK answer is handled in
                    ' DialogClosed.
                    If _J.IsDirty = False OrElse _J.Lines.Count = 0 Then
                        Me.Close()
                        Exit Sub
                    Else
                        ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr("JELeaveWithoutSaving"))
                    End If
                Case "Report", "Excel", "Word"
                    FlexcelOuput(cmd, _J)
                Case "Print"
                    FlexcelOuput(cmd, _J)
                Case "Post"
                    ' Post(True) is used for PostRough and Post(False) here, and the result fills
                    ' the "JPosted" message. If Post throws, the catch shows the error and the
                    ' part stays open.
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPosted"), _GP.Post(False)))
                    Me.Close()
                Case "PostRough"
                    SendMsg(String.Format(SatResourceProxy.ResStr("JPosted"), _GP.Post(True)))
                    Me.Close()
                Case "TransferOut"
                    ' The file name is built from the current time and placed in the user folder.
                    ' Export returns the count reported in the message before the download starts.
                    Dim dataFile = String.Format("JI_{0}.xml", Now.ToDateTimeString)
                    dataFile = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, dataFile)
                    Dim cnt = _J.Export(dataFile)
                    SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_Out"), cnt, dataFile))
                    DownloadGateway.Start(dataFile, Me)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Restores the cursor on failure, because an output command may have set the wait
            ' cursor.
            Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    Private Sub ActionBar1_ActionBoxCommand(Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        RouteCommand(Shortcommand)
    End Sub
    Private Sub ActionBar1_BarCommand(command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs = CType(Sender, ValueSelector)
                ' The selector's name is the command that opened it, so the same output command is
                ' resumed.
                Select Case vs.Name
                    Case "Print", "Report", "Excel", "Word"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim _template = vs.Code
                            Dim pJ = vs.GetAttachedData
                            FlexcelOuput(vs.Name, _template, pJ)
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cf = CType(Sender, ConfirmDialog)
                ' Only an OK answer to the Close or Exit confirmation closes the part. Any other
                ' confirmation goes to the base class.
                If (cf.Name = "Close" OrElse cf.Name = "Exit") AndAlso cf.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Me.Close()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else ' other dialog
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the selected cells into a status message and skips null and DBNull cells. Example:
    ''' cells 1250.5 (Decimal), 10 (Integer) and text "n/a" total 1260.5, shown as "1,260.5".
    ''' </summary>
    Private Sub CalculateSum(sender As Object, e As EventArgs) Handles GridEX1.SelectionChanged
        Dim aTotal As Decimal
        For Each cell As Gizmox.WebGUI.Forms.DataGridViewCell In GridEX1.SelectedCells
            If cell.Value Is Nothing OrElse IsDBNull(cell.Value) Then Continue For
            ' Cells whose type name matches a numeric pattern are converted directly. Any other
            ' cell counts only if its text parses as a Decimal.
            If cell.ValueType.ToString.MatchesRegExp("Decimal|Float|Integer", True) Then
                aTotal += CDec(cell.Value)
            Else
                Dim aDec As Decimal
                If Decimal.TryParse(cell.Value.ToString, aDec) Then
                    aTotal += aDec
                End If
            End If
        Next
        SendMsg("Total of selected cells : {0:#,##0.##}", aTotal)
    End Sub
End Class
End Namespace
