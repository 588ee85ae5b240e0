' HtmlBox that renders a FlexCel report template as HTML. UI_Load runs the whole pipeline. Run
' builds the workbook in memory from template; formulas and navigation tags are turned into
' hyperlinks; the workbook is exported to a time-stamped HTML file. That file is then rewritten as
' text, fixing image paths and custom-scheme links, saved back and loaded into the control.
' template must be set before UI_Load.
Imports System.Xml.Linq
Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports System.Web.HttpContext
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO

Partial Public Class HtmlBoxUI : Inherits HtmlBox
    Private _xls As FlexCel.XlsAdapter.XlsFile = Nothing
    Public template As String = String.Empty
    Private _command As String = String.Empty
    Private _argument As String = String.Empty
    Public Event Navigated(url As String)
    Friend _pageId As String = String.Empty

    Public Sub New()
        MyBase.New()
        ' This call should always be first in this constructor.
        InitializeComponent()
    End Sub

    Private Sub Run()
        _xls = Nothing
        Dim resultTables As List(Of DataTable)
        ' The report is driven by the template alone, and the data list passed in holds just this
        ' one empty table.
        Dim dummyDt As New DataTable("dummy")
        resultTables = New System.Collections.Generic.List(Of System.Data.DataTable)
        resultTables.Add(dummyDt)
        FlexelReporter.CreateReportInMemory(_xls, resultTables, template, Nothing)
    End Sub

    Private Sub RunFlexcelReportToHtml()
        Me.Run()
        FlexelReporter.ConvertXLBFormular2Hyperlink(_xls, "lanletec://ANALYSERUI")
        FlexelReporter.ConvertNavigationTag2Hyperlink(_xls)
        Dim html_ex As New FlexCel.Render.FlexCelHtmlExport(_xls, True)
        Dim htmFileName As String
        htmFileName = FlexcelRepository.GetReportHtmFileNameWithTimeStamp(template)
        html_ex.Export(htmFileName, FlexcelRepository.GetReportImageFolder)
        Dim contents = My.Computer.FileSystem.ReadAllText(htmFileName)
        Inject_Lanletec_Link_Script(contents)
        DecorateImagesFolder(contents)
        DecorateLinks(contents)
        My.Computer.FileSystem.WriteAllText(htmFileName, contents, False)
        ' An Expires of -1 marks the content as already expired, and Html is cleared before the
        ' new contents are assigned.
        Me.Expires = -1
        Me.Html = ""
        Me.Html = contents
        Me.Update()
    End Sub

    Private Sub DecorateLinks(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub
        Dim nsVELVATIX As XNamespace = XNamespace.Get("")
        Dim lanletecLink As XName = nsVELVATIX.GetName("scr")
        Dim matches As MatchCollection = Regex.Matches(htmlDoc, "href=\""lanletec\:\/\/[^""]+""")
        For Each pm As Match In matches
            Dim link As String = Regex.Match(pm.Value, "(?<=href\=\"")[^\""]+").Value
            htmlDoc = htmlDoc.Replace(pm.Value, New XElement(lanletecLink, "href=""#"" onclick=""Lanletec_Link('LinkInfo','", link, "');""").Value.Trim)
        Next
        htmlDoc = Regex.Replace(htmlDoc, "link://", "\\")
    End Sub

    Private Sub DecorateImagesFolder(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub
        ' Everything from "/Route" onward is dropped. "/app/Route/a" gives "/app", and "<img
        ' src='C:/t/Images/" becomes "<img src='/app/Lanletec/U1/Lanletec/Reports/Images/" for user
        ' U1. Only single-quoted src values are matched.
        Dim rPath = Regex.Replace(VWGContext.Current.HttpContext.Request.Path, "/Route.*", String.Empty)
        htmlDoc = Regex.Replace(htmlDoc, "\<img src\=\'[^\s]+\/Images\/", String.Format("<img src='{0}/Lanletec/{1}/Lanletec/Reports/Images/", rPath, velvatixContext.CurrentUserCode))
    End Sub

    Private Sub Inject_Lanletec_Link_Script(ByRef htmlDoc As String)
    End Sub

    Public Sub UI_Load()
        RunFlexcelReportToHtml()
    End Sub
End Class
