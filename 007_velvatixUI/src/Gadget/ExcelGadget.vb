' Shows a spreadsheet report inside a dashboard gadget. A FlexCel workbook is built from a stored
' query and an Excel template, converted to HTML and loaded into the embedded browser, and it can
' also be downloaded as an Excel file or a PDF. The workbook lives in _xls and is shared by every
' path: Run builds it, ReloadXls renders a clone of it, and edits posted back from the page (field
' updates and form submits) write into it, recalculate and re-render. Clicks on lanletec links
' come back through a script injected after the page title, which raises events that FireEvent
' handles; WebBrowser1_Navigated then sends them to gadget commands, dashboard URL commands or
' file uploads. Uploads run in two steps: the link handler parks the command host and arguments in
' theHost and theArg, then the file dialog's FileOk handler reads the saved file into a DataTable
' and sends it with those parked values.
Imports Gizmox.WebGUI.Common.Interfaces
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports System.Threading
Imports System.ComponentModel
Imports System.Media
Imports System.IO
Imports System.Text.RegularExpressions
Imports velvatix.BO
Imports velvatix.Helper.LanletecOIDS

Namespace Gadget
Public Class ExcelGadget
    Inherits UIGadget

    ''' <summary>
    ''' Read from the ShowHeader setting by LoadUIGadget and RefreshUI; in LoadUIGadget it also
    ''' decides the border style.
    ''' </summary>
    Private _showHeader As Boolean = True 'Default always show header

    ''' <summary>
    ''' Workbook produced by Run. It is cleared at the start of each Run, then read or changed by
    ''' HTML rendering, the Excel and PDF exports, range reads, boxed-variable lookups in link
    ''' arguments, and cell edits posted from the page.
    ''' </summary>
    Private _xls As FlexCel.XlsAdapter.XlsFile = Nothing
    ''' <summary>
    ''' Auto-refresh period in minutes, taken from the AutoUpdate setting; 0 means no refresh.
    ''' </summary>
    Private _autoUpdate As Integer

    ''' <summary>
    ''' Declared WithEvents so its Tick event reaches AutoUpdate; SetupTimer creates it on first
    ''' use.
    ''' </summary>
    Private WithEvents _timer As Gizmox.WebGUI.Forms.Timer

    Private _command As String = String.Empty
    Private _argument As String = String.Empty

    ''' <summary>
    ''' Range handed to the HTML converter by ReloadXls; it stays empty when the DisplayRange
    ''' setting is missing.
    ''' </summary>
    Private _displayRange As String = String.Empty
    ''' <summary>
    ''' The zoom helpers change this in steps of 10 and keep it between 40 and 300; LoadUIGadget
    ''' resets it from the Zoom setting.
    ''' </summary>
    Private _zoom As Integer = 100 ' Defaul zoom is 100% - original.
    ''' <summary>
    ''' Server path of the last uploaded data file. UploadDataFileConfirmed sets it, and ReadFile
    ''' and Read_EPI_File read it.
    ''' </summary>
    Private _IFileName As String = String.Empty

    ''' <summary>
    ''' The command host and argument string are saved here when a link opens a file dialog, so the
    ''' upload handler can send the data with the same command later. Both are cleared after a
    ''' successful read.
    ''' </summary>
    Private theHost As String = String.Empty
    Private theArg As String = String.Empty

    Public Sub New()
        ' This call is required by the VisionWebGUI designer.
        Me.InitializeComponent()
        ' Temporary id taken from the hash of a fresh GUID; LoadUIGadget replaces it with the
        ' stored gadget id.
        Me._gadgetID = Guid.NewGuid.GetHashCode

        ' Add any initialization after the InitializeComponent() call.

        Localization.LocalizeMenuStrip(Me.mnuBrowser)

        ' The close button opens the same menu that LoadUIGadget attaches to the header as its
        ' context menu.
        btnClose.DropDownMenu = mnuBrowser

        Me.cmnOpen.Icon = velvatixRes.ResImg("miniFolder.gif", True, Nothing)
        Me.cmnRefresh.Icon = velvatixRes.ResImg("miniRefresh.png", True, Nothing)
        Me.cmnSettings.Icon = velvatixRes.ResImg("miniSettings.png", True, Nothing)
        Me.cmnDelete.Icon = velvatixRes.ResImg("miniDelete.gif", True, Nothing)

        Me.cmnExcel.Icon = velvatixRes.ResImg("miniExcel.gif", True, Nothing)

        ' The close item uses the clear icon from the search text box skin instead of an image
        ' from velvatixRes.
        Me.cmnClose.Icon = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.SearchTextBoxSkin), "Clear.gif")

    End Sub

    '-------------------------------------------------------------------
    ' OVERRIDES OF UIGADGET
    '-------------------------------------------------------------------

    Public Overrides Sub OpenSettingsDialog()
        ' An empty namespace makes each XName a plain local name, matching the unqualified
        ' elements kept in the settings XML.
        Dim NS As XNamespace = ""
        Dim uiSettings As XElement
        Dim QD As XName = NS.GetName("QD")
        Dim ExcelTemplate As XName = NS.GetName("ExcelTemplate")
        Dim Org1 As XName = NS.GetName("Org1")
        Dim Org2 As XName = NS.GetName("Org2")
        Dim Org3 As XName = NS.GetName("Org3")
        Dim Org4 As XName = NS.GetName("Org4")

        Dim ReplaceBy1 As XName = NS.GetName("ReplaceBy1")
        Dim ReplaceBy2 As XName = NS.GetName("ReplaceBy2")
        Dim ReplaceBy3 As XName = NS.GetName("ReplaceBy3")
        Dim ReplaceBy4 As XName = NS.GetName("ReplaceBy4")

        Dim P1 As XName = NS.GetName("P1")
        Dim P2 As XName = NS.GetName("P2")
        Dim P3 As XName = NS.GetName("P3")
        Dim P4 As XName = NS.GetName("P4")
        Dim P5 As XName = NS.GetName("P5")
        Dim P6 As XName = NS.GetName("P6")
        Dim P7 As XName = NS.GetName("P7")
        Dim P8 As XName = NS.GetName("P8")
        Dim P9 As XName = NS.GetName("P9")
        Dim P10 As XName = NS.GetName("P10")

        Dim L1 As XName = NS.GetName("L1")
        Dim showscrollbar As XName = NS.GetName("ShowScrollBar")
        Dim showheader As XName = NS.GetName("ShowHeader")
        Dim showBorder As XName = NS.GetName("ShowBorder")

        Dim displayrange As XName = NS.GetName("DisplayRange")
        Dim monitoringvars As XName = NS.GetName("MonitoringVariables")

        Using frmSetting As New ExcelGadgetSettings

            ' QD is read from a freshly built layout XML, while every other field below comes from
            ' the stored _settings element.
            uiSettings = LayoutToXML()

            frmSetting.DescriptionTextBox.Text = _title
            frmSetting.txtCommand.Text = _command
            frmSetting.txtArgument.Text = _argument

            frmSetting.txtAutoUpdate.Value = _autoUpdate

            ' The Value of a Descendants sequence is the text of the first match, or Nothing when
            ' there is none; Nz turns that Nothing into the default given (empty text, or False
            ' for the check boxes).
            frmSetting.QdIdTextBox.Text = StrUtilities.Nz(uiSettings.Descendants(QD).Value, String.Empty)

            frmSetting.txtExcelTemplate.Text = StrUtilities.Nz(_settings.Descendants(ExcelTemplate).Value, String.Empty)

            frmSetting.txtOrg1.Text = StrUtilities.Nz(_settings.Descendants(Org1).Value, String.Empty)
            frmSetting.txtOrg2.Text = StrUtilities.Nz(_settings.Descendants(Org2).Value, String.Empty)
            frmSetting.txtOrg3.Text = StrUtilities.Nz(_settings.Descendants(Org3).Value, String.Empty)
            frmSetting.txtOrg4.Text = StrUtilities.Nz(_settings.Descendants(Org4).Value, String.Empty)

            frmSetting.txtReplaceBy1.Text = StrUtilities.Nz(_settings.Descendants(ReplaceBy1).Value, String.Empty)
            frmSetting.txtReplaceBy2.Text = StrUtilities.Nz(_settings.Descendants(ReplaceBy2).Value, String.Empty)
            frmSetting.txtReplaceBy3.Text = StrUtilities.Nz(_settings.Descendants(ReplaceBy3).Value, String.Empty)
            frmSetting.txtReplaceBy4.Text = StrUtilities.Nz(_settings.Descendants(ReplaceBy4).Value, String.Empty)

            frmSetting.chkP1.Checked = StrUtilities.Nz(_settings.Descendants(P1).Value, False)
            frmSetting.chkP2.Checked = StrUtilities.Nz(_settings.Descendants(P2).Value, False)
            frmSetting.chkP3.Checked = StrUtilities.Nz(_settings.Descendants(P3).Value, False)
            frmSetting.chkP4.Checked = StrUtilities.Nz(_settings.Descendants(P4).Value, False)
            frmSetting.chkP5.Checked = StrUtilities.Nz(_settings.Descendants(P5).Value, False)
            frmSetting.chkP6.Checked = StrUtilities.Nz(_settings.Descendants(P6).Value, False)
            frmSetting.chkP7.Checked = StrUtilities.Nz(_settings.Descendants(P7).Value, False)
            frmSetting.chkP8.Checked = StrUtilities.Nz(_settings.Descendants(P8).Value, False)
            frmSetting.chkP9.Checked = StrUtilities.Nz(_settings.Descendants(P9).Value, False)
            frmSetting.chkP10.Checked = StrUtilities.Nz(_settings.Descendants(P10).Value, False)

            frmSetting.chkL1.Checked = StrUtilities.Nz(_settings.Descendants(L1).Value, False)

            frmSetting.ShowScrollBar.Checked = StrUtilities.Nz(_settings.Descendants(showscrollbar).Value, False)
            frmSetting.ShowHeader.Checked = StrUtilities.Nz(_settings.Descendants(showheader).Value, False)
            frmSetting.chkBorder.Checked = StrUtilities.Nz(_settings.Descendants(showBorder).Value, False)
            frmSetting.txtDisplayRange.Text = StrUtilities.Nz(_settings.Descendants(displayrange).Value, String.Empty)

            ' The dashboard's variables are given to the form together with the current monitoring
            ' variables text.
            frmSetting._dasboardVariables = Me.MyDashboard.MyDDB.GetDashboardVariables()
            frmSetting.MonitoringVariablesTextBox1.Text = StrUtilities.Nz(_settings.Descendants(monitoringvars).Value, String.Empty)

            ' The handler is attached before ShowDialog, so DialogClosed can save an OK result
            ' when the form closes. The Using block disposes the form afterwards.
            AddHandler frmSetting.FormClosing, AddressOf DialogClosed

            frmSetting.ShowDialog()

        End Using


    End Sub

    ''' <summary>
    ''' Shared close handler: settings from this gadget's own dialog are applied here, and any other
    ''' dialog goes to the base implementation.
    ''' </summary>
    Protected Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)

        Dim dlg As ExcelGadgetSettings
        Dim NS As XNamespace = ""

        Dim QD As XName = NS.GetName("QD")
        Dim command As XName = NS.GetName("Command")
        Dim argument As XName = NS.GetName("Argument")

        Dim autoUpdateName As XName = NS.GetName("AutoUpdate")
        Dim ExcelTemplate As XName = NS.GetName("ExcelTemplate")

        Dim Org1 As XName = NS.GetName("Org1")
        Dim Org2 As XName = NS.GetName("Org2")
        Dim Org3 As XName = NS.GetName("Org3")
        Dim Org4 As XName = NS.GetName("Org4")

        Dim ReplaceBy1 As XName = NS.GetName("ReplaceBy1")
        Dim ReplaceBy2 As XName = NS.GetName("ReplaceBy2")
        Dim ReplaceBy3 As XName = NS.GetName("ReplaceBy3")
        Dim ReplaceBy4 As XName = NS.GetName("ReplaceBy4")

        Dim showscrollbar As XName = NS.GetName("ShowScrollBar")
        Dim showheader As XName = NS.GetName("ShowHeader")

        Dim P1 As XName = NS.GetName("P1")
        Dim P2 As XName = NS.GetName("P2")

        Dim P3 As XName = NS.GetName("P3")
        Dim P4 As XName = NS.GetName("P4")
        Dim P5 As XName = NS.GetName("P5")
        Dim P6 As XName = NS.GetName("P6")
        Dim P7 As XName = NS.GetName("P7")
        Dim P8 As XName = NS.GetName("P8")
        Dim P9 As XName = NS.GetName("P9")
        Dim P10 As XName = NS.GetName("P10")

        Dim L1 As XName = NS.GetName("L1")

        Dim displayrange As XName = NS.GetName("DisplayRange")
        Dim showBorder As XName = NS.GetName("ShowBorder")
        Dim monitoringvars As XName = NS.GetName("MonitoringVariables")


        Try

            ' The sender is matched by full type name, so only an ExcelGadgetSettings form reaches
            ' the save branch.
            Dim tp As String = Sender.GetType.ToString

            If tp = GetType(ExcelGadgetSettings).ToString Then

                dlg = Sender

                If dlg Is Nothing Then Return

                ' Any result other than OK leaves the title and the settings unchanged.
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    _title = dlg.DescriptionTextBox.Text

                    ' Save _settings
                    _settings = MyBase.LayoutToXML()
                    ' _settings is replaced by the base layout XML, and then each dialog value is
                    ' inserted or updated on that new element under its key.
                    _settings.InsertUpdate(New XElement(QD, dlg.QdIdTextBox.Text.Trim))
                    _settings.InsertUpdate(New XElement(command, dlg.txtCommand.Text.Trim))
                    ' Leaf is applied to the argument text before trimming. Command, QD, template
                    ' and display range are trimmed directly; the Org, ReplaceBy and monitoring
                    ' values are stored as typed.
                    _settings.InsertUpdate(New XElement(argument, dlg.txtArgument.Text.Leaf.Trim))


                    _settings.InsertUpdate(New XElement(autoUpdateName, dlg.txtAutoUpdate.Value))
                    _settings.InsertUpdate(New XElement(ExcelTemplate, dlg.txtExcelTemplate.Text.Trim))

                    _settings.InsertUpdate(New XElement(Org1, dlg.txtOrg1.Text))
                    _settings.InsertUpdate(New XElement(Org2, dlg.txtOrg2.Text))
                    _settings.InsertUpdate(New XElement(Org3, dlg.txtOrg3.Text))
                    _settings.InsertUpdate(New XElement(Org4, dlg.txtOrg4.Text))

                    _settings.InsertUpdate(New XElement(ReplaceBy1, dlg.txtReplaceBy1.Text))
                    _settings.InsertUpdate(New XElement(ReplaceBy2, dlg.txtReplaceBy2.Text))
                    _settings.InsertUpdate(New XElement(ReplaceBy3, dlg.txtReplaceBy3.Text))
                    _settings.InsertUpdate(New XElement(ReplaceBy4, dlg.txtReplaceBy4.Text))

                    _settings.InsertUpdate(New XElement(showscrollbar, dlg.ShowScrollBar.Checked))
                    _settings.InsertUpdate(New XElement(showheader, dlg.ShowHeader.Checked))

                    _settings.InsertUpdate(New XElement(P1, dlg.chkP1.Checked))
                    _settings.InsertUpdate(New XElement(P2, dlg.chkP2.Checked))
                    _settings.InsertUpdate(New XElement(P3, dlg.chkP3.Checked))
                    _settings.InsertUpdate(New XElement(P4, dlg.chkP4.Checked))
                    _settings.InsertUpdate(New XElement(P5, dlg.chkP5.Checked))
                    _settings.InsertUpdate(New XElement(P6, dlg.chkP6.Checked))
                    _settings.InsertUpdate(New XElement(P7, dlg.chkP7.Checked))
                    _settings.InsertUpdate(New XElement(P8, dlg.chkP8.Checked))
                    _settings.InsertUpdate(New XElement(P9, dlg.chkP9.Checked))
                    _settings.InsertUpdate(New XElement(P10, dlg.chkP10.Checked))

                    _settings.InsertUpdate(New XElement(L1, dlg.chkL1.Checked))
                    _settings.InsertUpdate(New XElement(displayrange, dlg.txtDisplayRange.Text.Trim))
                    _settings.InsertUpdate(New XElement(showBorder, dlg.chkBorder.Checked))
                    _settings.InsertUpdate(New XElement(showheader, dlg.ShowHeader.Checked))
                    _settings.InsertUpdate(New XElement(monitoringvars, dlg.MonitoringVariablesTextBox1.Text))
                    ' Monitoring variables take effect at once, without waiting for a reload.
                    _monitoringVariables = dlg.MonitoringVariablesTextBox1.Text

                    ' Header visibility and border are applied to the live control here; the
                    ' report itself is not re-rendered by this handler.
                    Me.Head.Visible = dlg.ShowHeader.Checked

                    If dlg.chkBorder.Checked = False Then
                        Me.BorderStyle = BorderStyle.None
                        Me.BorderWidth = 0
                    Else
                        Me.BorderStyle = BorderStyle.FixedSingle
                        Me.BorderWidth = 1
                    End If

                    ' Persists the rebuilt settings through the base gadget.
                    SaveGadgetSettings()
                End If

            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' Errors are only logged, so a failed save closes the dialog without any message to
            ' the user.
            velvatix.Helper.TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the gadget's XML from the GAD repository by id. XElement.Parse throws on text that is
    ''' not well-formed, and it runs before any field is set.
    ''' </summary>
    Public Overrides Sub LoadUIGadget(ByVal GadgetId As String)

        Dim rfmsc As New BO.RFMSCRepository("GAD")
        Dim xmlstr As String = rfmsc.LoadFromRepository(GadgetId, False)

        _settings = XElement.Parse(xmlstr)
        _gadgetID = GadgetId

        Dim NS As XNamespace = ""
        Dim Zoom As XName = NS.GetName("Zoom")
        Dim monitoringvars As XName = NS.GetName("MonitoringVariables")
        Dim showheader As XName = NS.GetName("ShowHeader")

        ' Zoom defaults to 100, and ShowHeader defaults to False when its element is missing.
        _zoom = StrUtilities.Nz(_settings.Descendants(Zoom).Value, 100)

        _monitoringVariables = StrUtilities.Nz(_settings.Descendants(monitoringvars).Value, String.Empty)

        _showHeader = StrUtilities.Nz(_settings.Descendants(showheader).Value, False)

        Me.GadgetTitle.Text = _title

        ' Here the border follows the ShowHeader flag; RefreshUI later sets the border from
        ' ShowBorder.
        If _showHeader = False Then
            Me.BorderStyle = BorderStyle.None
            Me.BorderWidth = 0
        Else
            Me.BorderStyle = BorderStyle.FixedSingle
            Me.BorderWidth = 1
        End If

        ' Gives the header the same menu that the close button opens.
        Me.Head.ContextMenu = mnuBrowser

    End Sub

    ''' <summary>
    ''' Rebuilds the report and reapplies the display settings. The base refresh is always called
    ''' with True for latest parameters, whatever GetLatestParameters holds.
    ''' </summary>
    Public Overrides Sub RefreshUI(Optional ByVal NewSettings As XElement = Nothing, Optional ByVal GetLatestParameters As Boolean = True)

        Dim NS As XNamespace = ""
        Dim displayrange As XName = NS.GetName("DisplayRange")
        Dim command As XName = NS.GetName("Command")
        Dim argument As XName = NS.GetName("Argument")

        Dim autoUpdateName As XName = NS.GetName("AutoUpdate")
        Dim showheader As XName = NS.GetName("ShowHeader")
        Dim showBorder As XName = NS.GetName("ShowBorder")

        Try

            ' Asks the client to set up the scrollable HTML box before new content is produced.
            SetScrollableDiv()

            Me.Cursor = Cursors.WaitCursor

            Me.SetLoadingMessage(ResStr("Loading gadget, please wait..."))

            MyBase.RefreshUI(NewSettings, True)

            ' Edit and delete items follow IsEditable; open and close items follow IsLayoutable.
            Me.cmnSettings.Visible = Me.IsEditable
            Me.cmnDelete.Visible = Me.IsEditable

            Me.cmnOpen.Visible = Me.IsLayoutable
            Me.cmnClose.Visible = Me.IsLayoutable

            ' Without settings the method jumps to exit_sub, which skips rendering but still
            ' restores the cursor.
            If _settings Is Nothing Then GoTo exit_sub  'Exit function with no action

            ' DisplayRange must be read before rendering, because ReloadXls converts only that
            ' range. Command, argument and auto-update are read after the report has been built.
            _displayRange = StrUtilities.Nz(_settings.Descendants(displayrange).Value, String.Empty)
            Me.RunFlexcelReportToHtml()

            _command = StrUtilities.Nz(_settings.Descendants(command).Value, String.Empty)
            _argument = StrUtilities.Nz(_settings.Descendants(argument).Value, String.Empty)


            ' AutoUpdate is kept in minutes and defaults to 0.
            _autoUpdate = StrUtilities.Nz(_settings.Descendants(autoUpdateName).Value, 0)
            _showHeader = StrUtilities.Nz(_settings.Descendants(showheader).Value, False)
            Me.Head.Visible = _showHeader

            Me.GadgetTitle.Text = _title

            ' The border comes from ShowBorder here, unlike in LoadUIGadget; a missing element
            ' means no border.
            Dim bd As Boolean = StrUtilities.Nz(_settings.Descendants(showBorder).Value, False)
            If bd = True Then
                Me.BorderStyle = BorderStyle.FixedSingle
                Me.BorderWidth = 1
            Else
                Me.BorderStyle = BorderStyle.None
                Me.BorderWidth = 0
            End If

            SendMsg(ResStr("Ready"))
        Catch ex As Exception
            ' Any failure, including a query that BusinessRuleStop rejects in Run, is logged and
            ' shown through SendMsg; control then falls through to exit_sub.
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try

exit_sub:
        ' Every path reaches this line (success, caught error or the early GoTo), so the wait
        ' cursor is always cleared.
        Me.Cursor = Cursors.Arrow

    End Sub

    'Sub to run the Query with parameters underneath and save report in memory
    Private Sub Run()

        ' Resolves the query code and template, with the template falling back to the QD code, and
        ' then rebuilds _xls from scratch.
        Dim qdCode As String
        Dim ExcelTemplate As String

        Dim NS As XNamespace = ""
        Dim qdName As XName = NS.GetName("QD")
        Dim template As XName = NS.GetName("ExcelTemplate")

        qdCode = StrUtilities.Nz(_settings.Descendants(qdName).Value, String.Empty)
        ExcelTemplate = StrUtilities.Nz(_settings.Descendants(template).Value, String.Empty)

        If String.IsNullOrEmpty(ExcelTemplate) Then
            ExcelTemplate = qdCode
        End If

        ' Clearing first means a build that throws leaves _xls as Nothing, so the next caller that
        ' checks for Nothing runs Run again.
        _xls = Nothing

        If String.IsNullOrEmpty(qdCode) Then
            ' With no query code, the template is filled from one empty table named dummy plus the
            ' dashboard variables.
            Dim extable As New DataTable("dummy")

            Dim datasets As New List(Of DataTable)
            datasets.Add(extable)

            FlexelReporter.CreateReportInMemory(_xls, datasets, ExcelTemplate, Me.MyDashboard.MyDDB.GetDashboardVariables)

        Else
            ' The query is used only if QDInfoList knows the code. Otherwise BusinessRuleStop
            ' raises an error whose message contains the code.
            If (QDInfoList.ContainsCode(qdCode, Nothing)) Then
                Dim qdReport As QD = QD.GetQD(qdCode)
                ' Filters are decorated with the current dashboard variables before the report is
                ' generated from the query.
                qdReport.DecorateFilters(Me.MyDashboard.MyDDB.GetDashboardVariables)
                FlexelReporter.CreateReportInMemory(_xls, qdReport, ExcelTemplate, Me.MyDashboard.MyDDB.GetDashboardVariables)
            Else
                'Raiserror 
                ExceptionThower.BusinessRuleStop(ResStr("Query {0} doesn't exist or is hidden by security setting"), qdCode)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns the ExcelTemplate setting, or the QD code when the template is empty; for example,
    ''' an empty template with QD Q1 gives Q1. ReloadXls uses the result both for the converter and
    ''' for the HTML file name.
    ''' </summary>
    Private Function MyTemplate() As String
        Dim ExcelTemplate As String
        Dim QD As String

        Dim NS As XNamespace = ""
        Dim template As XName = NS.GetName("ExcelTemplate")
        Dim qdName As XName = NS.GetName("QD")
        ExcelTemplate = StrUtilities.Nz(_settings.Descendants(template).Value, String.Empty)

        If String.IsNullOrEmpty(ExcelTemplate) Then
            QD = StrUtilities.Nz(_settings.Descendants(qdName).Value, String.Empty)
            ExcelTemplate = QD
        End If

        Return ExcelTemplate
    End Function
    ''' <summary>
    ''' Always calls Run first, so every call regenerates the workbook from the query before
    ''' post-processing and rendering it. Any cell edits made earlier are lost at this point.
    ''' </summary>
    Private Sub RunFlexcelReportToHtml()

        Run()
        ' Do xls postprocessing - convert XLB formula and convert Navigation tags to <a href...
        FlexelReporter.ConvertXLBFormular2Hyperlink(_xls, "lanletec://ANALYSERUI")
        ' After the XLB formulas, navigation tags in the workbook are also turned into hyperlinks,
        ' so DecorateLinks can later rewrite them as script calls.
        FlexelReporter.ConvertNavigationTag2Hyperlink(_xls)
        ReloadXls()

    End Sub

    ''' <summary>
    ''' Renders the current _xls to HTML without regenerating it, which lets posted cell edits show
    ''' up. Run is called only when no workbook exists yet.
    ''' </summary>
    Public Sub ReloadXls()

        'The _xls is created in Run()
        If _xls Is Nothing Then Run()

        Dim _template As String = Me.MyTemplate()

        ' The converter works on a clone, so nothing done during conversion changes the shared
        ' workbook.
        Dim xls As FlexCel.XlsAdapter.XlsFile = _xls.CloneXls
        Dim cnv As New Xls2Htm(xls, _template)

        ' Only _displayRange is converted; an empty value is passed to the converter unchanged.
        Dim htmlDoc As String = cnv.BuildHtmlForm(_displayRange)

        ' Some manipulation of the htmlDoc
        Inject_Lanletec_Link_Script(htmlDoc)
        ' Image sources are pointed at the user's report images folder, and then lanletec hrefs
        ' become onclick calls to the Lanletec_Link function injected just before.
        DecorateImagesFolder(htmlDoc)
        DecorateLinks(htmlDoc)

        'Try to save the html file in db's user data folder
        Dim htmFileName As String = FlexcelRepository.GetReportHtmFileName(_template)
        ' The HTML is also written to a file named from the template, and any earlier copy is
        ' overwritten.
        My.Computer.FileSystem.WriteAllText(htmFileName, htmlDoc, False)

        Me.WebBrowser1.Expires = -1
        Me.WebBrowser1.Html = ""
        Me.WebBrowser1.Html = htmlDoc
        Me.WebBrowser1.Update()

    End Sub

    ''' <summary>
    ''' Saves the existing workbook (building it only when missing) to a timestamped file and starts
    ''' a download. Unlike the other paths, the name uses the ExcelTemplate setting without the QD
    ''' fallback: a template Sales gives Sales_ followed by 14 digits in yyyyMMddHHmmss form, before
    ''' GetReportFileName maps it to a path.
    ''' </summary>
    Private Sub RunFlexcelReportToExcel()

        Dim QD As String
        Dim ExcelTemplate As String
        Dim filename As String

        Dim NS As XNamespace = ""
        Dim qdName As XName = NS.GetName("QD")
        Dim template As XName = NS.GetName("ExcelTemplate")

        If _xls Is Nothing Then
            Run()
        End If

        QD = StrUtilities.Nz(_settings.Descendants(qdName).Value, String.Empty)
        ExcelTemplate = StrUtilities.Nz(_settings.Descendants(template).Value, String.Empty)


        filename = String.Format("{0}_{1:yyyyMMddHHmmss}", ExcelTemplate, Now)
        filename = FlexcelRepository.GetReportFileName(filename, False)

        ' Saves the workbook as it stands, including any cell edits posted from the page since the
        ' last build.
        _xls.Save(filename)
        DownloadGateway.Start(filename, Me)


    End Sub

    ''' <summary>
    ''' Returns workbook data as a DataTable. If the workbook defines any mapping fields, the
    ''' mapping ranges are returned and NameRange is ignored. Otherwise the named range is read, so
    ''' Orders gives ReadExcelRange("Orders"), and an empty name gives Nothing.
    ''' </summary>
    Private Function RunFlexcelReportToDataTable(ByVal NameRange As String) As DataTable

        Dim QD As String
        Dim ExcelTemplate As String

        Dim NS As XNamespace = ""
        Dim qdName As XName = NS.GetName("QD")
        Dim template As XName = NS.GetName("ExcelTemplate")

        QD = StrUtilities.Nz(_settings.Descendants(qdName).Value, String.Empty)
        ExcelTemplate = StrUtilities.Nz(_settings.Descendants(template).Value, String.Empty)

        If String.IsNullOrEmpty(ExcelTemplate) Then
            ExcelTemplate = QD
        End If

        ' Builds the workbook only when none exists, so the ranges are read from the current,
        ' possibly edited, workbook.
        If _xls Is Nothing Then
            Run()
        End If

        Dim xlsReader As New ExcelReader(_xls)
        If xlsReader.GetMapFields("").Count > 0 Then
            Return xlsReader.ReadMappingRanges("")
        Else
            If String.IsNullOrEmpty(NameRange) Then
                Return Nothing
            Else
                Return xlsReader.ReadExcelRange(NameRange)
            End If
        End If


    End Function

    Private Sub SaveAsPfd()
        Dim filename As String
        Dim ExcelTemplate As String
        Dim QD As String

        Dim NS As XNamespace = ""
        Dim template As XName = NS.GetName("ExcelTemplate")
        Dim qdName As XName = NS.GetName("QD")

        ExcelTemplate = StrUtilities.Nz(_settings.Descendants(template).Value, String.Empty)

        If String.IsNullOrEmpty(ExcelTemplate) Then
            QD = StrUtilities.Nz(_settings.Descendants(qdName).Value, String.Empty)
            ExcelTemplate = QD
        End If

        If _xls Is Nothing Then
            Run()
        End If

        ' Do xls postprocessing - convert XLB formula and convert Navigation tags to <a href...
        FlexelReporter.ConvertXLBFormular2Hyperlink(_xls, velvatix.BO.PS.DB.GetDB(velvatix.Helper.Context.velvatixContext.CurrentBECode).ReportServer)
        FlexelReporter.ConvertNavigationTag2Hyperlink(_xls)

        Me.Cursor = Cursors.Arrow
        filename = FlexcelRepository.GetReportPdfFileNameWithTimeStamp(ExcelTemplate)

        Me.Cursor = Cursors.WaitCursor

        Dim pdfExport As New FlexCel.Render.FlexCelPdfExport()

        pdfExport.Workbook = _xls
        pdfExport.AllowOverwritingFiles = True
        ' The author is the name of the current user as given by ODInfoList, and the title is the
        ' resolved template name.
        pdfExport.Properties.Author = velvatix.UsrMan.ODInfoList.GetName(velvatix.Helper.Context.velvatixContext.CurrentUserCode)
        pdfExport.Properties.Creator = "Lanletec Management Suite"
        pdfExport.Properties.Title = ExcelTemplate
        pdfExport.Compress = True

        ' BeginExport, ExportAllVisibleSheets and EndExport must run in that order on the open
        ' stream. FileMode.Create creates or truncates the file, and the Using block closes it
        ' before the download starts.
        Using stream As New FileStream(filename, FileMode.Create)
            pdfExport.BeginExport(stream)

            pdfExport.ExportAllVisibleSheets(True, filename)
            pdfExport.EndExport()
        End Using

        Me.SendMsg(ResStr("File {0} has been created| Openning file ..."), filename)
        DownloadGateway.Start(filename, Me)
        Me.Cursor = Cursors.Arrow

    End Sub

    Public Overrides Sub SetScrollableDiv()
        ' Calls the client function LoadHtmlBox with the browser control's ID. Both RefreshUI and
        ' the GADGET_READY event rely on it.
        Gizmox.WebGUI.Forms.VWGClientContext.Current.Invoke("LoadHtmlBox", Me.WebBrowser1.ID.ToString)
    End Sub

    '-------------------------------------------------------------------
    ' PRIVATE MEMBER
    '-------------------------------------------------------------------

#Region "Lanletec Link Interactive"

    ''' <summary>
    ''' Starts or stops the refresh timer from _autoUpdate. Minutes are converted to milliseconds,
    ''' so 5 gives 300000; zero or a negative value stops a timer that already exists.
    ''' </summary>
    Private Sub SetupTimer()
        If _autoUpdate > 0 Then
            ' Created once and reused; later calls only change the interval and start it again.
            If _timer Is Nothing Then _timer = New Gizmox.WebGUI.Forms.Timer()
            _timer.Interval = _autoUpdate * 60000
            _timer.Start()
        Else
            If Not _timer Is Nothing Then
                _timer.Stop()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tick handler. It checks _autoUpdate again so that a tick after the setting became 0 does
    ''' nothing; otherwise it routes the Refresh command as if it came from the menu.
    ''' </summary>
    Private Sub AutoUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles _timer.Tick
        If _autoUpdate = 0 Then Exit Sub
        RouteCommand("Refresh")
    End Sub

#End Region

    ''' <summary>
    ''' Handles links clicked in the report and links built from form submits. lanletec links become
    ''' dashboard or gadget commands, me links become gadget commands, about links are ignored, and
    ''' other links are opened or downloaded. A string that is not an absolute URI makes the Uri
    ''' constructor throw before any of this happens.
    ''' </summary>
    Private Sub WebBrowser1_Navigated(ByVal pUrl As String)

        Dim lanletecCmd As New Uri(pUrl)
        If lanletecCmd.Scheme.Equals("lanletec", StringComparison.OrdinalIgnoreCase) Then
            'A lanletec command
            '************************************************

            Dim LanletecCommand As String = lanletecCmd.Host
            Dim SetOfArguments As String = String.Empty
            If lanletecCmd.ToString.Contains("?") = True Then
                SetOfArguments = Regex.Replace(lanletecCmd.ToString, "^[^\=]*\=|\&$", String.Empty)
                If Compressor.IsCompressedString(SetOfArguments) = False Then
                    SetOfArguments = Regex.Match(lanletecCmd.ToString, "[^\?]+", RegexOptions.RightToLeft).Value
                    SetOfArguments = System.Web.HttpUtility.UrlDecode(SetOfArguments)
                End If
            End If
            ' Boxed variables in the arguments are looked up as values in the current workbook and
            ' substituted before the string is split into key/value pairs.
            Dim boxedVars As List(Of String) = SetOfArguments.GetBoxedVariables(False)
            If boxedVars.Count > 0 Then
                Dim ddb As New ExcelReader(_xls)
                Dim dic As Dictionary(Of String, Object) = ddb.ReadToDictionary(boxedVars)
                SetOfArguments = SetOfArguments.DecorateWithDictionary(dic, False, "")

            End If
            ' The resulting dictionary supplies the range, file, header, detail and empty-key
            ' entries read below.
            Dim argumenList As Dictionary(Of String, String) = SetOfArguments.SplitToParaDic(True)
            Dim data As DataTable = Nothing


            Try
                ' Hosts of the form action.name call RouteCommand with the prefix removed; for
                ' example, action.Refresh routes Refresh.
                If LanletecCommand.MatchesRegExp("^action\.[A-z]+$", True) Then
                    'Fire the predefined actions
                    RouteCommand(Regex.Replace(lanletecCmd.Host, "^action\.", String.Empty, RegexOptions.IgnoreCase))
                ElseIf LanletecCommand.MatchesRegExp("^ji$|^arji$|^mi$|^mail$|^sms$", True) Then
                    'JI commands - pass data as datatable
                    If argumenList.ContainsKey("range") Then
                        ' For these commands, the data comes from the range named by the range
                        ' argument, or else from the range named by the empty key.
                        data = RunFlexcelReportToDataTable(argumenList("range"))
                    Else
                        data = RunFlexcelReportToDataTable(argumenList(""))
                    End If
                ElseIf LanletecCommand.MatchesRegExp("^poi$|^soi$|^prhi$|^rqhi$|^adhi$", True) Then
                    'Import master detail
                    RunImportMasterDetail(lanletecCmd.Host, SetOfArguments, argumenList)

                    ' Master-detail import sends its own dashboard command, so it returns before
                    ' the shared RunURLCommand call below.
                    Exit Sub

                ElseIf LanletecCommand = "epi" Then
                    If argumenList.ContainsKey("range") Then
                        data = RunFlexcelReportToDataTable(argumenList("range"))
                    Else
                        ' Without a range but with a file argument, the command is parked in
                        ' theHost and theArg and a file dialog is shown. The upload handler sees
                        ' the Tag EPI and reads the file with Read_EPI_File.
                        If data Is Nothing AndAlso argumenList.ContainsKey("file") Then
                            theHost = lanletecCmd.Host
                            theArg = SetOfArguments
                            Using fileDialog As New OpenFileDialog
                                With fileDialog
                                    .FileName = argumenList("file")
                                    .Multiselect = False
                                    .Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                                    .CheckFileExists = True
                                    .SupportMultiDottedExtensions = True
                                    .ValidateNames = True
                                    .Title = ResStr("Select data file for uploading")

                                    .Tag = "EPI"
                                    AddHandler .FileOk, AddressOf UploadDataFileConfirmed
                                    .ShowDialog()
                                End With
                                ' Returning here defers the dashboard command until the upload
                                ' handler has read the file.
                                Exit Sub
                            End Using
                        Else
                            data = RunFlexcelReportToDataTable(argumenList(""))
                        End If
                    End If
                ElseIf LanletecCommand.MatchesRegExp("^import$|^transferin$", True) Then
                    If argumenList.ContainsKey("range") Then
                        data = RunFlexcelReportToDataTable(argumenList("range"))
                    Else
                        If argumenList.ContainsKey("file") Then
                            ' Read data file to datatable
                            theHost = lanletecCmd.Host
                            theArg = SetOfArguments
                            data = New DataTable(argumenList(""))
                            Using fileDialog As New OpenFileDialog
                                With fileDialog
                                    .FileName = argumenList("file")
                                    .Multiselect = False
                                    .Filter = "Excel or Xml File|*.xls;*.xlsx;*.xml"
                                    .CheckFileExists = True
                                    .SupportMultiDottedExtensions = True
                                    .ValidateNames = True
                                    .Title = ResStr("Select data file for uploading")

                                    ' The dialog Tag carries the empty-key value, which ReadFile
                                    ' uses as the name of the table it sends.
                                    .Tag = argumenList("")
                                    AddHandler .FileOk, AddressOf UploadDataFileConfirmed
                                    .ShowDialog()
                                End With
                                Exit Sub
                            End Using
                        Else
                            data = RunFlexcelReportToDataTable(argumenList(""))
                        End If
                    End If

                End If

                ' Every branch that does not return ends here. It passes the host as the command
                ' and the decorated argument string, with whatever table was read (Nothing for
                ' action commands and for other hosts).
                MyDashboard.RunURLCommand(LanletecCommand, SetOfArguments, String.Empty, data, Nothing)

            Catch ex As Exception
                ' Errors from range reads, business rule stops or the dashboard command are shown
                ' to the user in a dialog.
                ConfirmDialog.ShowError(ex)
            End Try
        ElseIf lanletecCmd.Scheme = "me" Then
            'A command for this gadget
            '************************************************
            RouteCommand(lanletecCmd.Host)
        ElseIf lanletecCmd.Scheme = "about" Then
            'about link - do nothing
            '************************************************
            Exit Sub
        Else
            If lanletecCmd.AbsoluteUri.MatchesRegExp("maker\-portal\.example|suite\-home\.example", True) Then
                Link.Open(lanletecCmd.AbsoluteUri)
            Else
                ' Other non-file links are handed to the download gateway; file URIs are not
                ' opened.
                If Not lanletecCmd.IsFile Then
                    DownloadGateway.Start(lanletecCmd.AbsoluteUri, Me)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads header and detail ranges from the workbook and sends both as one MasterDetailSet. The
    ''' header falls back to the empty-key range, but a missing detail key stops with a business
    ''' rule error before anything is sent.
    ''' </summary>
    Private Sub RunImportMasterDetail(ByVal LanletecCommand As String, ByVal arg As String, ByVal dic As Dictionary(Of String, String))

        Dim _master As DataTable = Nothing

        If dic.ContainsKey("header") Then
            _master = RunFlexcelReportToDataTable(dic("header"))
        Else
            _master = RunFlexcelReportToDataTable(dic(""))
        End If

        Dim _detail As DataTable = Nothing
        If dic.ContainsKey("detail") Then
            _detail = RunFlexcelReportToDataTable(dic("detail"))
        Else
            ExceptionThower.BusinessRuleStop("Master detail importing need range 'detail' to be defined")
        End If

        MyDashboard.RunURLCommand(LanletecCommand, arg, String.Empty, New velvatix.BO.MasterDetailSet With {._master = _master, ._detail = _detail}, Nothing)

    End Sub

    'Handle Popup Event
    Private Sub mnuBrowser_Opening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBrowser.Popup

        ' Each time the menu opens, item texts are refreshed from their Tags, so they follow the
        ' current culture.
        For Each itm As MenuItem In Me.mnuBrowser.MenuItems

            ChangeCultureMenu(itm)

        Next

    End Sub

    ''' <summary>
    ''' Items without a Tag lose their icon and keep their text. Separators ('-') keep their text.
    ''' Every other item gets its Tag translated by ResStr as its text.
    ''' </summary>
    Private Shared Sub ChangeCultureMenu(ByVal itm As MenuItem)
        If (itm.Tag Is Nothing) Then
            itm.Icon = Nothing
            Return
        End If

        If Not itm.Text = "-" Then itm.Text = ResStr(itm.Tag.ToString)

    End Sub

    'Handle click Menu
    Private Sub cmn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnPrint.Click, _
                                                                                        cmnSendEmail.Click, _
                                                                                        cmnZoomIn.Click, _
                                                                                        cmnZoomOut.Click, _
                                                                                        cmnOriginal.Click, _
                                                                                        cmnExcel.Click, _
                                                                                        cmnSaveAsPdf.Click, _
                                                                                        cmnReport.Click

        ' Each handled item must carry a Tag; the Tag is the command name and goes to RouteCommand
        ' as written, with its case kept.
        RouteCommand(CType(sender, MenuItem).Tag.ToString)

    End Sub

    Private Sub ContextMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnRefresh.Click, _
                                                                                                cmnSettings.Click, _
                                                                                                cmnClose.Click, _
                                                                                                cmnOpen.Click, _
                                                                                                cmnDelete.Click

        ' Here the Tag is lower-cased, and a missing Tag becomes an empty command.
        Dim strCommand As String = (StrUtilities.DNz(CType(sender, MenuItem).Tag, String.Empty)).ToLower

        RouteCommand(strCommand)

    End Sub

    'Zoom Function
    Private Sub Zoom(ByVal ratio As Integer)
        Try

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Raises zoom by 10 with a ceiling of 300; for example, 295 becomes 300 and 300 stays 300.
    ''' </summary>
    Private Sub ZoomIn()
        _zoom = Math.Min(_zoom + 10, 300)
        Zoom(_zoom)
    End Sub

    ''' <summary>
    ''' Lowers zoom by 10 with a floor of 40; for example, 45 becomes 40.
    ''' </summary>
    Private Sub ZoomOut()
        _zoom = Math.Max(_zoom - 10, 40)
        Zoom(_zoom)
    End Sub

    Private Sub ZoomOriginal()
        _zoom = 100
        Zoom(_zoom)
    End Sub

    ''' <summary>
    ''' Confirmed handle when choose file and click ok to upload data file
    ''' dialog file sender as OpenFileDialog.Files As System.Collections.Specialized.NameObjectCollectionBase
    ''' Datatable name will be using Tag value
    ''' </summary>
    ''' <param name="sender">Send as dialog</param>
    ''' <param name="e">Never use as nothing</param>
    ''' <remarks>Call ReadFile() function to execute read and pass to DDB</remarks>
    Private Sub UploadDataFileConfirmed(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The Tag set before ShowDialog selects the reader: EPI uses Read_EPI_File, and any other
        ' value is the DataTable name passed to ReadFile.
        Dim dlg As OpenFileDialog = DirectCast(sender, OpenFileDialog)
        Dim dataname As String = StrUtilities.DNz(dlg.Tag, String.Empty)
        ' A dialog with no files counts as a cancelled upload, clears _IFileName and sends
        ' nothing.
        If sender Is Nothing OrElse dlg.Files Is Nothing OrElse dlg.Files.Count = 0 Then
            _IFileName = String.Empty
            SendMsg("Cancel Upload")
            Exit Sub
        End If

        For i As Integer = 0 To dlg.Files.Count - 1
            Try
                ' Path.GetFileName keeps only the last segment of the name supplied by the client,
                ' so dir\data.xlsx becomes data.xlsx; empty, '.' and '..' names are rejected. The
                ' file is saved under the user folder.
                Dim uploadName As String = Path.GetFileName(dlg.Files(i).OriginalFileName.FileName)
                If String.IsNullOrEmpty(uploadName) OrElse uploadName = "." OrElse uploadName = ".." Then
                    Throw New ArgumentException(ResStr("Select data file for uploading"))
                End If
                _IFileName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, uploadName)
                TextLogger.Log("Uploaded file {0} to server", _IFileName)

                ' An existing file with the same name is renamed first, to ShortFileName plus a
                ' timestamp and .old, and the new upload then takes the original name.
                If (My.Computer.FileSystem.FileExists(_IFileName)) Then
                    My.Computer.FileSystem.RenameFile(_IFileName, ShortFileName(_IFileName, True) & ToDateTimeString(Now) & ".old")
                End If
                dlg.Files(i).SaveAs(_IFileName)
                TextLogger.Log("Uploading file save as {0} in server", _IFileName)
                ' Each file is read and sent on its own. A failure shows its message, and the loop
                ' goes on with the next file.
                If dataname = "EPI" Then Read_EPI_File() Else ReadFile(dataname)

            Catch ex As Exception
                ConfirmDialog.ShowError(ex.Message)

            End Try
        Next

    End Sub

    'sub to read the file
    Private Sub ReadFile(ByVal dataname As String)

        ' Reads _IFileName into a table and sends it with the parked command, appending the saved
        ' path to the parked arguments as uploadedfilename.
        Try
            Me.Cursor = Cursors.WaitCursor

            TextLogger.Log("Read data file {0} ", _IFileName)

            Dim _EPR As New DataTable(dataname)


            ' Excel files are read through their mapping ranges, which replaces the table created
            ' above. An extension other than xls, xlsx or xml leaves that empty table named
            ' dataname, and it is still sent.
            If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                SendMsg(ResStr("ImportingFromFile"))
                Dim filename As New velvatix.BO.ExcelReader(_IFileName)
                _EPR = filename.ReadMappingRanges("")
            ElseIf _IFileName.MatchesRegExp("xml$", True) Then

                SendMsg(ResStr("ImportingFromFile"))
                _EPR.Clear()
                ' The XML file is opened twice, once for the schema and again for the data,
                ' because each reader is consumed by its read. Both readers use settings that
                ' refuse DTDs and have no resolver.
                Dim xmlSettings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
                Using schemaReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_IFileName, xmlSettings)
                    _EPR.ReadXmlSchema(schemaReader)
                End Using
                ' Columns are mapped to attributes after the schema loads, so the data is read
                ' with values as attributes of each row element.
                For Each dc As System.Data.DataColumn In _EPR.Columns
                    dc.ColumnMapping = System.Data.MappingType.Attribute
                Next
                Using dataReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_IFileName, xmlSettings)
                    _EPR.ReadXml(dataReader)
                End Using
            End If

            TextLogger.Log("File {0} is read to datatable . Total rows: {1}. Total columns: {2}", _IFileName, _EPR.Rows.Count, _EPR.Columns.Count)
            TextLogger.Log(_EPR)

            ' For example, a parked argument a=1 becomes a=1&uploadedfilename= followed by the
            ' server path of the saved file.
            theArg &= "&uploadedfilename=" & _IFileName
            MyDashboard.RunURLCommand(theHost, theArg, String.Empty, _EPR, Nothing)

            ' The parked values are cleared only after a successful send; a failed read jumps to
            ' the Catch and keeps them.
            theHost = String.Empty
            theArg = String.Empty

        Catch ex As Exception
            SendMsg(ex)
            TextLogger.Log(ex)
        End Try


        Me.Cursor = Cursors.Arrow


    End Sub
    ''' <summary>
    ''' Same flow as ReadFile, but the table name is fixed instead of being taken from the dialog
    ''' Tag.
    ''' </summary>
    Private Sub Read_EPI_File()

        Try
            Me.Cursor = Cursors.WaitCursor

            TextLogger.Log("Read EPI file {0} ", _IFileName)


            Dim EPR As New DataTable("velvatix.BO.HR.EPR")

            If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                SendMsg(ResStr("ImportingFromFile"))
                Dim filename As New ExcelReader(_IFileName)
                EPR = filename.ReadMappingRanges("")

            ElseIf _IFileName.MatchesRegExp("xml$", True) Then
                SendMsg(ResStr("ImportingFromFile"))
                EPR.Clear()
                Dim xmlSettings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
                Using schemaReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_IFileName, xmlSettings)
                    EPR.ReadXmlSchema(schemaReader)
                End Using

                For Each dc As System.Data.DataColumn In EPR.Columns
                    dc.ColumnMapping = System.Data.MappingType.Attribute
                Next
                Using dataReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(_IFileName, xmlSettings)
                    EPR.ReadXml(dataReader)
                End Using
            End If

            TextLogger.Log("File {0} is read to datatable . Total rows: {1}. Total columns: {2}", _IFileName, EPR.Rows.Count, EPR.Columns.Count)
            TextLogger.Log(EPR)

            theArg &= "&uploadedfilename=" & _IFileName
            MyDashboard.RunURLCommand(theHost, theArg, String.Empty, EPR, Nothing)

            theHost = String.Empty
            theArg = String.Empty


        Catch ex As Exception
            SendMsg(ex)
            TextLogger.Log(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DecorateLinks(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        If Not velvatix.Helper.Context.velvatixContext.DebugMode Then
            ' Outside debug mode, the quoted value just before a '>' that opens a lanletec anchor
            ' is replaced by the literal "Lanletec Link". In debug mode it is left as it is.
            htmlDoc = Regex.Replace(htmlDoc, "\""[^\""]+\""(?=>\<a href\=\""lanletec:)", """Lanletec Link""")
        End If

        Dim links As MatchCollection = Regex.Matches(htmlDoc, "href=\""lanletec\:\/\/[^""]+""", RegexOptions.IgnoreCase)
        For Each phbLink As Match In links
            Dim pblink As String = Regex.Match(phbLink.Value, "(?<=href\=\"")[^\""]+").Value
            ' Each lanletec href becomes href="#" with an onclick that calls
            ' Lanletec_Link('LinkInfo', url). FireEvent reads the URL back from the "LinkInfo"
            ' attribute, so that name must stay the same on both sides.
            htmlDoc = htmlDoc.Replace(phbLink.Value, String.Format("href=""#"" onclick=""Lanletec_Link('LinkInfo','{0}');""", pblink))
        Next

        ' For example, an application path of / gives /Resources/UserData/, and /web gives
        ' /web/Resources/UserData/, so the result never has a doubled or missing slash.
        Dim appPath As String = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.ApplicationPath
        If appPath.EndsWith("/") Then
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", String.Format("{0}Resources/UserData/", appPath))
        Else
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", String.Format("{0}/Resources/UserData/", appPath))
        End If
    End Sub

    ''' <summary>
    ''' Points image sources that contain an /Images/ folder at the current user's Reports/Images
    ''' folder under the application path.
    ''' </summary>
    Private Sub DecorateImagesFolder(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        Dim cuurentPath As String = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.Path
        ' The application path is the request path with everything from /Route removed; for
        ' example, /app/Route/abc gives /app.
        Dim appPath As String = Regex.Replace(Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.Path, "/Route.*", String.Empty)

        ' Only single-quoted src values are matched. Everything from src=' up to the last /Images/
        ' before a space is replaced.
        htmlDoc = Regex.Replace(htmlDoc, "\<img src\=\'[^\s]+\/Images\/", String.Format("<img src='{0}/Lanletec/{1}/Reports/Images/", appPath, velvatix.Helper.Context.velvatixContext.CurrentUserCode))
    End Sub

    Private Enum Exec
        OLECMDID_OPTICAL_ZOOM = 63
    End Enum

    Private Enum ExecOpt
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
        OLECMDEXECOPT_SHOWHELP = 3
    End Enum

    'Add-on for catching event from javascript
    'this feature enable VisionWebGUI Control raise event by user-created attribute
    'This feature allow writing new javascript event and catch inside VisionWebGUI
    Protected Overrides Sub FireEvent(ByVal objEvent As Gizmox.WebGUI.Common.Interfaces.IEvent)

        Select Case objEvent.Type

            'When user click on any link, the Lanletec_Link javascript function will execute and fire event
            'Then the Javascript in the <head> ... </head> will grab the link, fire event back to server and server process follow code
            Case "GADGET_READY"
                ' The injected ready handler raises GADGET_READY once the document has loaded, so
                ' the scrollable box is set up again after each render.
                SetScrollableDiv()
            Case "LANLETEC_LINK"
                Dim LanletecLink As String = objEvent.Item("LinkInfo")
                WebBrowser1_Navigated(LanletecLink)

            Case "LANLETEC_UPDATE"
                ' XlsUpdate carries inputId=value for the changed input, and FieldUpdate carries
                ' name=value. The name part is split into a dictionary for writes to named cells.
                Dim ControlList As String = objEvent.Item("XlsUpdate")
                Dim Html As String = objEvent.Item("FieldUpdate")
                Dim FieldUpdate As Dictionary(Of String, String) = Html.SplitToParaDic(True)
                UpdateServerXls(FieldUpdate, ControlList)

            Case "LANLETEC_FORM_SUBMIT"
                Dim Form_Submit As String = objEvent.Item("Form_Submit")
                Dim FormData As Dictionary(Of String, String) = Form_Submit.SplitToParaDic(True)
                SubmitServerXls(FormData)

            Case Else
                MyBase.FireEvent(objEvent)

        End Select
    End Sub

    ''' <summary>
    ''' Writes a changed input into _xls, first through named cells and then by coordinates parsed
    ''' from the input id, then recalculates and re-renders from the edited workbook.
    ''' </summary>
    Private Sub UpdateServerXls(ByVal kv As Dictionary(Of String, String), ByVal _data As String)
        Try
            For Each kvp As KeyValuePair(Of String, String) In kv
                WriteCellValue(kvp.Key, kvp.Value)
            Next

            Dim cmd As String = Regex.Match(_data, "^[^=]+").Value
            Dim Value As String = Regex.Match(_data, "[^=]+$").Value
            ' For example, s1_r5_c3=42 gives cmd s1_r5_c3, sheet 1, row 5, column 3 and value 42.
            ' Each index is the text after the first s, r or c, up to the next underscore.
            Dim sheetIdx As String = Regex.Match(cmd, "(?<=s)[^_]+").Value
            Dim rowIdx As String = Regex.Match(cmd, "(?<=r)[^_]+").Value
            Dim colIdx As String = Regex.Match(cmd, "(?<=c)[^_]+").Value

            ' A non-numeric index makes CInt throw; the error is logged, and the recalculation and
            ' reload are skipped.
            WriteCellValue(CInt(sheetIdx), CInt(rowIdx), CInt(colIdx), Value)
            'Need to recalculate

            _xls.Recalc()
            ' Re-renders without running the query again, so the edit stays visible; a later
            ' RefreshUI rebuilds the workbook from the query.
            ReloadXls()
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes posted form fields into named cells, recalculates, re-renders, and, if a cmd field
    ''' exists, turns the form into a lanletec link that WebBrowser1_Navigated handles.
    ''' </summary>
    Private Sub SubmitServerXls(ByVal kv As Dictionary(Of String, String))

        Try
            For Each kvp As KeyValuePair(Of String, String) In kv
                WriteCellValue(kvp.Key, kvp.Value)
            Next
            _xls.Recalc(True)
            ReloadXls()
            'forward to url after submiting form

            If kv.ContainsKey("cmd") Then
                Dim cmd As String = kv.Item("cmd")
                Dim arglist As New List(Of String)

                For Each item As KeyValuePair(Of String, String) In kv
                    ' Fields whose names start with on, submit or cmd, contain '?', or are empty
                    ' are left out of the forwarded arguments.
                    If Not item.Key.MatchesRegExp("^on|^submit|^cmd|\?", True) AndAlso Not String.IsNullOrEmpty(item.Key) Then
                        arglist.Add(String.Format("{0}={1}", item.Key, item.Value))
                    End If
                Next

                Dim lanleteccmd As String = String.Empty
                If arglist.Count > 0 Then
                    If cmd.Contains("?") Then
                        lanleteccmd = String.Format("lanletec://{0}&{1}", cmd, String.Join("&", arglist.ToArray))
                    Else
                        lanleteccmd = String.Format("lanletec://{0}?{1}", cmd, String.Join("&", arglist.ToArray))
                    End If
                ElseIf cmd.Contains("?") Then
                    lanleteccmd = String.Format("lanletec://{0}&{1}", cmd, String.Join("&", arglist.ToArray))
                Else
                    lanleteccmd = String.Format("lanletec://{0}", cmd)
                End If

                WebBrowser1_Navigated(lanleteccmd)
            End If

        Catch ex As Exception
            ' Any error, including a malformed link built from cmd, is only logged.
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub WriteCellValue(ByVal SheetIdx As Integer, ByVal RowIdx As Integer, ByVal ColIdx As Integer, ByVal value As String)
        Try
            ' Failures are caught here, so the caller's loop and recalculation still run after a
            ' bad write.
            _xls.SetCellValue(SheetIdx, RowIdx, ColIdx, value, -1)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub WriteCellValue(ByVal CellName As String, ByVal value As String)
        Try
            ' Writes only when the name exists in the workbook and covers a single cell; other
            ' names and ranges of several cells are skipped without any message.
            If Not _xls Is Nothing AndAlso _xls.GetNames.Contains(CellName) Then
                Dim c As FlexCel.Core.TXlsNamedRange = _xls.GetNamedRange(CellName, 0)
                If c.IsOneCell Then
                    _xls.SetCellValue(c.SheetIndex, c.Top, c.Left, value, -1)
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds client script that focuses and prints the browser frame, whose element id is TRG_
    ''' followed by the browser control's ID.
    ''' </summary>
    Private Function GetPrintContentJavaScript() As String
        Dim script As String = _
            "document.getElementById(""TRG_" & WebBrowser1.ID.ToString & """).contentWindow.focus();" _
            & "document.getElementById(""TRG_" & WebBrowser1.ID.ToString & """).contentWindow.print();"

        Return script
    End Function

    ''' <summary>
    ''' Inserts the event bridge after &lt;/title&gt;. It consists of a script include for the
    ''' framework's client interfaces and an inline script with a ready handler and the
    ''' Lanletec_Link, Input_Update and Form_Submit functions. Each of these raises an event tagged
    ''' with this page's _pageId, which FireEvent handles.
    ''' </summary>
    Private Sub Inject_Lanletec_Link_Script(ByRef htmlDoc As String)
        Dim NS As XNamespace = ""

        Dim JScript As XName = NS.GetName("JScript")
        Dim script As XName = NS.GetName("script")
        Dim src As XName = NS.GetName("src")
        Dim type As XName = NS.GetName("type")
        Dim language As XName = NS.GetName("language")

        ' An empty document is left unchanged. A document without </title> gets no script at all,
        ' because the replacement has nothing to match.
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        Dim createScript = New XElement(JScript)
        createScript.Add(New XComment(" This line is vital!  Without it your code will not work in obfuscated mode!!! "))
        createScript.Add(New XElement(script, New XAttribute(src, "Resources.Gizmox.WebGUI.Forms.Skins.CommonSkin.Interfaces.js.ashx"), New XAttribute(type, "text/javascript"), ""))
        ' Form_Submit builds cmd=command& and then name=value& for each element, counting radio
        ' buttons and checkboxes only when they are checked; SubmitServerXls splits that string
        ' into a dictionary.
        createScript.Add(New XElement(script, New XAttribute(language, "javascript"), New XAttribute(type, "text/javascript"), _
            vbLf & "                 " & vbLf & _
            "            $(document).ready(function () {  " & vbLf & "            var objEvent = VWG.Events.CreateEvent('" & _pageId & "', 'GADGET_READY');" & vbLf & "            VWG.Events.SetEventAttribute(objEvent, 'Ready', 'true');              " & vbLf & "            VWG.Events.RaiseEvents(); });" & vbLf & vbLf & _
            "          function Lanletec_Link(cmd,args) {" & vbLf & vbLf & "            var objEvent = VWG.Events.CreateEvent('" & _pageId & "', 'LANLETEC_LINK');" & vbLf & vbLf & "            VWG.Events.SetEventAttribute(objEvent, cmd, args);" & vbLf & vbLf & "            VWG.Events.RaiseEvents(); }" & vbLf & vbLf & _
            "          function Input_Update(inputId) {" & vbLf & vbLf & "            var objEvent = VWG.Events.CreateEvent('" & _pageId & "', 'LANLETEC_UPDATE');" & vbLf & vbLf & "            VWG.Events.SetEventAttribute(objEvent, 'XlsUpdate', inputId + '=' + document.getElementById(inputId).value);" & vbLf & vbLf & "            VWG.Events.SetEventAttribute(objEvent, 'FieldUpdate', document.getElementById(inputId).name + '=' + document.getElementById(inputId).value);" & vbLf & vbLf & "            VWG.Events.SetEventAttribute(objEvent, 'Html', document.getElementById(inputId).outerHTML);" & vbLf & vbLf & "            VWG.Events.RaiseEvents(); }" & vbLf & vbLf & _
            "          function Form_Submit(formId,command) {" & vbLf & vbLf & "            var objEvent = VWG.Events.CreateEvent('" & _pageId & "', 'LANLETEC_FORM_SUBMIT');" & vbLf & "            var str = 'cmd=' + command + ""&"";" & vbLf & "            var elem = document.getElementById(formId).elements;" & vbLf & vbLf & "            for(var i = 0; i < elem.length; i++)" & vbLf & "                { " & vbLf & "                    if (elem[i].type=='radio' || elem[i].type=='checkbox') " & vbLf & "                        {" & vbLf & "                          if (elem[i].checked==true) {str += elem[i].name + ""="" + elem[i].value + ""&"";}  " & vbLf & "                        }" & vbLf & "                    else " & vbLf & "                        {" & vbLf & "                            str += elem[i].name + ""="" + elem[i].value + ""&"";" & vbLf & "                        }" & vbLf & "                } " & vbLf & vbLf & "            VWG.Events.SetEventAttribute(objEvent, 'Form_Submit', str);" & vbLf & vbLf & "            VWG.Events.RaiseEvents(); }" & vbLf & _
            "                       "))

        ' The first three descendant nodes are serialized as XML, which escapes < and & in the
        ' script text. The two Replace calls restore them, so i &lt; elem.length becomes i <
        ' elem.length again.
        htmlDoc = Regex.Replace(htmlDoc, "</title>", _
                                String.Format("</title> {0} {1} {0} {2} {0} {3}", _
                                              Environment.NewLine, createScript.DescendantNodes(0).ToString, createScript.DescendantNodes(1).ToString, createScript.DescendantNodes(2).ToString).Replace("&lt;", "<").Replace("&amp;", "&"))

    End Sub
End Class
End Namespace
