' Shows one employee's monthly timesheet in two ways: as a grid with one column per day, and as
' report tabs rendered to HTML. Menu, key, action-bar and link commands are sent through
' RouteCommand. The constructor picks the employee and an optional period, and Load builds the
' tabs. RefreshUIPart reloads _tsms for prd, then runs BindBO (sorting, the total line, grid
' styling and the read-only state) and UpdateBrowser (the selected tab's report). Dialogs opened
' by RouteCommand report back through DialogClosed, which dispatches on the dialog's type and
' Name. Report links are rewritten to call an injected client function, and that function's event
' comes back through FireEvent into WebBrowser1_Navigated.
Imports System.Text.RegularExpressions
Imports Csla
Imports velvatix
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.DEF
Imports velvatix.UI.ConfirmDialog
Imports velvatix.BO.FlexcelRepository
Imports FlexCel.Core
Imports FlexCel.Report
Imports FlexCel.Render

Imports System.Xml.Linq
Imports System.Xml.XPath
Imports Gizmox.WebGUI.Forms

Imports System.Web
Imports Gizmox.WebGUI.Common
Imports velvatix.BO.FlexelReporter

Namespace HR
Partial Public Class TSMUI

    ''' <summary>
    ''' Returns a fixed identity string, so every instance gives the same id whatever employee or
    ''' period it shows.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "MonthlyTimesheet"
    End Function

    ''' <summary>
    ''' Created in code rather than in the layout so that Load can insert it into the spec-button
    ''' strip. Its Name is also one of the RouteCommand cases that open the employee picker.
    ''' </summary>
    Private WithEvents miniEmployee As Button

    ''' <summary>The employee whose monthly timesheet the screen shows.</summary>
    Private _emp As EMPInfo

    ''' <summary>The employee's timesheet lines of the period shown.</summary>
    Private _tsms As TSMs

    ''' <summary>The period (yyyyppp) to load; the current one where empty.</summary>
    Private prd As String = String.Empty

    ''' <summary>The workbook of the last report run for the browser tabs.</summary>
    Private _xls As FlexCel.XlsAdapter.XlsFile

    ''' <summary>True while the abbreviation picker a "?" opened waits for its answer.</summary>
    Private _questioning As Boolean

    ''' <summary>
    ''' Shows the timesheet of the employee and period the arguments' related data name (emplcode,
    ''' period), else the signed-in user's own for the current period.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' The Name set here must match the RouteCommand case miniEmployee.Name, so changing one
        ' means changing the other.
        miniEmployee = New Button With {.Name = "miniEmployee"}
        ' The signed-in user's employee code is passed as the fallback to the argument lookup, so
        ' it is used when the caller names no employee.
        Dim emplCode As String = velvatix.Helper.Context.velvatixContext.EmplCode
        If args IsNot Nothing Then
            emplCode = args.GetValueByKey("emplcode", emplCode)
            ' The period stays empty unless the caller gives one. RefreshUIPart then falls back to
            ' the current period through StrUtilities.Nz.
            prd = args.GetValueByKey("period", String.Empty)
        End If
        ' The employee is resolved once here. Afterwards _emp changes only through the Employee
        ' branch of DialogClosed.
        _emp = EMPInfoList.GetEMPInfo(emplCode)
    End Sub

    Private Sub TSMUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Index 0 places the employee button ahead of the built-in spec buttons.
        _specButtons.insert(0, miniEmployee)
        miniEmployee.Text = "Select Employee"
        ' Seeds _tsms with a new set for the current period, so _tsms is not Nothing when its
        ' Period is read below. The lines for prd are loaded later by RefreshUIPart.
        _tsms = TSMs.NewTSMs(_emp.EmplCode, Today.ToSunPeriod)

        DecorateBrowserNavigator()

        ' The navigation-position button shows the period at a fixed width of 70. It also doubles
        ' as the period picker through the NavPosition case of RouteCommand.
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnNavPosition.Text = _tsms.Period
        _specButtons.btnNavPosition.AutoSize = False
        _specButtons.btnNavPosition.Width = 70
        ' The query button is hidden, but the "Query" command is still handled by RouteCommand and
        ' DialogClosed.
        _specButtons.btnQuery.Visible = False
        miniEmployee.AutoSize = False
        miniEmployee.Width = 240
    End Sub

    ''' <summary>
    ''' Builds one report tab per registered layout before any data is bound. UpdateBrowser later
    ''' renders into whichever tab is selected.
    ''' </summary>
    Private Sub DecorateBrowserNavigator()
        TabControlExtension.SetNavBehaviours(TSMNavigator)

        ' Layouts of type TSM each get a tab, ordered by description. When there are none, a
        ' single "General" tab is created, so at least one report page always exists.
        Dim myModule As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("TSM")

        If myModule.Count > 0 Then
            Dim lists As List(Of BO.RDInfo) = myModule.OrderBy(Function(info) info.Description).ToList
            For Each item As BO.RDInfo In lists
                CreateNewPage(item.Code, item.Description)
            Next
        Else
            CreateNewPage("General", "General")
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing and adds no page when the template is empty. The template code becomes both
    ''' the page name and its Tag, and UpdateBrowser later reads the Tag back as the report
    ''' template.
    ''' </summary>
    Private Function CreateNewPage(ByVal template As String, ByVal Desc As String) As TabPage
        If String.IsNullOrEmpty(template) Then Return Nothing

        Dim newPage As New TabPage(template)

        newPage.Text = Desc
        newPage.Tag = template

        Dim oneBrowser As New HtmlBox
        ' The HtmlBox must be the page's first control, because UpdateBrowser takes Controls(0) as
        ' the browser.
        newPage.Controls.Add(oneBrowser)
        oneBrowser.Dock = DockStyle.Fill
        TSMNavigator.TabPages.Add(newPage)

        Return newPage
    End Function

    ''' <summary>
    ''' Replaces the in-memory set with a freshly loaded one for prd (or the current period when prd
    ''' is empty), so unsaved grid edits are dropped. Callers that want to keep edits must save
    ''' first, as "Complete" does.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        _tsms = BO.HR.TSMs.GetTSMs(_emp.EmplCode, StrUtilities.Nz(prd, Today.ToSunPeriod))
        BindBO()
        UpdateBrowser()
        ' The staff check runs after BindBO, so for an employee outside the user's staff it
        ' overrides the editable state that BindBO had just set.
        Dim myStaff As List(Of String) = BO.MyCompany.MyStaff(True)
        ' Employees outside the current user's staff list open read-only, with a message. An
        ' approved timesheet stays read-only as BindBO left it.
        If Not myStaff.Contains(_emp.EmplCode) Then
            DGV1.ReadOnly = True
            SendMsg(SatResourceProxy.ResStr("You can not edit timesheet of other staff"))
        ElseIf Not _tsms.TsStatus.MatchesRegExp("Approved", 1) Then
            DGV1.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the action-bar command list. "Command" is appended only when at least one
    ''' user-defined command exists for the TSM business type, which matches the RouteCommand
    ''' "Command" case that offers those commands.
    ''' </summary>
    Private Sub DecorateActionBar()
        ActionBar1.BOFullName = SecurityKey
        ActionBar1.SpecCmd3 = String.Empty
        Dim cmds As List(Of String) = New String() {"Create", "TransferIn", "Excel", "Document", "Seperator", "Approve", "Reject"}.ToList
        If CMDInfoList.GetCMDInfoListByObjType(GetType(velvatix.BO.HR.TSM).ToString).Count > 0 Then cmds.Add("Command")
        ActionBar1.Cmds = cmds.ToArray()
    End Sub

    ''' <summary>
    ''' Fills only the first total line, if one exists. Each day D01..D31 becomes the sum of that
    ''' day's SD value over every line not marked IsInformation. Example: lines with SD05 of 8 and
    ''' 4, plus an information line with 2, add 12 to D05. When there is no total line, nothing is
    ''' changed.
    ''' </summary>
    Private Sub CalculateTotal()
        Dim myTotal As List(Of TSM) = _tsms.Where(Function(itm) itm.IsTotalLine).ToList
        If myTotal.Count > 0 Then
            With myTotal(0)
                .D01 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD01)
                .D02 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD02)
                .D03 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD03)
                .D04 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD04)
                .D05 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD05)
                .D06 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD06)
                .D07 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD07)
                .D08 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD08)
                .D09 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD09)
                .D10 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD10)
                .D11 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD11)
                .D12 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD12)
                .D13 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD13)
                .D14 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD14)
                .D15 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD15)
                .D16 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD16)
                .D17 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD17)
                .D18 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD18)
                .D19 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD19)
                .D20 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD20)
                .D21 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD21)
                .D22 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD22)
                .D23 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD23)
                .D24 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD24)
                .D25 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD25)
                .D26 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD26)
                .D27 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD27)
                .D28 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD28)
                .D29 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD29)
                .D30 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD30)
                .D31 = _tsms.Where(Function(line) Not line.IsInformation).Sum(Function(line) line.SD31)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The order is required. Sorting comes first so the total line is added to the final list. The
    ''' total is computed before binding so the grid shows filled totals. DecorateDGV runs after
    ''' binding because it styles the bound rows.
    ''' </summary>
    Protected Sub BindBO()
        ' DoSort returns the collection to use, so the result must be assigned back to _tsms.
        _tsms = _tsms.DoSort()
        _tsms.AddTotalLine()
        CalculateTotal()
        TSMsBindingSource.DataSource = _tsms

        UpdateEmp()
        DecorateHeader()
        DecorateDGV()
        ' An approved set makes the grid read-only and tells the user why. RefreshUIPart may still
        ' tighten this afterwards for employees outside the user's staff.
        If _tsms IsNot Nothing AndAlso _tsms.TsStatus.MatchesRegExp("Approved", 1) Then
            DGV1.ReadOnly = True
            SendMsg(SatResourceProxy.ResStr("Timesheet Entry has been finished already"))
        Else
            DGV1.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Formats the button text as first, middle and last name plus the code in brackets. Example:
    ''' "A", an empty middle name, "B" and "E01" give "A  B-(E01)", with a double space. A missing
    ''' employee or code shows the localized "ALL".
    ''' </summary>
    Private Sub UpdateEmp()
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _
                    _emp.FirstName, _
                    _emp.MidName, _
                    _emp.LastName, _
                    _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub

    ''' <summary>
    ''' Concatenates GetTSHOfTheCell over the selected cells in selection order. Cells outside the
    ''' day columns add nothing, so an empty result means no day cell is selected.
    ''' </summary>
    Private Function GetSelectedTSH() As List(Of TSHInfo)
        Dim result As New List(Of TSHInfo)
        Dim selectedCells = DGV1.SelectedCells
        For Each selRow As DataGridViewCell In selectedCells
            result.AddRange(GetTSHOfTheCell(selRow))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Maps one grid cell to the stored entries behind it. The column's data property gives the day
    ''' number, DateOfColumn turns that into a date, and the row's TsGroup narrows the period's
    ''' entries to that group on that date.
    ''' </summary>
    Private Function GetTSHOfTheCell(cell As DataGridViewCell) As List(Of TSHInfo)
        Dim result As New List(Of TSHInfo)
        Dim ColIndex As Integer = cell.ColumnIndex
        Dim rowIndex As Integer = cell.RowIndex

        Dim sqlColName As String = DGV1.Columns(ColIndex).DataPropertyName

        If sqlColName.MatchesRegExp("^D", True) Then
            ' Removing "D" leaves the day digits. Example: "D07" becomes "07", which ToInteger
            ' reads as 7.
            sqlColName = sqlColName.Replace("D", String.Empty)

            Dim selectedDate As Date = _tsms.DateOfColumn(sqlColName.ToInteger)

            Dim selectedRowData As TSM = DGV1.Rows(rowIndex).DataBoundItem
            ' The employee's entries for the whole period are fetched on every call, so a
            ' multi-cell selection loads them once per cell.
            Dim myLoader As TSHInfoList = TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM(_emp.EmplCode, _tsms.Period)

            For Each itm In myLoader
                ' Only the date part of the entry's timesheet date is compared, so any time-of-day
                ' component does not stop a match.
                If itm.GetTimesheetDate.Date = selectedDate AndAlso itm.TsGroup = selectedRowData.TsGroup Then
                    result.Add(itm)
                End If
            Next
        End If

        Return result

    End Function


    ''' <summary>
    ''' Renders only the selected tab, and skips the navTimeSheet page. Any failure while running or
    ''' exporting the report is shown as a message rather than thrown to the caller.
    ''' </summary>
    Private Sub UpdateBrowser()
        Try
            Dim tab As TabPage = TSMNavigator.SelectedItem

            If tab IsNot Nothing AndAlso Not tab.Equals(navTimeSheet) Then
                If tab.Controls.Count > 0 Then
                    ' Relies on the layout from CreateNewPage: the first control is the HtmlBox,
                    ' and the Tag holds the template code.
                    Dim WebBrowser1 As HtmlBox = tab.Controls(0)

                    RunFlexcelReportToHtml(tab.Tag.ToString, WebBrowser1)

                End If
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Clears _xls first, so that when no timesheet is loaded the method returns with _xls left as
    ''' Nothing. RunFlexcelReportToHtml reads _xls after this call, so it depends on
    ''' CreateReportInMemory to fill it.
    ''' </summary>
    Private Sub Run(ByVal template As String)
        _xls = Nothing
        If _tsms Is Nothing Then Exit Sub

        ' The report gets the same data tables and parameters (from GetParamDic) as the Excel
        ' output in FlexcelOuput.
        Dim rptData As List(Of DataTable) = _tsms.GetReportDataSet

        CreateReportInMemory(_xls, rptData, template, GetParamDic)
    End Sub

    ''' <summary>
    ''' Pipeline: run the report into _xls, turn formula and navigation cells into hyperlinks,
    ''' export to an HTML file with its images, read the file back, then rewrite it and load it into
    ''' the box. Script injection comes before DecorateLinks, whose rewritten links call the
    ''' injected function.
    ''' </summary>
    Private Sub RunFlexcelReportToHtml(ByVal template As String, ByVal WebBrowser1 As HtmlBox)
        Run(template)
        ConvertXLBFormular2Hyperlink(_xls, "lanletec://ANALYSERUI")
        ConvertNavigationTag2Hyperlink(_xls)

        Dim html As New FlexCelHtmlExport(_xls, True)

        Dim fReportName As String = GetReportHtmFileName(template)

        ' The HTML and its images are written to disk under names from GetReportHtmFileName and
        ' GetReportImageFolder. The text is then read back from that same file.
        html.Export(fReportName, GetReportImageFolder())

        Dim htmlDoc As String = My.Computer.FileSystem.ReadAllText(fReportName)

        Inject_Lanletec_Link_Script(htmlDoc)
        DecorateImagesFolder(htmlDoc)

        DecorateLinks(htmlDoc)

        ' The box is set not to cache, and is cleared before the new document is assigned.
        WebBrowser1.Expires = -1
        WebBrowser1.Html = ""
        WebBrowser1.Html = htmlDoc

        WebBrowser1.Update()

    End Sub

    Private Sub DecorateLinks(ByRef htmlDoc As String)

        Dim ns As XNamespace = XNamespace.Get("")

        Dim scr As XName = ns.GetName("scr")

        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        ' Matches href="…" values that start with the custom scheme, ignoring case, up to the
        ' closing quote.
        Dim mcol As MatchCollection = Regex.Matches(htmlDoc, "href=\""lanletec\:\/\/[^""]+""", RegexOptions.IgnoreCase)
        Dim strUrl As String
        For Each m As Match In mcol
            ' The lookbehind extracts just the URL, without the href=" prefix and without the
            ' quotes.
            strUrl = Regex.Match(m.Value, "(?<=href\=\"")[^\""]+").Value

            With m

                htmlDoc = htmlDoc.Replace(m.Value, _
                                            New XElement(scr, _
                                                         "href=""#"" onclick=""Lanletec_Link('LinkInfo','", _
                                                            strUrl, _
                                                         "');""").Value.Trim)
            End With
        Next

        Dim appPath As String = VWGContext.Current.HttpContext.Request.ApplicationPath
        ' Avoids a doubled slash. Example: ApplicationPath "/app" gives
        ' "/app/Resources/UserData/", while the root "/" gives "/Resources/UserData/".
        If appPath.EndsWith("/") Then
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", appPath & "Resources/UserData/")

        Else
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", appPath & "/Resources/UserData/")
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the report's image paths so the browser fetches them from the current user's report
    ''' image folder under the web root.
    ''' </summary>
    Private Sub DecorateImagesFolder(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        Dim aPath As String = VWGContext.Current.HttpContext.Request.Path
        ' The web root is the request path with "/Route" and everything after it removed. Example:
        ' "/app/Route/x" becomes "/app".
        Dim webroot As String = Regex.Replace(VWGContext.Current.HttpContext.Request.Path, "/Route.*", String.Empty)

        ' Only single-quoted img src values with no whitespace up to "/Images/" are rewritten. The
        ' inserted path includes the current user's code.
        htmlDoc = Regex.Replace(htmlDoc, "\<img src\=\'[^\s]+\/Images\/", String.Format("<img src='{0}/Lanletec/{1}/Lanletec/Reports/Images/", webroot, velvatix.Helper.Context.velvatixContext.CurrentUserCode))

    End Sub

    ''' <summary>
    ''' Dispatches a clicked report link by its scheme. The custom scheme runs commands, "me" routes
    ''' the host as a command, "about" is ignored, and anything else is opened externally or
    ''' downloaded.
    ''' </summary>
    Private Sub WebBrowser1_Navigated(ByVal pUrl As String)

        Dim myUrl As New Uri(pUrl)

        If myUrl.Scheme = "lanletec" Then
            ' Removes the leading "?name=" of the query, keeping the first value and any later
            ' pairs. Example: "?p=abc&x=1" becomes "abc&x=1".
            Dim args As String = Regex.Replace(myUrl.Query, "^\?[^\=]*\=", String.Empty)

            ' Arguments that start with the marker "H4sIA" are passed on undecoded. All other
            ' arguments are URL-decoded.
            If Not args.StartsWith("H4sIA") Then
                args = System.Web.HttpUtility.UrlDecode(args)
            End If
            Dim argDic As Dictionary(Of String, String) = args.SplitToParaDic(True)

            Dim relData As DataTable = Nothing

            ' A host such as "action.Save" routes "Save" through RouteCommand. The full host is
            ' still passed to RunURLCommand below.
            If myUrl.Host.MatchesRegExp("^action\.[A-z]+$", 1) Then
                RouteCommand(Regex.Replace(myUrl.Host, "^action\.", String.Empty, RegexOptions.IgnoreCase))
            End If

            RunURLCommand(myUrl.Host, args, String.Empty, relData, Nothing)


        ElseIf myUrl.Scheme = "me" Then
            RouteCommand(myUrl.Host)

        ElseIf myUrl.Scheme = "about" Then
            Exit Sub

        Else
            ' URIs matching either of the two listed hosts open through Link.Open. Any other URI
            ' is handed to DownloadGateway unless it is a file URI, which is ignored.
            If myUrl.AbsoluteUri.MatchesRegExp("vendor\-site\.example|product\-site\.example", 1) Then
                Link.Open(myUrl.AbsoluteUri)
            Else
                If Not myUrl.IsFile Then
                    velvatix.UI.DownloadGateway.Start(myUrl.AbsoluteUri, Me)
                End If
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles "RunCmd" by running a stored user-defined command and hands every other command to
    ''' the base class. The argument string is decoded the same way WebBrowser1_Navigated decodes
    ''' it.
    ''' </summary>
    Public Overrides Sub RunURLCommand(ByVal cmd As String, ByVal arg As String, Optional ByVal pWindow As String = "", Optional ByVal obj As Object = Nothing, Optional closinghandler As Form.FormClosingEventHandler = Nothing)

        If Not arg.StartsWith("H4sIA") Then
            arg = System.Web.HttpUtility.UrlDecode(arg)
        End If
        Dim argDic As Dictionary(Of String, String) = arg.SplitToParaDic(True)
        ' Adds an empty-string key holding the first value, so the first argument can be read
        ' without knowing its name. Example: a split giving id→C01 and x→2 also gets ""→C01.
        If Not argDic.ContainsKey(String.Empty) AndAlso argDic.Count > 0 Then
            argDic.Add(String.Empty, argDic.Values(0))
        End If


        ' The command id is the first argument. A code that is not found does nothing. Status 1 or
        ' 2 blocks the run with a message, and any other status runs the command, refreshing
        ' afterwards when the command asks for it.
        If cmd.MatchesRegExp("RunCmd", True) Then

            Dim CmdId As String = argDic.Item(String.Empty).Trim
            Dim Info As CMDInfo = Nothing

            If velvatix.BO.CMDInfoList.ContainsCode(CmdId, Info) Then
                If Info.Status = 1 Then
                    SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                ElseIf Info.Status = 2 Then
                    SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                Else
                    RunUserDefinedCommand(Info, argDic, Nothing, False)
                    If Info.RefreshAfterRunning Then RefreshUIPart()
                End If
            End If

        Else
            MyBase.RunURLCommand(cmd, arg, pWindow, obj, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' The injected client function raises "LANLETEC_LINK" with a "LinkInfo" attribute holding the
    ''' original link URL. That URL is handed to WebBrowser1_Navigated as if the browser had
    ''' navigated there. All other events go to the base class.
    ''' </summary>
    Protected Overrides Sub FireEvent(ByVal objEvent As Gizmox.WebGUI.Common.Interfaces.IEvent)
        Dim strEventType As String = objEvent.Type

        Select Case strEventType
            Case "LANLETEC_LINK"
                Dim LinkInfo As String = objEvent("LinkInfo")

                WebBrowser1_Navigated(LinkInfo)

            Case Else
                MyBase.FireEvent(objEvent)
        End Select


    End Sub

    ''' <summary>
    ''' Builds client script that focuses and then prints the frame whose element id is "TRG_"
    ''' followed by the box's ID. Example: ID 42 targets "TRG_42".
    ''' </summary>
    Private Function GetJavaScript(WebBrowser1 As HtmlBox) As String
        Return "document.getElementById(" & Chr(34) & "TRG_" & WebBrowser1.ID.ToString & Chr(34) & _
               ").contentWindow.focus()" & _
            ";document.getElementById(" & Chr(34) & "TRG_" & WebBrowser1.ID.ToString & Chr(34) & ").contentWindow.print();"

    End Function

    ''' <summary>
    ''' Adds the client function that the rewritten report links call. It raises a "LANLETEC_LINK"
    ''' event addressed to this control's ID, and FireEvent turns that event back into a navigation.
    ''' </summary>
    Private Sub Inject_Lanletec_Link_Script(ByRef htmlDoc As String)

        Dim ns As XNamespace = XNamespace.Get("")

        Dim JScript As XName = ns.GetName("JScript")
        Dim script As XName = ns.GetName("script")
        Dim src As XName = ns.GetName("src")
        Dim type As XName = ns.GetName("type")
        Dim language As XName = ns.GetName("language")
        Dim JavaScriptBlock As XElement

        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        ' The XElement only holds the nodes. Its descendant nodes are serialized one by one and
        ' spliced into the page, and the control ID is embedded in the CreateEvent call so the
        ' event reaches this form.
        JavaScriptBlock = New XElement(JScript, _
                                       New XComment(" This line is vital!  Without it your code will not work in obfuscated mode!!! "), _
                                        New XElement(script, _
                                        New XAttribute(src, "Resources.Gizmox.WebGUI.Forms.Skins.CommonSkin.Interfaces.js.ashx"), _
                                        New XAttribute(type, "text/javascript"), _
                             ""), _
                             New XElement(script, _
                                        New XAttribute(language, "javascript"),
                                        New XAttribute(type, "text/javascript"), _
                                        "

           function Lanletec_Link(cmd,args) {

            var objEvent = VWG.Events.CreateEvent('", ID, "', 'LANLETEC_LINK');

            VWG.Events.SetEventAttribute(objEvent, cmd, args);

            VWG.Events.RaiseEvents(); }

                        "))

        With JavaScriptBlock

            ' The first three descendant nodes are inserted after each "</title>" match. A
            ' document without a title tag receives no script.
            htmlDoc = Regex.Replace(htmlDoc, "</title>", String.Format("</title> {0} {1} {0} {2} {0} {3}", Environment.NewLine, .DescendantNodes(0).ToString, .DescendantNodes(1).ToString, .DescendantNodes(2).ToString))

        End With

    End Sub

    ''' <summary>
    ''' "!" and a double quote move focus to the grid, and "v" runs "Complete", which saves. Every
    ''' other key goes to the base handler. Errors appear as messages.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Try
            Select Case e.KeyChar
                Case "!"c, """"c
                    If Not DGV1.Focused Then
                        DGV1.Select()
                    End If
                Case "v"c
                    RouteCommand("Complete")
                Case Else
                    MyBase.velvatixKeyDownHandler(sender, e)
            End Select
        Catch ex As Exception
            SendMsg(ex)

        End Try
    End Sub

    ''' <summary>
    ''' The patterns are anchored, so only the exact short commands "RC" and "R" are mapped, to
    ''' Reclassify and Report. Anything else is sent on through SendCmd.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        If Shortcommand.MatchesRegExp("^RC$", 1) Then
            RouteCommand("Reclassify")

        ElseIf Shortcommand.MatchesRegExp("^R$", 1) Then
            RouteCommand("Report")

        Else
            SendCmd(Shortcommand)
        End If

    End Sub

    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub


    ''' <summary>
    ''' OK saves and reloads through the "Complete" command.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Complete")
    End Sub

    ''' <summary>
    ''' Cancel runs "Escape", which resets the UI and releases the action box focus.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Escape")
    End Sub

    ''' <summary>
    ''' The menu item's text is the command. The print item is mapped to "Print", and the other
    ''' items' texts match RouteCommand cases directly, so renaming a menu item changes which case
    ''' it reaches.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnAdd.Click, cmnDelete.Click, cmnTSHQ.Click, cmnDetails.Click, cmnPrint.Click
        Dim cmd As String = CType(sender, MenuItem).Text
        If cmd = cmnPrint.Text Then
            cmd = "Print"
        End If
        RouteCommand(cmd)
    End Sub

    ''' <summary>
    ''' Switching tabs re-renders that tab's report from the current data.
    ''' </summary>
    Private Sub TSMNavigator_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMNavigator.SelectedIndexChanged
        UpdateBrowser()
    End Sub

    ''' <summary>
    ''' Sets the window title, the period button and the employee button's status image. Call it
    ''' only after _tsms and _emp are set.
    ''' </summary>
    Private Sub DecorateHeader()

        Me.Text = String.Format(SatResourceProxy.ResStr("Time Sheet {0} of {1}"), _tsms.Period, _emp.Description)
        _specButtons.btnNavPosition.Text = _tsms.Period
        Me.miniEmployee.Image = GetImage_ByStatus(_tsms.TsStatus)
        miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
        miniEmployee.TextImageRelation = TextImageRelation.ImageBeforeText
        miniEmployee.TextAlign = ContentAlignment.MiddleLeft


    End Sub

    ''' <summary>
    ''' Styles the grid after binding. Day columns are shown or hidden, sized and titled by date,
    ''' and non-working days are shaded. Each row is then coloured by its kind.
    ''' </summary>
    Private Sub DecorateDGV()

        DescriptnDataGridViewTextBoxColumn.Frozen = True


        Me.BackColor = Color.White

        For Each col As DataGridViewColumn In DGV1.Columns
            ' Only properties of the form D plus two digits count as day columns.
            If col.DataPropertyName.MatchesRegExp("^D[0-9][0-9]$", 1) Then
                Dim intCol As Integer = col.DataPropertyName.Replace("D", String.Empty).ToInteger
                ' Whether a day column appears is decided by IsShowColumn for that day number.
                col.Visible = _tsms.IsShowColumn(intCol)
                col.Width = 35
                Dim currentDay As Date = _tsms.DateOfColumn(intCol)

                ' The header puts the day of month over the short weekday name. Example: the 5th
                ' falling on a Monday shows "5" over "Mon" in an English culture.
                col.HeaderText = String.Format("{0}{1}{2:ddd}", currentDay.Day, Environment.NewLine, currentDay)
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
                ' Non-working days get a lavender cell background. Working days clear both the
                ' cell and header colours, so a column that stops being a non-working day loses
                ' its shading.
                If Not _tsms.IsWorkingDay(intCol) Then
                    col.DefaultCellStyle.BackColor = Color.Lavender
                Else
                    col.DefaultCellStyle.BackColor = Nothing
                    col.HeaderCell.Style.BackColor = Nothing
                End If
            End If
        Next

        ' The reverse abbreviation dictionary is keyed like TSM.GetAbbrKey, which lets a row take
        ' its abbreviation's colours.
        Dim abbrList As Dictionary(Of String, ABBR) = TSAbbreviation.GetReverseABBRDic

        For Each row As DataGridViewRow In DGV1.Rows
            Dim dataitem As TSM = row.DataBoundItem
            Dim key As String = If(dataitem IsNot Nothing, dataitem.GetAbbrKey(), String.Empty)

            If dataitem IsNot Nothing Then
                ' Precedence: the total line is bold; otherwise frequency 1, 2 or 3 picks one of
                ' three fixed backgrounds; otherwise a known abbreviation key sets both colours.
                ' Rows matching none of these keep the default style.
                If dataitem.IsTotalLine Then
                    ' The bold font is built from the row's own font when it has one, else from
                    ' the grid's font.
                    If row.DefaultCellStyle.Font IsNot Nothing Then
                        row.DefaultCellStyle.Font = New Font(row.DefaultCellStyle.Font, System.Drawing.FontStyle.Bold)
                    Else
                        row.DefaultCellStyle.Font = New Font(DGV1.Font, System.Drawing.FontStyle.Bold)
                    End If

                ElseIf dataitem.GetFrequency = 1 Then
                    row.DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFF40")

                ElseIf dataitem.GetFrequency = 2 Then
                    row.DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFF80")

                ElseIf dataitem.GetFrequency = 3 Then
                    row.DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFFC0")

                ElseIf abbrList.ContainsKey(key) Then
                    row.DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromHtml(abbrList(key).BackColor)
                    row.DefaultCellStyle.ForeColor = System.Drawing.ColorTranslator.FromHtml(abbrList(key).ForeColor)

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows the distinct statuses of the entries behind the clicked cell, with an empty status
    ''' shown as "Pending". Example: one Approved entry and one without a status give "Entry
    ''' status:Approved,Pending". A cell with no entries shows nothing.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            Dim selectCell As DataGridViewCell = DGV1.CurrentCell
            If selectCell IsNot Nothing Then
                Dim itemList As List(Of TSHInfo) = GetTSHOfTheCell(selectCell)
                If itemList.Count > 0 Then
                    Dim abs As String = String.Join(",", itemList.Select(Function(itm) StrUtilities.Nz(itm.TsStatus, "Pending")).Distinct.ToArray)
                    SendMsg(String.Format("Entry status:{0}", abs))
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)

        End Try
    End Sub

    ''' <summary>
    ''' While the set is unchanged every cell uses the default colour. Once it is dirty, cells of
    ''' changed lines turn blue-violet, so the user can see what "Complete" will save.
    ''' </summary>
    Private Sub DGV1_CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs) Handles DGV1.CellFormatting

        Try
            If _tsms Is Nothing OrElse Not _tsms.IsDirty Then
                e.CellStyle.ForeColor = Color.Empty
                Exit Sub
            End If

            Dim currentIndex As Integer = e.RowIndex
            ' The range check skips header rows and indexes outside the grid.
            If currentIndex >= 0 AndAlso currentIndex < DGV1.RowCount Then
                Dim currentRow As DataGridViewRow = DGV1.Rows(currentIndex)
                Dim currentItem As TSM = currentRow.DataBoundItem

                If currentItem IsNot Nothing AndAlso currentItem.IsDirty Then
                    e.CellStyle.ForeColor = Color.BlueViolet
                Else
                    e.CellStyle.ForeColor = Color.Empty
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)

        End Try


    End Sub

    ''' <summary>
    ''' Typing "?" into a day cell opens the abbreviation picker for that cell. _questioning is set
    ''' before the picker opens so that validation events raised meanwhile do nothing, and the
    ''' ABBR_Entry branch of DialogClosed clears it.
    ''' </summary>
    Private Sub DGV1_CellValueChanged(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellValidatingEventArgs) Handles DGV1.CellValidating

        If _questioning Then Exit Sub
        If e.FormattedValue = "?" AndAlso DGV1.Columns(e.ColumnIndex).DataPropertyName.MatchesRegExp("^D[0-9]{2}", 1) Then
            Dim c As DataGridViewCell = DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex)
            _questioning = True
            ' The cell travels as the picker's attached data, and DialogClosed writes the chosen
            ' code back into it.
            ValueSelector.SelectValue(TSAbbreviation.GetAbbrList, Me, SatResourceProxy.ResStr("Select Abbreviation"), "ABBR_Entry", c, Nothing, "")
        End If


    End Sub

    ''' <summary>
    ''' Grid data errors, such as a value the bound property will not accept, are shown in an error
    ''' dialog instead of being raised.
    ''' </summary>
    Private Sub DGV1_DataError(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        ConfirmDialog.ShowError(e.Exception)
    End Sub

    ''' <summary>
    ''' Imports an Excel file into a new set for the shown employee and period, rebinds the grid,
    ''' and registers the file as an attachment under "TSH#" plus the employee code. The result line
    ''' is appended to Msg even when the file does not exist, and then reports the count of the
    ''' existing set.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef Msg As String)
        If My.Computer.FileSystem.FileExists(_IFileName) Then
            Dim Reader As velvatix.BO.ExcelReader = New velvatix.BO.ExcelReader(_IFileName)
            Dim dt As System.Data.DataTable = Reader.ReadMappingRanges("")

            ' The imported set replaces _tsms but is not saved here, so it stays in memory until
            ' "Complete" saves it.
            _tsms = dt.Build_TSMs(_emp.EmplCode, _tsms.Period)

            BindBO()
            Dim attachKey As New List(Of String)
            attachKey.Add(String.Format("TSH#{0}", _emp.EmplCode))
            AttacheImportFileAfterSaving(attachKey, "TSH")
        End If
        Msg = String.Concat(Msg, String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), _tsms.Count, _IFileName.FileName))
    End Sub

    ''' <summary>
    ''' Chooses a layout among those of type TSH. With none, the default "TSH" is used; with one,
    ''' its code is used. With several, a non-modal picker opens and the output resumes in the
    ''' FlexcelOuputForm branch of DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuputForm(_list As List(Of TSHInfo), cmd As String)
        Dim layouts As List(Of BO.RDInfo) = BO.RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "TSH").ToList
        Dim _template As String = String.Empty

        If layouts.Count = 0 Then
            _template = "TSH"
            FlexcelOuputForm(_list, cmd, _template)
        ElseIf layouts.Count = 1 Then
            _template = layouts(0).Code
            FlexcelOuputForm(_list, cmd, _template)
        Else
            Dim attachedData As New FlexcelBag
            attachedData.cmd = cmd
            attachedData._list = _list

            ValueSelector.SelectValueNondialog(layouts, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelOuputForm", attachedData, Nothing, "")

        End If
    End Sub

    ''' <summary>
    ''' Shreds the selected entries into a single table named "data" for the template. No extra
    ''' parameters are passed. An empty template stops with a message before the cursor changes.
    ''' </summary>
    Private Sub FlexcelOuputForm(_list As List(Of TSHInfo), cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ds As DataTable
        Dim os As New velvatix.BO.ObjectShredder(Of TSHInfo)
        Dim dss As New List(Of DataTable)
        ds = os.Shred(_list, Nothing, LoadOption.OverwriteChanges)
        ds.TableName = "data"
        dss.Add(ds)

        FlexcelOuput_WithData(dss, cmd, _template, Nothing)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Carries the command and the entry list across the non-modal layout picker, so DialogClosed
    ''' can finish the output.
    ''' </summary>
    Private Class FlexcelBag
        Public Sub New()
            cmd = String.Empty
        End Sub
        Public cmd As String
        Public _list As List(Of TSHInfo)
    End Class


    ''' <summary>
    ''' Same layout choice as FlexcelOuputForm, but over layouts of type TSMFORM with the default
    ''' "TSMFORM". Here the command string alone is the picker's attached data.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim layouts As List(Of BO.RDInfo) = BO.RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "TSMFORM").ToList
        Dim _template As String = String.Empty

        If layouts.Count = 0 Then
            _template = "TSMFORM"
            FlexcelOuput(cmd, _template)
        ElseIf layouts.Count = 1 Then
            _template = layouts(0).Code
            FlexcelOuput(cmd, _template)
        Else
            ValueSelector.SelectValueNondialog(layouts, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelOuput", cmd, Nothing, "")

        End If

    End Sub

    ''' <summary>
    ''' Outputs the whole month's report data together with the period, employee and start-date
    ''' parameters.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, _template As String)
        Me.Cursor = Cursors.WaitCursor
        Dim dss As List(Of DataTable) = _tsms.GetReportDataSet
        Dim dict As Dictionary(Of String, String) = GetParamDic()

        FlexcelOuput_WithData(dss, cmd, _template, dict)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Parameters shared by the tab reports, the month output and user commands. START_DATE holds
    ''' StartDate converted to a string.
    ''' </summary>
    Private Function GetParamDic() As Dictionary(Of String, String)
        Dim dict As New Dictionary(Of String, String)
        dict.Add("PERIOD", _tsms.Period)
        dict.Add("EMPL_CODE", _tsms.EmplCode)
        dict.Add("START_DATE", _tsms.StartDate)

        Return dict
    End Function

    ''' <summary>
    ''' A locked set always shows the lock image. Otherwise a status containing "Approve" (so
    ''' "Approved" too) maps to Green, and one containing "Cancel" maps to White. Any other status
    ''' is passed to the base unchanged.
    ''' </summary>
    Protected Overrides Function GetImage_ByStatus(ByVal pStatus As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
        If _tsms IsNot Nothing AndAlso _tsms.IsLocked Then

            Return velvatixRes.ResImg("miniLock.png", True, Nothing)

        ElseIf pStatus.MatchesRegExp("Approve", True) Then
            Return MyBase.GetImage_ByStatus("Green")

        ElseIf pStatus.MatchesRegExp("Cancel", True) Then
            Return MyBase.GetImage_ByStatus("White")

        Else
            Return MyBase.GetImage_ByStatus(pStatus)

        End If

    End Function

    ''' <summary>
    ''' Central command dispatcher. Every exception, including the business-rule stop that CheckLock
    ''' raises for a locked set, is shown as a message and ends the command. The cursor is reset
    ''' afterwards.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd

                Case "Document"
                    ' The document query opens only when the set yields a link reference, and
                    ' carries the set's transaction type with it.
                    Dim params As New DM.DQ_ParamsBag
                    params.Reference = _tsms.Get_DOL_Reference
                    params.TransType = _tsms.Get_TransType
                    Dim dlqInput As DM.DQ_ParamsBag = params
                    If Not String.IsNullOrEmpty(dlqInput.Reference) Then
                        SendCmd("DQUI", dlqInput)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Document Link Reference is empty"))
                    End If
                ' A locked or approved set cannot import. The upload dialog only picks the file,
                ' and the import itself happens when its FileOk fires.
                Case "Import", "TransferIn"
                    CheckLock()
                    If _tsms.TsStatus.MatchesRegExp("Approved", True) Then
                        SendMsg(SatResourceProxy.ResStr("Timesheet Entry has been finished already. Please contact HR if you want to transfer in"))
                        Exit Select
                    End If

                    Using uploadDialog As OpenFileDialog = New OpenFileDialog()
                        uploadDialog.Multiselect = False
                        uploadDialog.Filter = "Excel File|*.xls;*.xlsx"
                        uploadDialog.CheckFileExists = True
                        uploadDialog.SupportMultiDottedExtensions = True
                        uploadDialog.ValidateNames = True
                        uploadDialog.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler uploadDialog.FileOk, AddressOf UploadDataFileConfirmed
                        uploadDialog.ShowDialog()
                    End Using

                ' Prints a form for the entries behind the selected cells. A selection with no day
                ' cells gives a message instead.
                Case "Print", "ExcelF", "Word", cmnPrint.Text
                    Dim lists As List(Of TSHInfo) = GetSelectedTSH()
                    If lists.Count > 0 Then
                        FlexcelOuputForm(lists, cmd)

                    Else
                        SendMsg("Please Selected some Cells in your time sheet before print out the form")

                    End If

                Case "Report", "Excel"
                    FlexcelOuput(cmd)

                ' A locked or approved set cannot get new entries. The selection must cover
                ' exactly one row, and the first selected column must be a day column.
                Case "Create", cmnAdd.Text
                    CheckLock()
                    If _tsms.TsStatus.MatchesRegExp("Approved", True) Then
                        SendMsg(SatResourceProxy.ResStr("Timesheet Entry has been finished already. Please contact HR if you want to add more entry"))
                        Exit Select
                    End If

                    Dim strPattern As String = String.Empty

                    Dim selectedCells = DGV1.SelectedCells
                    Dim selRow = (From row As DataGridViewCell In selectedCells
                                   Select row.RowIndex).Distinct.Count
                    Dim selCol = (From row As DataGridViewCell In selectedCells
                                   Select row.ColumnIndex).Distinct.ToList

                    If selRow <> 1 Then
                        SendMsg(SatResourceProxy.ResStr("Please select only one row"))
                        Exit Select
                    End If

                    If selCol.Count >= 1 AndAlso Not DGV1.Columns(selCol(0)).DataPropertyName.MatchesRegExp("^D[0-9][0-9]$", 1) Then
                        SendMsg(SatResourceProxy.ResStr("Please select cells in date columns"))
                        Exit Select
                    End If
                    ' The row is taken from the first selected cell. A total line or a row with no
                    ' bound item ends the command silently.
                    Dim dataitem As TSM = DGV1.Rows(selectedCells(0).RowIndex).DataBoundItem

                    If dataitem Is Nothing OrElse dataitem.IsTotalLine Then
                        Exit Select
                    Else
                        ' The input is prefilled with the row's default entry. The dialog is
                        ' non-modal, so the selected cells go with it and are filled in the
                        ' LookupDlg branch of DialogClosed.
                        Dim defaultAbbr As String = dataitem.GetDefaultEntry
                        Dim dlg As New LookupDlg
                            dlg.Text = SatResourceProxy.ResStr("Add TimeSheet Entries")
                            dlg.InputLabel.Text = SatResourceProxy.ResStr("Enter TimeSheet Value:")
                            dlg.InputTextBox.Text = defaultAbbr
                            dlg._attachedData = selectedCells
                            dlg._lookupList = TSAbbreviation.GetAbbrList
                            AddHandler dlg.FormClosing, AddressOf DialogClosed
                            dlg.Show()

                    End If

                ' Opens the entry query for the current cell's date in window "2", filtered by
                ' employee code, period and that date. Non-day columns do nothing.
                Case cmnTSHQ.Text
                    Dim cell As DataGridViewCell = DGV1.CurrentCell
                    If cell IsNot Nothing Then
                        Dim ColIndex As Integer = cell.ColumnIndex
                        Dim rowIndex As Integer = cell.RowIndex

                        Dim sqlColName As String = DGV1.Columns(ColIndex).DataPropertyName

                        If sqlColName.MatchesRegExp("^D", True) Then
                            sqlColName = sqlColName.Replace("D", String.Empty)

                            Dim selectedDate As Date = _tsms.DateOfColumn(sqlColName.ToInteger)

                            Dim dict As New Dictionary(Of String, String)
                            dict.Add("empl_code", _emp.EmplCode)
                            dict.Add("period", _tsms.Period)
                            dict.Add("timesheet_date", selectedDate.ToSunDate)

                            Dim pbsargs As New velvatixCmdArgs("TSHQ") With {._RelatedData = dict, ._window = "2"}

                            SendCmd(pbsargs, Nothing)
                        End If
                    End If

                ' Save returns the saved object, so it must be assigned back before RefreshUIPart
                ' reloads the set.
                Case "Complete"
                    CheckLock()
                    _tsms = _tsms.Save
                    RefreshUIPart()

                ' Refuses the whole selection if any entry in it is approved. Otherwise each entry
                ' is deleted by its line number, the set is reloaded, and the number deleted is
                ' reported.
                Case "Delete", cmnDelete.Text
                    CheckLock()
                    Dim lists As List(Of TSHInfo) = GetSelectedTSH()
                    If lists.Where(Function(itm) itm.TsStatus.MatchesRegExp("Approved", True)).Count > 0 Then
                        ConfirmDialog.Confirm("Your selection contains one or some 'Approved' items. Please contact HR if you want to edit them", New Object() {})

                        Exit Select
                    End If
                    For Each oneline As TSHInfo In lists
                        TSH.DeleteTSH(oneline.LineNo)
                    Next

                    RefreshUIPart()
                    SendMsg(SatResourceProxy.ResStr("Deleted {0} entries"), lists.Count)


                ' Opens the reclassify dialog, prefilled with each field's common value over the
                ' selection. The same values are stored on the dialog so that DialogClosed can
                ' tell which fields the user changed.
                Case "Reclassify", "Details", cmnDetails.Text
                    CheckLock()
                    Dim lists As List(Of TSHInfo) = GetSelectedTSH()

                    If lists.Where(Function(itm) itm.TsStatus.MatchesRegExp("Approved", True)).Count > 0 Then
                        ConfirmDialog.Confirm("Your selection contains one or some 'Approved' items. Please contact HR if you want to edit them", New Object() {})

                        Exit Select
                    End If


                    Dim ts0 As String = TSMs.GetCommonValue("Ts0", lists)
                    Dim ts1 As String = TSMs.GetCommonValue("Ts1", lists)
                    Dim ts2 As String = TSMs.GetCommonValue("Ts2", lists)
                    Dim ts3 As String = TSMs.GetCommonValue("Ts3", lists)
                    Dim ts4 As String = TSMs.GetCommonValue("Ts4", lists)
                    Dim ts5 As String = TSMs.GetCommonValue("Ts5", lists)
                    Dim ts6 As String = TSMs.GetCommonValue("Ts6", lists)
                    Dim ts7 As String = TSMs.GetCommonValue("Ts7", lists)
                    Dim ts8 As String = TSMs.GetCommonValue("Ts8", lists)
                    Dim ts9 As String = TSMs.GetCommonValue("Ts9", lists)
                    Dim desc As String = TSMs.GetCommonValue("Descriptn", lists)
                    Dim reference As String = TSMs.GetCommonValue("Reference", lists)

                    Dim dlg As New ReclassifyDlg
                        dlg.Ts0KryptonTextBox.Text = ts0
                        dlg.Ts1KryptonTextBox.Text = ts1
                        dlg.Ts2KryptonTextBox.Text = ts2
                        dlg.Ts3KryptonTextBox.Text = ts3
                        dlg.Ts4KryptonTextBox.Text = ts4
                        dlg.Ts5KryptonTextBox.Text = ts5
                        dlg.Ts6KryptonTextBox.Text = ts6
                        dlg.Ts7KryptonTextBox.Text = ts7
                        dlg.Ts8KryptonTextBox.Text = ts8
                        dlg.Ts9KryptonTextBox.Text = ts9
                        dlg.DescriptnTextBox.Text = desc
                        dlg.TimesheetNoTextBox.Text = reference

                        dlg._selectedTSH = lists
                        dlg._ts0 = ts0
                        dlg._ts1 = ts1
                        dlg._ts2 = ts2
                        dlg._ts3 = ts3
                        dlg._ts4 = ts4
                        dlg._ts5 = ts5
                        dlg._ts6 = ts6
                        dlg._ts7 = ts7
                        dlg._ts8 = ts8
                        dlg._ts9 = ts9
                        dlg._desc = desc
                        dlg._reference = reference

                        dlg.Name = cmd
                        AddHandler dlg.FormClosing, AddressOf DialogClosed
                        dlg.Show()

                ' Approval is offered only for a non-empty set whose status is not exactly
                ' "Approved". The dialog's Name selects the Approve branch in DialogClosed's
                ' ApprovalDlg handling.
                Case "Approve"
                    CheckLock()
                    If _tsms.Count > 0 AndAlso Not _tsms.TsStatus = "Approved" Then
                        Using dlg As New Global.velvatix.UI.ApprovalDlg(Me)
                            dlg.NotesTextBox.Text = "Approved Timesheet."
                            dlg.Name = cmd

                            dlg.ShowDialog()
                        End Using
                    End If

                ' Same preconditions as Approve; the Name "Reject" selects the reject branch when
                ' the dialog closes.
                Case "Reject"
                    CheckLock()
                    If _tsms.Count > 0 AndAlso Not _tsms.TsStatus = "Approved" Then
                        Using dlg As New Global.velvatix.UI.ApprovalDlg(Me)
                            dlg.NotesTextBox.Text = "Reject :"
                            dlg.Name = cmd
                            dlg.ShowDialog()
                        End Using
                    End If

                ' Unlocking needs a loaded, locked set and a confirmation. The confirmation is
                ' handled in the ConfirmDialog branch of DialogClosed, which matches on the Name
                ' "UnLock".
                Case "UnLock"
                    If _tsms IsNot Nothing AndAlso _tsms.IsLocked Then
                        ConfirmDialog.Confirm1(cmd, _tsms, Me, SatResourceProxy.ResStr("Timesheet may be used for payroll calculation. Please confirm you want to unlock."), New Object() {})
                    End If

                Case "Escape"
                    UIReset()
                    ActionBar1.FocusActionBox(False)

                Case "Refresh"
                    RefreshUIPart()

                ' HR administrators choose from all employees, other users from their own staff.
                ' The choice arrives in the Employee branch of DialogClosed.
                Case miniEmployee.Name, "Select"
                    Dim list As List(Of EMPInfo) = Nothing
                    If HRBDInfo.GetHRBDInfo.ImHRAdmin Then
                        list = EMPInfoList.GetEMPInfoList.ToList
                    Else
                        list = BO.MyCompany.MyStaffInfos(True)
                    End If

                    ValueSelector.SelectValue(list, Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), "Employee", Nothing, Nothing, "")

                Case "Query", "NavPosition"
                    ValueSelector.SelectValue("Period", Me, SatResourceProxy.ResStr("Select Period"), cmd, Nothing, Nothing, "")

                Case "Next"
                    ' Moves prd one period ahead of the loaded set, and RefreshUIPart loads that
                    ' period.
                    prd = _tsms.SPeriod.PeriodSpan(1).toSunPeriod
                    RefreshUIPart()

                Case "Previous"
                    prd = _tsms.SPeriod.PeriodSpan(-1).toSunPeriod
                    RefreshUIPart()

                Case "First"
                    ' Jumps to the employee's earliest period with a timesheet, or to the period
                    ' that SmartPeriod("T") gives when the employee has none.
                    prd = TSMs.GetFirstPeriodOf(_emp.EmplCode)
                    prd = StrUtilities.Nz(prd, New velvatix.Helper.SmartPeriod("T").toSunPeriod)
                    RefreshUIPart()

                Case "Last"
                    ' Jumps to the employee's latest period with a timesheet, using the same
                    ' fallback as "First".
                    prd = TSMs.GetLastPeriodOf(_emp.EmplCode)
                    prd = StrUtilities.Nz(prd, New velvatix.Helper.SmartPeriod("T").toSunPeriod)
                    RefreshUIPart()

                ' Collects the entries behind every selected cell and offers the user-defined
                ' commands for this business type. The entries travel as attached data to the
                ' Command branch of DialogClosed.
                Case "Command"
                    Dim lst As New List(Of Object)
                    Dim selectedCells = DGV1.SelectedCells
                    For Each selRow As DataGridViewCell In selectedCells
                        For Each itm As TSHInfo In GetTSHOfTheCell(selRow)
                            lst.Add(itm)
                        Next
                    Next

                    If lst.Count > 0 Then
                        Dim Cmds As velvatix.BO.CMDInfoList = velvatix.BO.CMDInfoList.GetCMDInfoListByObjType(GetType(velvatix.BO.HR.TSM).ToString)
                        If Cmds.Count > 0 Then
                            velvatix.UI.ValueSelector.SelectValue(Cmds, Me, SatResourceProxy.ResStr("Please select command"), cmd, lst, Nothing, "")

                        Else
                            SendMsg(SatResourceProxy.ResStr("No command defined for selected record"))

                        End If
                    Else
                        SendMsg("Please Selected some Cells in your time sheet before running command")
                    End If


                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)

        End Try
        ' Resetting the cursor here also covers output paths that set the wait cursor and then
        ' threw before restoring it.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Receives the results of dialogs this form opened, dispatching first on the dialog type and
    ''' then, for pickers and approvals, on the Name given when it was opened. Picker branches act
    ''' only on an OK result. Errors are shown as messages.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim dlg As ValueSelector = Sender

                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case dlg.Name
                        Case "FlexcelOuputForm"
                            ' Resumes the entry-form output with the layout code the user picked
                            ' and the bag stored when the picker opened.
                            Dim code As String = dlg.Code
                            Dim o As FlexcelBag = dlg.GetAttachedData
                            FlexcelOuputForm(o._list, o.cmd, code)

                        Case "FlexcelOuput"
                            Dim code As String = dlg.Code
                            Dim attachedData As String = dlg.GetAttachedDataAsString

                            FlexcelOuput(attachedData, code)

                        Case "ABBR_Entry"
                            ' The flag is cleared before the value is written, so validating the
                            ' new value does not open the picker again.
                            _questioning = False
                            Dim code As String = dlg.Code
                            Dim cell As DataGridViewCell = dlg.GetAttachedData
                            If Not String.IsNullOrEmpty(code) AndAlso cell IsNot Nothing Then
                                cell.Value = code
                                DGV1.Update()
                            End If

                        Case "Employee"
                            Dim code As String = dlg.Code
                            If Not String.IsNullOrEmpty(code) Then
                                If _emp Is Nothing Then
                                    _emp = EMPInfoList.GetEMPInfo(code)
                                ElseIf _emp.EmplCode.Equals(code) = False Then
                                    _emp = EMPInfoList.GetEMPInfo(code)
                                End If

                                ' The set is loaded for the new employee, but RefreshUIPart then
                                ' loads again by prd. Which period is shown therefore follows prd,
                                ' not _tsms.Period.
                                _tsms = TSMs.GetTSMs(_emp.EmplCode, _tsms.Period)
                                RefreshUIPart()
                            End If


                        Case "Query", "NavPosition"
                            Dim strPrd As String = dlg.Code
                            If Not String.IsNullOrEmpty(strPrd) Then
                                Dim smartCode As New velvatix.Helper.SmartPeriod(strPrd)

                                ' The set is reloaded only when the chosen period's text differs
                                ' from the one already shown.
                                If smartCode.Text <> _tsms.Period Then
                                    prd = strPrd
                                    RefreshUIPart()
                                End If
                            End If

                        Case "Command"
                            ' The command is looked up by the id the picker returns. Status 1 or 2
                            ' blocks it; a "Mail" command, matched without regard to case, builds
                            ' mail; any other command runs against its template with the entries
                            ' and the report parameters.
                            Dim cmdCode As String = dlg.ReturnID
                            Dim relatedData As List(Of Object) = dlg.GetAttachedData
                            If Not String.IsNullOrEmpty(cmdCode) Then
                                Dim RelatedCommand As CMDInfo = CMDInfoList.GetCMDInfoByID(cmdCode)
                                If RelatedCommand.Status = 1 Then
                                    SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                                ElseIf RelatedCommand.Status = 2 Then
                                    SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                                ElseIf RelatedCommand.MyCommand.Equals("Mail", StringComparison.OrdinalIgnoreCase) Then
                                    GenerateMailForUISheet(RelatedCommand, relatedData, GetParamDic())
                                Else
                                    RunTemplateBaseCommand(RelatedCommand, relatedData, GetParamDic())
                                End If

                            End If


                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select

                End If

            ElseIf TypeOf Sender Is ReclassifyDlg Then
                Dim dlg As ReclassifyDlg = Sender
                Dim selectedTSH As List(Of TSHInfo) = dlg._selectedTSH
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' For each field, entries are reclassified only when the box differs from the
                    ' value shown when the dialog opened, and then only those entries whose own
                    ' value differs. Example: with entries holding "A" and "B" in Ts3, leaving the
                    ' box as shown changes nothing, while typing "C" reclassifies both.
                    If dlg.Ts0KryptonTextBox.Text.Trim <> dlg._ts0 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts0 <> dlg.Ts0KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS0", dlg.Ts0KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts1KryptonTextBox.Text.Trim <> dlg._ts1 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts1 <> dlg.Ts1KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS1", dlg.Ts1KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts2KryptonTextBox.Text.Trim <> dlg._ts2 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts2 <> dlg.Ts2KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS2", dlg.Ts2KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts3KryptonTextBox.Text.Trim <> dlg._ts3 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts3 <> dlg.Ts3KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS3", dlg.Ts3KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts4KryptonTextBox.Text.Trim <> dlg._ts4 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts4 <> dlg.Ts4KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS4", dlg.Ts4KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts5KryptonTextBox.Text.Trim <> dlg._ts5 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts5 <> dlg.Ts5KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS5", dlg.Ts5KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts6KryptonTextBox.Text.Trim <> dlg._ts6 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts6 <> dlg.Ts6KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS6", dlg.Ts6KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts7KryptonTextBox.Text.Trim <> dlg._ts7 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts7 <> dlg.Ts7KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS7", dlg.Ts7KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.Ts8KryptonTextBox.Text.Trim <> dlg._ts8 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts8 <> dlg.Ts8KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS8", dlg.Ts8KryptonTextBox.Text.Trim)
                            End If

                        Next
                    End If
                    If dlg.Ts9KryptonTextBox.Text.Trim <> dlg._ts9 Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Ts9 <> dlg.Ts9KryptonTextBox.Text.Trim Then
                                itm.Reclassify("TS9", dlg.Ts9KryptonTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.TimesheetNoTextBox.Text.Trim <> dlg._reference Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.TimesheetNo <> dlg.TimesheetNoTextBox.Text.Trim Then
                                itm.Reclassify("TIMESHEET_NO", dlg.TimesheetNoTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    If dlg.DescriptnTextBox.Text.Trim <> dlg._desc Then
                        For Each itm As TSHInfo In selectedTSH
                            If itm.Descriptn <> dlg.DescriptnTextBox.Text.Trim Then
                                itm.Reclassify("DESCRIPTN", dlg.DescriptnTextBox.Text.Trim)
                            End If
                        Next
                    End If
                    ' The set is reloaded once, after all fields have been applied.
                    RefreshUIPart()
                End If

            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim dlg As ApprovalDlg = Sender
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case dlg.Name
                        Case "Approve"
                            Me.Cursor = Cursors.WaitCursor
                            ' The notes typed in the dialog go with the approval. The set is then
                            ' reloaded, so the grid becomes read-only through BindBO.
                            _tsms.Approve(dlg.NotesTextBox.Text)
                            SendMsg(String.Format(SatResourceProxy.ResStr("Timesheet of {0} for {1} has been approved."), _tsms.EmplCode, _tsms.Period))
                            RefreshUIPart()
                            Me.Cursor = Cursors.Arrow

                        Case "Reject"
                            Me.Cursor = Cursors.WaitCursor
                            _tsms.Reject(dlg.NotesTextBox.Text)
                            SendMsg(String.Format(SatResourceProxy.ResStr("Timesheet of {0} in {1} has been rejected."), _tsms.EmplCode, _tsms.Period))
                            RefreshUIPart()
                            Me.Cursor = Cursors.Arrow

                    End Select


                End If
            ElseIf TypeOf Sender Is LookupDlg Then
                Dim dlg As LookupDlg = Sender
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Each selected cell gets the trimmed input, except cells that already have an
                    ' approved entry; those are listed in the message instead. The set is saved
                    ' and reloaded whether or not any cell was skipped.
                    Dim ts As String = dlg.InputTextBox.Text.Trim
                    Dim msg As String = String.Empty

                    ' These are the cells that were selected when the dialog opened, not the
                    ' current selection.
                    Dim lists As DataGridViewSelectedCellCollection = dlg._attachedData

                    For Each row As DataGridViewCell In lists
                        Dim existedList As List(Of TSHInfo) = GetTSHOfTheCell(row)
                        If existedList.Where(Function(itm) itm.TsStatus.MatchesRegExp("Approved", True)).Count > 0 Then
                            msg = msg + String.Format("Timesheet entry in {0} already approved. Skip editing.", existedList(0).TimesheetDate)
                        Else
                            row.Value = ts
                        End If
                    Next

                    SendMsg(msg)
                    _tsms = _tsms.Save
                    RefreshUIPart()

                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = Sender
                If dlg.Name = "UnLock" AndAlso dlg.DialogResult = 1 Then
                    ' Unlocks this employee and period, records the action in the user-action log,
                    ' and reloads the set.
                    TSMs.UnLock(_tsms.EmplCode, _tsms.Period)
                    ALOG.Log("UserAction", String.Format("{0}{1}", _tsms.EmplCode, _tsms.Period), "User unlocked timesheet", "Unlock")
                    RefreshUIPart()
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Throws a business-rule stop naming the employee and period when the set is locked. Callers
    ''' depend on the catch in RouteCommand to show the message and skip the rest of the command.
    ''' With no set loaded it does nothing.
    ''' </summary>
    Private Sub CheckLock()
        If _tsms IsNot Nothing Then
            If _tsms.IsLocked Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The timesheet for {0} of month {1} is locked already. Please contact HR if you want to revise"), _tsms.EmplCode, _tsms.Period)
            End If
        End If

    End Sub
End Class
End Namespace
