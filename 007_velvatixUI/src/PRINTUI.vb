' Builds a report from a template, either from a set of data tables or from a query definition,
' and previews it as a PDF in an HTML box. On load, DGUI_Load_Continue fills the workbook in
' memory unless _showXls is set. It then points HtmlBox1 at a gateway reference named by
' TemplateID. The browser's request for that resource reaches ProcessGatewayRequest, which renders
' _xls to PDF in memory. SaveAsPfd exports the same workbook to a .pdf file on disk and starts a
' download, while RefreshUIPart reruns the load and reports hidden-row counts.
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Hosting
Imports FlexCel.Render
Imports FlexCel.Core
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.UsrMan
Imports System.IO

Partial Public Class PRINTUI
    Inherits UIPart

    Public Overrides Function GetIdValue() As Object
        Return "PRINTUI"
    End Function
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Print Preview")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return TemplateID
        End Get
    End Property



    Private Sub DGUI_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Me.DesignMode Then Exit Sub

        ' Loading stops silently when there is no workbook, no non-empty table list and no query
        ' definition.
        If _xls Is Nothing AndAlso
            (_tables Is Nothing OrElse
                _tables.Count = 0) AndAlso
            _QD Is Nothing Then Exit Sub

        DGUI_Load_Continue()

    End Sub
    Private Sub DGUI_Load_Continue()

        ' TemplateID names both the template and the gateway resource, so nothing can be built or
        ' served without it.
        If String.IsNullOrEmpty(TemplateID) Then

            SendMsg("Template is empty")

            Exit Sub

        End If
        Try


            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

            ' When _showXls is set, the supplied workbook is shown as is. Otherwise the report is
            ' built from the template, and _QD takes precedence over _tables when both are
            ' present.
            If Not _showXls Then
                If _QD Is Nothing Then

                    FlexelReporter.CreateReportInMemory(_xls, _tables, TemplateID, _dic)
                Else
                    FlexelReporter.CreateReportInMemory(_xls, _QD, TemplateID, _dic)
                End If
            End If

            UpdatePartHeader()

            ' The HTML box fetches its content through this reference, which is answered by
            ' ProcessGatewayRequest.
            Dim ghtml As GatewayReference = New GatewayReference(Me, TemplateID)
            Me.HtmlBox1.Resource = New Gizmox.WebGUI.Common.Resources.GatewayResourceHandle(ghtml)
            Me.HtmlBox1.Update()
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            ConfirmDialog.ShowError(ex)
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Overrides Sub RefreshUIPart()
        MyBase.RefreshUIPart()
        DGUI_Load_Continue()

        If Not _tables Is Nothing Then
            Dim sMsg As String = String.Empty

            ' Each table carrying a HiddenRows extended property adds its count to one combined
            ' message, which is confirmed only if something was added.
            For Each dt As DataTable In _tables
                If dt.ExtendedProperties.ContainsKey("HiddenRows") Then
                    sMsg &= String.Format(ResStr("Number of hidden rows in table '{0}': {1}"), dt.TableName, dt.ExtendedProperties("HiddenRows").ToString())
                End If
            Next dt
            If Not String.IsNullOrEmpty(sMsg) Then ConfirmDialog.Confirm(sMsg)
        End If
    End Sub

    Private Sub DecorateActionBar()
        _specButtons.btnNavPosition.Visible = False
        _specButtons.btnQuery.Visible = False
    End Sub

    Private Sub UpdatePartHeader()

        _specButtons.ExtendedDesc.Text = TemplateID

    End Sub
    Private Sub SaveAsPfd()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        If _xls Is Nothing Then

            ExceptionThower.BusinessRuleStop("Excel file is empty")
        End If
        Dim sFileName As String = FlexcelRepository.GetReportFileName(TemplateID, False)
        ' For example, "report.xlsx" becomes "report.pdf". The pattern is anchored at the end, so
        ' a name with any other extension is left unchanged.
        sFileName = System.Text.RegularExpressions.Regex.Replace(sFileName, "\.xls$|\.xlsx$", ".pdf")
        If String.IsNullOrEmpty(sFileName) Then
            ExceptionThower.BusinessRuleStop("File name is empty")
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim pdfe As New FlexCelPdfExport
        pdfe.Workbook = _xls
        pdfe.AllowOverwritingFiles = True
        pdfe.Properties.Author = ODInfoList.GetName(Helper.Context.velvatixContext.CurrentUserCode)
        pdfe.Properties.Creator = "Lanletec Management Suite"
        pdfe.Properties.Title = ExtendedDescriptn

        pdfe.Compress = True

        ' FileMode.Create overwrites an existing file of the same name.
        Using strm As New FileStream(sFileName, System.IO.FileMode.Create)
            pdfe.BeginExport(strm)
            pdfe.ExportAllVisibleSheets(True, sFileName)
            pdfe.EndExport()
        End Using

        SendMsg(ResStr("File {0} has been created| Openning file ..."), sFileName.FileName)

        DownloadGateway.Start(sFileName, Me)
    End Sub

    Private Sub SignPdfDocument()
    End Sub

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Protected Overrides Function ProcessGatewayRequest(ByVal objHttpContext As Gizmox.WebGUI.Hosting.HostContext, ByVal strAction As String) As Gizmox.WebGUI.Common.Interfaces.IGatewayHandler
        ' Content and headers are cleared first so that earlier output cannot mix with the binary
        ' PDF body. Expires -1 keeps the browser from reusing a cached copy.
        objHttpContext.Response.ClearContent()
        objHttpContext.Response.ClearHeaders()
        objHttpContext.Response.ContentType = "application/pdf"
        objHttpContext.Response.Expires = -1

        Dim pdfe As New FlexCelPdfExport
        pdfe.Workbook = _xls
        pdfe.AllowOverwritingFiles = True
        pdfe.Properties.Author = ODInfoList.GetName(Helper.Context.velvatixContext.CurrentUserCode)
        pdfe.Properties.Creator = "Lanletec Management Suite"
        pdfe.Properties.Title = ExtendedDescriptn

        pdfe.Compress = True

        ' The PDF is rendered into memory and written to the response as a single byte array.
        Using strm As New IO.MemoryStream
            pdfe.BeginExport(strm)
            pdfe.ExportAllVisibleSheets(True, TemplateID)
            pdfe.EndExport()

            Dim pdf = GetStreamAsByteArray(strm)
            objHttpContext.Response.BinaryWrite(pdf)
            objHttpContext.Response.End()
            objHttpContext.Response.Flush()
        End Using
        Return Nothing
    End Function


    Private Function GetStreamAsByteArray(ByRef stream As System.IO.Stream) As Byte()
        ' Convert.ToInt32 throws an OverflowException if the stream exceeds Int32.MaxValue bytes.
        ' The seek rewinds the stream, because the export leaves its position at the end.
        Dim streamLength As Integer = Convert.ToInt32(stream.Length)
        Dim bt() As Byte
        stream.Seek(0, SeekOrigin.Begin)
        bt = Array.CreateInstance(GetType(Byte), streamLength)
        stream.Read(bt, 0, streamLength)

        stream.Close()
        Return bt
    End Function

End Class
