' Shows a dashboard chart whose settings live in an XML element (_settings), which is loaded from
' the "GAD" repository by gadget id and edited through a settings dialog. RefreshUI restores the
' chart layout from the compressed ChartLayout element, or builds a default from the X-axis and up
' to three series columns. It then binds data from a query table or from an Excel named range
' filled by a report template. Each point gets a "series.index" postback value that clicks use to
' find a drill-down command. LayoutToXML re-serializes the live chart, so saves capture
' property-dialog edits.
Imports System.Web.UI.DataVisualization.Charting
Imports velvatix.Helper

Imports System.IO
Imports System.Xml.Linq
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports System.Text
Imports velvatix.BO.SQLBuilder
Imports System.Text.RegularExpressions
Imports velvatix.BO.FlexelReporter
Imports velvatix.Helper.Compressor

Namespace Gadget

    Public Class ChartGadget
        Inherits velvatix.UI.Gadget.UIGadget

        Public Sub New()
            MyBase.New()
            InitializeComponent()
            ' Chart images are served through the chart HTTP handler instead of being written as
            ' image files.
            Chart1.ImageStorageMode = System.Web.UI.DataVisualization.Charting.ImageStorageMode.UseHttpHandler
            Localization.LocalizeMenuStrip(mnuChart)
            ' The localized chart menu becomes the close button's drop-down, so its items reach
            ' ContextMenu_Click and the cmn*_Click handlers below.
            btnClose.DropDownMenu = mnuChart

            cmnOpen.Icon = velvatixRes.ResImg("miniFolder.gif", True, Nothing)
            cmnRefresh.Icon = velvatixRes.ResImg("miniRefresh.png", True, Nothing)
            cmnSettings.Icon = velvatixRes.ResImg("miniSettings.png", True, Nothing)
            cmnDelete.Icon = velvatixRes.ResImg("miniDelete.gif", True, Nothing)
            cmnClose.Icon = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.SearchTextBoxSkin), "Clear.gif")
        End Sub

        ''' <summary>
        ''' Text fields are filled from a fresh LayoutToXML result and check boxes from _settings.
        ''' Missing elements fall back to the Nz defaults: False for P1–P10 and True for border and
        ''' header.
        ''' </summary>
        Public Overrides Sub OpenSettingsDialog()
            ' Every name lives in the empty namespace, so it matches the unqualified element names
            ' the settings XML is written with.
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim qd As XName = xmlns.GetName("QD")
            Dim XAxis As XName = xmlns.GetName("XAxis")
            Dim Series1 As XName = xmlns.GetName("Series1")
            Dim Series2 As XName = xmlns.GetName("Series2")
            Dim Series3 As XName = xmlns.GetName("Series3")
            Dim Template1 As XName = xmlns.GetName("ExcelTemplate")
            Dim NameRange As XName = xmlns.GetName("NameRange")
            Dim P1 As XName = xmlns.GetName("P1")
            Dim P2 As XName = xmlns.GetName("P2")
            Dim P3 As XName = xmlns.GetName("P3")
            Dim P4 As XName = xmlns.GetName("P4")
            Dim P5 As XName = xmlns.GetName("P5")
            Dim P6 As XName = xmlns.GetName("P6")
            Dim P7 As XName = xmlns.GetName("P7")
            Dim P8 As XName = xmlns.GetName("P8")
            Dim P9 As XName = xmlns.GetName("P9")
            Dim P10 As XName = xmlns.GetName("P10")
            Dim ShowBorder As XName = xmlns.GetName("ShowBorder")
            Dim ShowHeader As XName = xmlns.GetName("ShowHeader")

            Using Dialog As New ChartGadgetSettings
                Dim settings As XElement = LayoutToXML()
                ' Value on a Descendants sequence gives the first match's text, or Nothing when
                ' there is no match, and Nz turns Nothing into the default.
                Dialog.QdIdTextBox.Text = Nz(settings.Descendants(qd).Value, String.Empty)
                Dialog.DescriptionTextBox.Text = _title
                Dialog.XAxisColumnTextBox.Text = Nz(settings.Descendants(XAxis).Value, String.Empty)
                Dialog.Series1ColumnTextBox.Text = Nz(settings.Descendants(Series1).Value, String.Empty)
                Dialog.Series2ColumnTextBox.Text = Nz(settings.Descendants(Series2).Value, String.Empty)
                Dialog.Series3ColumnTextBox.Text = Nz(settings.Descendants(Series3).Value, String.Empty)
                Dialog.txtTemplate.Text = Nz(settings.Descendants(Template1).Value, String.Empty)
                Dialog.txtNameRange.Text = Nz(settings.Descendants(NameRange).Value, String.Empty)

                Dialog.txtCommand.Text = _command
                Dialog.txtArgument.Text = _argument.Leaf
                Dialog.txtAutoUpdate.Value = _autoUpdate

                Dialog.chkP1.Checked = Nz(_settings.Descendants(P1).Value, False)
                Dialog.chkP2.Checked = Nz(_settings.Descendants(P2).Value, False)
                Dialog.chkP3.Checked = Nz(_settings.Descendants(P3).Value, False)
                Dialog.chkP4.Checked = Nz(_settings.Descendants(P4).Value, False)
                Dialog.chkP5.Checked = Nz(_settings.Descendants(P5).Value, False)
                Dialog.chkP6.Checked = Nz(_settings.Descendants(P6).Value, False)
                Dialog.chkP7.Checked = Nz(_settings.Descendants(P7).Value, False)
                Dialog.chkP8.Checked = Nz(_settings.Descendants(P8).Value, False)
                Dialog.chkP9.Checked = Nz(_settings.Descendants(P9).Value, False)
                Dialog.chkP10.Checked = Nz(_settings.Descendants(P10).Value, False)
                Dialog.chkBorder.Checked = Nz(_settings.Descendants(ShowBorder).Value, True)
                Dialog.ShowHeader.Checked = Nz(_settings.Descendants(ShowHeader).Value, True)

                ' The dialog's result is applied by DialogClosed through this handler, not by code
                ' after ShowDialog.
                AddHandler Dialog.FormClosing, AddressOf DialogClosed
                Dialog.ShowDialog()
            End Using

        End Sub

        ''' <summary>
        ''' A single close handler serves three dialogs, told apart by the sender's type: the
        ''' settings dialog, the series picker opened by Chart_Series_Click, and the reset
        ''' confirmation opened by RouteCommand. A cancelled dialog changes nothing, and any
        ''' exception is reported through SendMsg.
        ''' </summary>
        Protected Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim qd As XName = xmlns.GetName("QD")
            Dim command As XName = xmlns.GetName("Command")
            Dim argument As XName = xmlns.GetName("Argument")
            Dim autoupdate As XName = xmlns.GetName("AutoUpdate")
            Dim XAxis As XName = xmlns.GetName("XAxis")
            Dim Series1 As XName = xmlns.GetName("Series1")
            Dim Series2 As XName = xmlns.GetName("Series2")
            Dim Series3 As XName = xmlns.GetName("Series3")
            Dim Template1 As XName = xmlns.GetName("ExcelTemplate")
            Dim NameRange As XName = xmlns.GetName("NameRange")
            Dim P1 As XName = xmlns.GetName("P1")
            Dim P2 As XName = xmlns.GetName("P2")
            Dim P3 As XName = xmlns.GetName("P3")
            Dim P4 As XName = xmlns.GetName("P4")
            Dim P5 As XName = xmlns.GetName("P5")
            Dim P6 As XName = xmlns.GetName("P6")
            Dim P7 As XName = xmlns.GetName("P7")
            Dim P8 As XName = xmlns.GetName("P8")
            Dim P9 As XName = xmlns.GetName("P9")
            Dim P10 As XName = xmlns.GetName("P10")
            Dim ShowBorder As XName = xmlns.GetName("ShowBorder")
            Dim ShowHeader As XName = xmlns.GetName("ShowHeader")

            Try
                If Not Sender Is Nothing AndAlso TypeOf (Sender) Is ChartGadgetSettings Then
                    Dim Dialog As ChartGadgetSettings = Sender
                    If Dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        _title = Dialog.DescriptionTextBox.Text
                        ' _settings is rebuilt from LayoutToXML first, so it holds the current
                        ' chart layout and base settings before each dialog value is written into
                        ' its named element.
                        _settings = LayoutToXML()

                        _settings.InsertUpdate(New XElement(qd, Dialog.QdIdTextBox.Text))
                        _settings.InsertUpdate(New XElement(command, Dialog.txtCommand.Text))
                        _settings.InsertUpdate(New XElement(argument, Dialog.txtArgument.Text.Leaf))
                        _settings.InsertUpdate(New XElement(autoupdate, Dialog.txtAutoUpdate.Value))

                        ' The column names are also kept in fields because BuildDefaultLayout
                        ' reads the fields, not the XML.
                        _XAxis = Dialog.XAxisColumnTextBox.Text.Leaf
                        _settings.InsertUpdate(New XElement(XAxis, _XAxis))

                        _series1 = Dialog.Series1ColumnTextBox.Text.Leaf
                        _settings.InsertUpdate(New XElement(Series1, _series1))
                        _series2 = Dialog.Series2ColumnTextBox.Text.Leaf
                        _settings.InsertUpdate(New XElement(Series2, _series2))
                        _series3 = Dialog.Series3ColumnTextBox.Text.Leaf
                        _settings.InsertUpdate(New XElement(Series3, _series3))

                        _settings.InsertUpdate(New XElement(Template1, Dialog.txtTemplate.Text))
                        _settings.InsertUpdate(New XElement(NameRange, Dialog.txtNameRange.Text))
                        _settings.InsertUpdate(New XElement(P1, Dialog.chkP1.Checked))
                        _settings.InsertUpdate(New XElement(P2, Dialog.chkP2.Checked))
                        _settings.InsertUpdate(New XElement(P3, Dialog.chkP3.Checked))
                        _settings.InsertUpdate(New XElement(P4, Dialog.chkP4.Checked))
                        _settings.InsertUpdate(New XElement(P5, Dialog.chkP5.Checked))
                        _settings.InsertUpdate(New XElement(P6, Dialog.chkP6.Checked))
                        _settings.InsertUpdate(New XElement(P7, Dialog.chkP7.Checked))
                        _settings.InsertUpdate(New XElement(P8, Dialog.chkP8.Checked))
                        _settings.InsertUpdate(New XElement(P9, Dialog.chkP9.Checked))
                        _settings.InsertUpdate(New XElement(P10, Dialog.chkP10.Checked))
                        _settings.InsertUpdate(New XElement(ShowBorder, Dialog.chkBorder.Checked))
                        _settings.InsertUpdate(New XElement(ShowHeader, Dialog.ShowHeader.Checked))

                        ' Order matters: RefreshUI re-reads _autoUpdate from the just-updated
                        ' _settings, so SetupTimer must run after it to use the new interval.
                        SaveGadgetSettings()
                        RefreshUI()
                        SetupTimer()
                    End If
                ElseIf Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                    Dim selector As ValueSelector = DirectCast(Sender, ValueSelector)
                    If selector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Chart_Series_Click gave each choice its series index as code, so the
                        ' returned ID indexes the SeriesCollection attached to the selector.
                        Dim IDtoOpen As Integer = selector.ReturnID.ToInteger
                        Dim series As SeriesCollection = selector.GetAttachedData
                        PropertiesDialog.ShowPropertiesOf(series(IDtoOpen))
                    End If
                ElseIf Not Sender Is Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                    Dim cDialog As ConfirmDialog = Sender
                    ' The name matches the id that RouteCommand passed to Confirm1, so only the
                    ' reset confirmation reaches this branch.
                    If cDialog.Name = "cmnResetLayout" AndAlso cDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Clearing _layout and calling BuildDefaultLayout replaces all chart
                        ' areas, titles, legends and series before the save and refresh.
                        _layout = String.Empty
                        BuildDefaultLayout()
                        SaveGadgetSettings()
                        RefreshUI()
                    End If
                End If
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Loads and caches settings only; the chart itself is drawn later by RefreshUI.
        ''' XElement.Parse throws if the stored text is not well-formed XML.
        ''' </summary>
        Public Overrides Sub LoadUIGadget(ByVal GadgetId As String)
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim XAxis As XName = xmlns.GetName("XAxis")
            Dim Series1 As XName = xmlns.GetName("Series1")
            Dim Series2 As XName = xmlns.GetName("Series2")
            Dim Series3 As XName = xmlns.GetName("Series3")
            Dim s As String
            Dim rp As New BO.RFMSCRepository("GAD")
            s = rp.LoadFromRepository(GadgetId, False)
            _settings = XElement.Parse(s)
            _gadgetID = GadgetId

            _XAxis = Nz(_settings.Descendants(XAxis).Value, String.Empty)
            _series1 = Nz(_settings.Descendants(Series1).Value, String.Empty)
            _series2 = Nz(_settings.Descendants(Series2).Value, String.Empty)
            _series3 = Nz(_settings.Descendants(Series3).Value, String.Empty)
            Dim autoupdate As XName = xmlns.GetName("AutoUpdate")
            ' A missing AutoUpdate element gives 0, which SetupTimer treats as "timer off".
            _autoUpdate = Nz(_settings.Descendants(autoupdate).Value, 0)

            SetupTimer()
        End Sub

        ''' <summary>
        ''' The base refresh runs first. The layout is then loaded before the data, because the
        ''' series in the layout name the columns that DataBind fills.
        ''' </summary>
        Public Overrides Sub RefreshUI(Optional ByVal NewSettings As XElement = Nothing, Optional ByVal GetLatestParameters As Boolean = True)
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim command As XName = xmlns.GetName("Command")
            Dim argument As XName = xmlns.GetName("Argument")
            Dim autoupdate As XName = xmlns.GetName("AutoUpdate")
            Dim ShowBorder As XName = xmlns.GetName("ShowBorder")
            Dim ShowHeader As XName = xmlns.GetName("ShowHeader")

            Try
                Me.Cursor = Cursors.WaitCursor
                Me.SetLoadingMessage(SatResourceProxy.ResStr("Loading gadget, please wait..."))
                MyBase.RefreshUI(NewSettings)

                ' Settings and delete follow edit rights; open and close follow layout rights.
                cmnSettings.Visible = IsEditable()
                cmnDelete.Visible = IsEditable()
                cmnOpen.Visible = IsLayoutable()
                cmnClose.Visible = IsLayoutable()

                ' Exit Try skips the rest of the block but still reaches the cursor reset after
                ' End Try.
                If _settings Is Nothing Then Exit Try
                _command = Nz(_settings.Descendants(command).Value, String.Empty)
                _argument = Nz(_settings.Descendants(argument).Value, String.Empty)
                _autoUpdate = Nz(_settings.Descendants(autoupdate).Value, 0)

                LoadChartLayout()
                LoadDataToChart()

                For Each serie As Series In Chart1.Series
                    For Each pnt As DataPoint In serie.Points
                        ' The postback value joins series name and point index, e.g. "Sales.3",
                        ' which DrillDown later splits at the dot.
                        pnt.PostBackValue = String.Format("{0}.{1}", serie.Name, serie.Points.IndexOf(pnt))
                        If pnt.YValues.Count > 0 Then
                            ' Only the first Y value is shown. For example, 1234.5 renders as
                            ' "Sales : 1,234.50", and 0.5 renders as "Sales : .50" because the
                            ' integer digits are optional.
                            pnt.ToolTip = String.Format("{0} : {1:#,####.00}", serie.Name, pnt.YValues(0))
                        End If
                    Next
                Next

                ' PROTECT USER LAYOUT FROM CHANGING BY NOT AUTHORIZED USER
                Dim IsW As Boolean = IsEditable()
                ' The reset menu item is disabled for users without edit rights.
                cmnReset.Enabled = IsW

                ' Here a missing ShowBorder element means no border, and border width follows the
                ' style.
                Dim showb As Boolean = Nz(_settings.Descendants(ShowBorder).Value, False)
                If showb Then
                    MyBase.BorderStyle = BorderStyle.FixedSingle
                    MyBase.BorderWidth = 1
                Else
                    MyBase.BorderStyle = BorderStyle.None
                    MyBase.BorderWidth = 0
                End If

                Dim sHead As Boolean = Nz(_settings.Descendants(ShowHeader).Value, False)
                Head.Visible = sHead

                SendMsg(SatResourceProxy.ResStr("Ready"))
            Catch ex As Exception
                SendMsg(ex)
            End Try
            ' Placed after the Try so the cursor is restored on success, on early exit and on
            ' error.
            Me.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Picks the data path from the NameRange and QD settings. With a named range and no query,
        ''' a template report is built from one empty table. With a named range and a query, the
        ''' report is built from the query. With no range, the query's table is bound directly. With
        ''' neither, nothing is rebound.
        ''' </summary>
        Private Sub LoadDataToChart()
            Dim xlmns As XNamespace = XNamespace.Get("")
            Dim xQDId As XName = xlmns.GetName("QD")
            Dim xTemplate As XName = xlmns.GetName("ExcelTemplate")
            Dim xNameRng As XName = xlmns.GetName("NameRange")

            Dim qdId, template, NameRng As String
            qdId = Nz(_settings.Descendants(xQDId).Value, String.Empty)
            template = Nz(_settings.Descendants(xTemplate).Value, String.Empty)
            NameRng = Nz(_settings.Descendants(xNameRng).Value, String.Empty)

            If Not String.IsNullOrEmpty(NameRng) Then
                If String.IsNullOrEmpty(qdId) Then
                    ' The empty "dummy" table lets the template be rendered when no query supplies
                    ' data.
                    Dim dt As New DataTable("dummy")
                    Dim list As New List(Of DataTable)
                    list.Add(dt)

                    Dim xls As FlexCel.XlsAdapter.XlsFile = Nothing
                    ' Dashboard variables are passed so the template can be filled with the
                    ' current dashboard values.
                    velvatix.BO.FlexelReporter.CreateReportInMemory(xls, list, template, MyDashboard.MyDDB.GetDashboardVariables)

                    Dim erd As velvatix.BO.ExcelReader
                    erd = New velvatix.BO.ExcelReader(xls)
                    ' Drill-down commands are read from the same range as the chart data, so the
                    ' series names and point indexes match the postback values set in RefreshUI.
                    _drillDictionary = erd.ReadDrillDownableCells(NameRng)
                    Chart1.DataSource = erd.ReadExcelRange(NameRng)
                    Chart1.DataBind()
                Else
                    Dim qi As QDinfo = Nothing
                    ' The query must be listed in QDInfoList; otherwise the business-rule stop
                    ' path is taken with the query id in the message.
                    If QDInfoList.ContainsCode(qdId, qi) Then
                        Dim xls As FlexCel.XlsAdapter.XlsFile = Nothing
                        Dim query As QD = QD.GetQD(qdId)
                        ' Dashboard variables are applied to the query's filters before the report
                        ' is built, so the chart follows the dashboard's current selections.
                        query.DecorateFilters(MyDashboard.MyDDB.GetDashboardVariables)
                        velvatix.BO.FlexelReporter.CreateReportInMemory(xls, query, template, MyDashboard.MyDDB.GetDashboardVariables)
                        Dim erd As velvatix.BO.ExcelReader
                        erd = New velvatix.BO.ExcelReader(xls)
                        _drillDictionary = erd.ReadDrillDownableCells(NameRng)
                        Chart1.DataSource = erd.ReadExcelRange(NameRng)
                        Chart1.DataBind()
                    Else
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Query {0} doesn't exist or is hidden by security setting"), New Object() {qdId})
                    End If
                End If
            Else
                ' This path clears _drillDictionary when it binds new data, so clicks do not run
                ' commands from an earlier range load.
                If Not String.IsNullOrEmpty(qdId) Then
                    ' A missing or hidden query exits silently and leaves the previous data source bound.
                    Dim qi As QDinfo = Nothing
                    If Not QD.Exists(qdId) OrElse Not QDInfoList.ContainsCode(qdId, qi) Then Exit Sub
                    Dim query As QD = QD.GetQD(qdId)
                    query.DecorateFilters(MyDashboard.MyDDB.GetDashboardVariables)
                    Dim dt As DataTable = query.Extract("", "")
                    _drillDictionary = Nothing
                    Chart1.DataSource = dt
                    Chart1.DataBind()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Menu commands arrive lower-cased from ContextMenu_Click. The reset case compares against
        ''' the reset item's tag in lower case, and unknown commands go to the base gadget.
        ''' </summary>
        Public Overrides Sub RouteCommand(ByVal cmd As String)
            Try
                Select Case cmd
                    Case "cmnSaveLayout"
                        SaveGadgetSettings()
                    Case "cmnResetLayout", Me.cmnReset.Tag.ToString.ToLower
                        ' This only asks for confirmation; the reset itself runs in DialogClosed
                        ' when the "cmnResetLayout" dialog returns OK.
                        ConfirmDialog.Confirm1("cmnResetLayout", Nothing, Me, SatResourceProxy.ResStr("Reset layout will delete current chart settings. Are you sure to process?"))
                    Case Else
                        MyBase.RouteCommand(cmd)
                End Select
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' This is keyed by series name, then by point index, and holds the command string run on
        ''' drilldown. It is only filled when data comes from a named range.
        ''' </summary>
        Private _drillDictionary As Dictionary(Of String, Dictionary(Of Integer, String))
        ''' <summary>
        ''' The first run of non-dot characters is the series name and the next run is the point
        ''' index, so "Sales.3" gives "Sales" and 3. When there is no dictionary or the series is
        ''' unknown, nothing happens. A known series with an unknown index shows a message.
        ''' </summary>
        Private Sub DrillDown(ByVal hit As String)
            Try
                If String.IsNullOrEmpty(hit) Then Exit Sub
                Dim hitID As String = Regex.Match(hit, "[^\.]+").Value
                Dim hitCode As Integer = Regex.Match(hit, "[^\.]+").NextMatch.Value.ToInteger
                If _drillDictionary IsNot Nothing AndAlso _drillDictionary.ContainsKey(hitID) Then
                    Dim hitdict As Dictionary(Of Integer, String) = _drillDictionary(hitID)
                    If hitdict.ContainsKey(hitCode) Then
                        Dim sCom As String = hitdict(hitCode)
                        ' The stored command string is run through the dashboard's URL command
                        ' under "AnalyserUI".
                        MyDashboard.RunURLCommand("AnalyserUI", sCom, "", Nothing, Nothing)
                    Else
                        SendMsg(SatResourceProxy.ResStr("No drilldown setting for this value"))
                    End If
                End If
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Private WithEvents _timer As New Gizmox.WebGUI.Forms.Timer
        ''' <summary>
        ''' Minutes are converted to milliseconds, e.g. 5 gives 300000. A value of zero or below
        ''' stops the timer.
        ''' </summary>
        Private Sub SetupTimer()
            If _autoUpdate > 0 Then
                _timer.Interval = _autoUpdate * 60000
                _timer.Start()
            Else
                _timer.Stop()
            End If
        End Sub

        Private Sub AutoUpdate(ByVal sender As Object, ByVal e As EventArgs)
            If _autoUpdate = 0 Then Return
        End Sub

        ''' <summary>
        ''' Passes the clicked point's postback value to DrillDown. Exceptions here are discarded,
        ''' while DrillDown reports its own through SendMsg.
        ''' </summary>
        Private Sub Chart1_MouseClick(sender As Object, e As System.Web.UI.WebControls.ImageMapEventArgs) Handles Chart1.wrpClick
            Try
                Dim hit As String = e.PostBackValue
                DrillDown(hit)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' _command, _argument and _autoUpdate are re-read from _settings on every RefreshUI.
        ''' </summary>
        Private _command As String = String.Empty
        Private _argument As String = String.Empty
        Private _autoUpdate As Integer 'Minutes
        ''' <summary>
        ''' Holds the uncompressed serializer XML shared by LoadChartLayout, SerializeChartLayout
        ''' and LayoutToXML.
        ''' </summary>
        Private _layout As String = String.Empty
        ''' <summary>
        ''' Column names that BuildDefaultLayout turns into series; they are set by LoadUIGadget and
        ''' by the settings dialog.
        ''' </summary>
        Dim _XAxis As String = String.Empty
        Dim _series1 As String = String.Empty
        Dim _series2 As String = String.Empty
        Dim _series3 As String = String.Empty

        ''' <summary>
        ''' Starts from an empty chart with one area, a title taken from Description and one legend.
        ''' Series are added only when an X column is set, and each non-empty series column becomes
        ''' a series named after it. For example, X "Month" with Series1 "Sales" plots Sales over
        ''' Month.
        ''' </summary>
        Private Sub BuildDefaultLayout()
            With Chart1
                .Serializer.Reset()
                .ChartAreas.Clear()
                .Titles.Clear()
                .Legends.Clear()
                .Series.Clear()
                .ChartAreas.Add("ChartArea1")
                .Titles.Add("Title1").Text = Description
                .Legends.Add("Legend1")

                If Not String.IsNullOrEmpty(_XAxis) Then
                    If Not String.IsNullOrEmpty(_series1) Then
                        Dim series1 As Series = .Series.Add(_series1)
                        series1.XValueMember = _XAxis
                        series1.YValueMembers = _series1
                    End If

                    If Not String.IsNullOrEmpty(_series2) Then
                        Dim series2 As Series = .Series.Add(_series2)
                        series2.XValueMember = _XAxis
                        series2.YValueMembers = _series2
                    End If

                    If Not String.IsNullOrEmpty(_series3) Then
                        Dim series3 As Series = .Series.Add(_series3)
                        series3.XValueMember = _XAxis
                        series3.YValueMembers = _series3
                    End If
                End If
            End With
        End Sub

        ''' <summary>
        ''' The ChartLayout element is decompressed and loaded into the live chart; an empty result
        ''' builds the default layout instead. Load errors only produce a message, and the chart
        ''' keeps whatever was applied before the error.
        ''' </summary>
        Private Sub LoadChartLayout()
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim chartLayout As XName = xmlns.GetName("ChartLayout")

            Try
                Chart1.Dock = DockStyle.None

                ' Nz ensures Decompress receives an empty string, not Nothing, when the element is
                ' missing.
                Dim str As String = Nz(_settings.Descendants(chartLayout).Value, String.Empty)
                _layout = Decompress(str)

                If Not String.IsNullOrEmpty(_layout) Then
                    Dim byteArray As Byte() = Encoding.UTF8.GetBytes(_layout)
                    Using stream = New MemoryStream(byteArray)
                        ' Unknown attributes are ignored. Since no reset happens during loading,
                        ' properties absent from the saved XML keep their current values.
                        Chart1.Serializer.IsUnknownAttributeIgnored = True
                        Chart1.Serializer.IsResetWhenLoading = False
                        Chart1.Serializer.Content = SerializationContents.Default
                        Chart1.Serializer.Format = SerializationFormat.Xml
                        Chart1.Serializer.Load(stream)
                    End Using
                Else
                    BuildDefaultLayout()
                End If
            Catch ex As Exception
                SendMsg(ex.Message)
            End Try
            ' Outside the Try, so the chart is docked to the top even when loading fails.
            Chart1.Dock = DockStyle.Top
        End Sub

        ''' <summary>
        ''' Saves the full chart state as XML into _layout. If the serializer writes nothing,
        ''' _layout keeps its previous value.
        ''' </summary>
        Private Sub SerializeChartLayout()
            With Chart1
                Using stream = New MemoryStream
                    Chart1.Serializer.Content = SerializationContents.All
                    Chart1.Serializer.Format = SerializationFormat.Xml
                    Chart1.Serializer.Save(stream)
                    If stream.Length > 0 Then
                        ' StreamReader's default UTF-8 decoding matches the UTF-8 bytes
                        ' LoadChartLayout feeds back to the serializer.
                        Using reader As New StreamReader(stream)
                            'reset position to get from start
                            reader.BaseStream.Position = 0
                            _layout = reader.ReadToEnd
                        End Using
                    End If
                End Using
            End With
        End Sub

        ''' <summary>
        ''' Each call re-serializes the live chart, so any save built on this XML stores edits made
        ''' in the property dialogs. If Compress throws, no ChartLayout element is written here.
        ''' </summary>
        Friend Overrides Function LayoutToXML() As XElement
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim chartLayout As XName = xmlns.GetName("ChartLayout")
            Dim result As XElement = MyBase.LayoutToXML

            SerializeChartLayout()
            If Not String.IsNullOrEmpty(_layout) Then
                Try
                    result.InsertUpdate(New XElement(chartLayout, Compress(_layout)))
                Catch ex As Exception
                End Try
            Else
                ' An empty ChartLayout element makes the next LoadChartLayout build the default
                ' layout.
                result.InsertUpdate(New XElement(chartLayout, String.Empty))
            End If
            Return result
        End Function

        ''' <summary>
        ''' The whole chart's properties are edited, saved, and then re-applied by RefreshUI.
        ''' </summary>
        Private Sub Chart_Click(sender As System.Object, e As System.EventArgs) Handles cmnChart.Click
            Try
                If Not Chart1 Is Nothing Then
                    PropertiesDialog.ShowPropertiesOf(Chart1)
                    SaveGadgetSettings()
                End If
                RefreshUI()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Only the first chart area is offered for editing; with no areas, the chart is just
        ''' refreshed.
        ''' </summary>
        Private Sub Chart_Area_Click(sender As System.Object, e As System.EventArgs) Handles cmnAreas.Click
            Try
                If Not Chart1.ChartAreas Is Nothing AndAlso Chart1.ChartAreas.Count > 0 Then
                    PropertiesDialog.ShowPropertiesOf(Chart1.ChartAreas(0))
                    SaveGadgetSettings()
                End If
                RefreshUI()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Only the first title is edited, which is the one BuildDefaultLayout creates.
        ''' </summary>
        Private Sub Chart_Title_Click(sender As System.Object, e As System.EventArgs) Handles cmnTitle.Click
            Try
                If Not Chart1.Titles Is Nothing AndAlso Chart1.Titles.Count > 0 Then
                    PropertiesDialog.ShowPropertiesOf(Chart1.Titles(0))
                    SaveGadgetSettings()
                End If
                RefreshUI()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Only the first legend is edited; with none, the chart is just refreshed.
        ''' </summary>
        Private Sub Chart_Legend_Click(sender As System.Object, e As System.EventArgs) Handles cmnLegend.Click
            Try
                If Not Chart1.Legends Is Nothing AndAlso Chart1.Legends.Count > 0 Then
                    PropertiesDialog.ShowPropertiesOf(Chart1.Legends(0))
                    SaveGadgetSettings()
                End If
                RefreshUI()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' A single series opens its properties directly. Several series open a picker whose choice
        ''' is handled in DialogClosed. With no series, only a refresh happens.
        ''' </summary>
        Private Sub Chart_Series_Click(sender As System.Object, e As System.EventArgs) Handles cmnSeries.Click
            Dim lSeriesInfo As List(Of SimpleInfo)
            Try
                If Not Chart1.Series Is Nothing AndAlso Chart1.Series.Count = 1 Then
                    PropertiesDialog.ShowPropertiesOf(Chart1.Series(0))
                    SaveGadgetSettings()
                ElseIf Not Chart1.Series Is Nothing AndAlso Chart1.Series.Count > 1 Then
                    lSeriesInfo = New List(Of SimpleInfo)
                    ' Each choice's code is the series index, so three series get codes "0", "1"
                    ' and "2".
                    lSeriesInfo = (From itm In Chart1.Series Select New SimpleInfo With {._Code = CStr(Chart1.Series.IndexOf(itm)), ._Description = itm.Name, ._LookUp = itm.Label}).ToList
                    ValueSelector.SelectValue(lSeriesInfo, Me, "Select data series", "Seri", Chart1.Series, Nothing, "")
                End If
                RefreshUI()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Shared by all context menu items: each item's tag is lower-cased and used as the
        ''' command, and a missing tag becomes an empty command.
        ''' </summary>
        Private Sub ContextMenu_Click(sender As System.Object, e As System.EventArgs) Handles cmnReset.Click, cmnRefresh.Click, cmnSettings.Click, cmnOpen.Click, cmnDelete.Click, cmnClose.Click

            Dim cmd As String = DNz(CType(sender, MenuItem).Tag, String.Empty).ToLower
            RouteCommand(cmd)
        End Sub

    End Class

End Namespace
