' Shows a workbook built from a report template in a FlexCel viewer and offers print, PDF, Excel,
' template download and template upload commands. On load it either shows a workbook already held
' in _xls or builds one in memory from a query definition or a list of DataTables plus a
' dictionary. For templates whose layout type is eBanking, the eBanking sheet is also saved as
' comma-separated text, post-processed and sent for download. Action bar commands reach
' RouteCommand, and the export commands use the workbook that loading produced.
Imports System.Collections.Generic
Imports FlexCel.Render
Imports System.IO, FlexCel.Core
Imports FlexCel.AspNet
Imports velvatix.Helper, p = velvatix.Parts
Imports velvatix.BO
Imports velvatix.UsrMan
Imports pbo = velvatix.BO
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Forms

''' <summary>
''' This share part (UIPart) is designed to display a Flexcel Preview
''' </summary>
''' <remarks></remarks>
Public Class DGUI
    Inherits UIPart


#Region " Share Part component properties "

    Public Overrides Function GetIdValue() As Object
        Return "DGUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Print Preview")
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Also serves as the PDF document title in SaveAsPfd.
            Return TemplateID
        End Get
    End Property
#End Region

#Region " Database "
    ''' <summary>
    ''' When both _QD and _tables are set, report generation uses _QD and ignores _tables.
    ''' </summary>
    Private _QD As pbo.QueryDefinition
    Private _tables As List(Of DataTable)
    ''' <summary>
    ''' Workbook shown by the viewer and used by every export; if it is already set at load time, no
    ''' report is generated.
    ''' </summary>
    Private _xls As FlexCel.XlsAdapter.XlsFile
    Private _dic As Dictionary(Of String, String)
    ''' <summary>
    ''' When True, the eBanking text export is skipped even for eBanking templates.
    ''' </summary>
    Private _CalledByQD As Boolean

#End Region

#Region " Lifetime "

    Private Sub DGUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then
            Exit Sub
        End If

        Me.FlexCelViewer1.BackColor = Drawing.Color.White
        DecorateActionBar()

        ' With no workbook, no tables and no query definition, the part loads with an empty
        ' viewer.
        If _xls Is Nothing Then
            If (_tables Is Nothing OrElse _tables.Count = 0) AndAlso _QD Is Nothing Then
                Exit Sub
            End If
            DGUI_Load_Continue()
        Else
            ' Same viewer setup as at the end of DGUI_Load_Continue; keep both in step when
            ' changing either.
            Me.FlexCelViewer1.HtmlExport.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Me.FlexCelViewer1.SheetExport = THtmlSheetExport.AllSheetsInASingleFrame
            Me.FlexCelViewer1.SheetSeparator = "<hr>"

            velvatix.BO.FlexelReporter.ConvertXLBFormular2Hyperlink(_xls, "http://localhost/")

            Me.FlexCelViewer1._xls = _xls
            Me.FlexCelViewer1.Invalidate()
        End If
    End Sub


    ''' <summary>
    ''' Builds the workbook from the template, runs the eBanking export when it applies, then hands
    ''' the workbook to the viewer; an empty TemplateID stops it with a message before anything is
    ''' built.
    ''' </summary>
    Private Sub DGUI_Load_Continue()
        If String.IsNullOrEmpty(Me.TemplateID) Then
            SendMsg("Template is empty")
            Exit Sub
        End If

        Try
	        Cursor = Cursors.WaitCursor

            If _QD Is Nothing Then 'Definition of QD not defined, use list of tables
                FlexelReporter.CreateReportInMemory(_xls, _tables, Me.TemplateID, _dic)
            Else
                FlexelReporter.CreateReportInMemory(_xls, _QD, Me.TemplateID, _dic)
            End If

            UpdatePartHeader()

            'eBanking reports must be split, considering just eBanking sheet and save
            If Not _CalledByQD AndAlso RDInfoList.GetRDInfo(TemplateID).LayoutType.Equals("eBanking", StringComparison.OrdinalIgnoreCase) Then
                Dim eBankingSheetDefined As Boolean = False

                ' Sheets are numbered from 1. Sheets before the eBanking sheet are hidden and the
                ' loop stops at it, so later sheets keep their visibility; for sheets Summary,
                ' eBanking, Notes, only Summary ends hidden. Hidden sheets also drop out of the
                ' PDF, which exports visible sheets only.
                For k As Integer = 1 To _xls.SheetCount
                    _xls.ActiveSheet = k
                    If _xls.SheetName = "eBanking" Then
                        _xls.SheetVisible = TXlsSheetVisible.Visible
                        eBankingSheetDefined = True
                        ' Name is template, BE code, user code and a yyyyMMdd_HHmmss timestamp
                        ' joined by underscores; the extension from GetReportFileName is then
                        ' swapped for .txt.
                        Dim fname As String = String.Format("{0}_{1}_{2}_{3:yyyyMMdd_HHmmss}", TemplateID, velvatix.Helper.Context.velvatixContext.CurrentBECode(), Context.velvatixContext.CurrentUserCode(), Now)
                        fname = FlexcelRepository.GetReportFileName(fname, False)
                        fname = Regex.Replace(fname, "\.xls$|\.xlsx$", ".txt")

                        _xls.AllowOverwritingFiles = True
                        ' Saved as comma-separated text while the eBanking sheet is the active
                        ' one.
                        _xls.Save(fname, TFileFormats.Text, ","c)
                        Dim ss As String = My.Computer.FileSystem.ReadAllText(fname)
                        ' The dot does not match line breaks, so each line is cut at its first
                        ' ",@COLSTOP@": "A,B,@COLSTOP@,C" becomes "A,B".
                        ss = Regex.Replace(ss, "\,@COLSTOP@.*", String.Empty)
                        ss = ss.Replace("@COMMA@", "?,")
                        ' FitRight is given a length one below the text length; the check keeps an
                        ' empty file from getting a length of -1.
                        If ss.Count > 0 Then
                            ss = ss.FitRight(ss.Count - 1, " "c)
                        End If

                        My.Computer.FileSystem.WriteAllText(fname, ss, False, System.Text.Encoding.Default)
                        DownloadGateway.Start(fname, Me)
                        Exit For
                    Else
                        _xls.SheetVisible = TXlsSheetVisible.Hidden
                    End If
                Next

                ' If no sheet is named eBanking, the loop has hidden every sheet, so the user is
                ' told and the preview is not shown.
                If Not eBankingSheetDefined Then
                    ConfirmDialog.Confirm(ResStr("Template {0} doesn't have ''eBanking'' sheet defined"), Me.TemplateID)
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If

            Me.FlexCelViewer1.HtmlExport.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Me.FlexCelViewer1.SheetExport = THtmlSheetExport.AllSheetsInASingleFrame
            Me.FlexCelViewer1.SheetSeparator = "<hr>"

            velvatix.BO.FlexelReporter.ConvertXLBFormular2Hyperlink(_xls, "http://localhost/")

            Me.FlexCelViewer1._xls = _xls
            Me.FlexCelViewer1.Invalidate()
        Catch ex As Exception
            ' On failure the error is shown and logged and the viewer keeps its previous workbook.
            Cursor = Cursors.Arrow
            ConfirmDialog.ShowError(ex)
            TextLogger.Log(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' check possible table information
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshUIPart()
        ' Collects the HiddenRows extended property of each table into one message, joined without
        ' a separator, and shows it only if at least one table has it.
        MyBase.RefreshUIPart()
        
        If Not _tables Is Nothing Then
            Dim strHiddenRowsMsg As String = String.Empty
            For Each dt As DataTable In _tables
                If dt.ExtendedProperties.ContainsKey("HiddenRows") Then
                    strHiddenRowsMsg += String.Format(ResStr("Number of hidden rows in table '{0}': {1}"), dt.TableName, dt.ExtendedProperties("HiddenRows").ToString)
                End If
            Next
            If Not String.IsNullOrEmpty(strHiddenRowsMsg) Then
                ConfirmDialog.Confirm(strHiddenRowsMsg)
            End If
        End If
    End Sub

#End Region

#Region " Flexcel Operations "
    ''' <summary>
    ''' Runs on every load; the command names registered here must match the cases in RouteCommand.
    ''' </summary>
    Private Sub DecorateActionBar()
        Me._specButtons.btnNavPosition.Visible = True
        Me._specButtons.btnNavPosition.Text = ResStr("Page")
        Me._specButtons.btnQuery.Visible = False

        Me.ActionBar1.BOFullName = "velvatix.BO.DGUI"

        ActionBar1.AddCommand("Print")
        ActionBar1.AddCommand("SaveAsPdf")
        ActionBar1.AddCommand("Excel")
        ActionBar1.AddCommand("SignPdfDocument")
        ActionBar1.AddCommand("Seperator")
        ActionBar1.SpecCmd1 = "Design"
        ActionBar1.SpecCmd2 = "Upload"

        Me.ActionBar1.MakeupMyButtons()
    End Sub


    Private Sub UpdatePartHeader()
        _specButtons.ExtendedDesc.Text = TemplateID
    End Sub

    ''' <summary>
    ''' Exports all visible sheets to a PDF named after the template, overwriting any existing file,
    ''' then sends it for download. A missing workbook or empty file name stops it with a business
    ''' rule error.
    ''' </summary>
    Private Sub SaveAsPfd()
        Cursor = Cursors.WaitCursor
        If _xls Is Nothing Then
            ExceptionThower.BusinessRuleStop("Excel file is empty")
        End If

        Dim filename As String = FlexcelRepository.GetReportFileName(TemplateID, False)
        filename = Regex.Replace(filename, "\.xls$|\.xlsx$", ".pdf")
        If String.IsNullOrEmpty(filename) Then
            ExceptionThower.BusinessRuleStop("File name is empty")
        End If

        Cursor = Cursors.WaitCursor
        Dim pdfExport = New FlexCelPdfExport With {.Workbook = _xls, .AllowOverwritingFiles = True}
        pdfExport.Properties.Author = ODInfoList.GetName(Context.velvatixContext.CurrentUserCode())
        pdfExport.Properties.Creator = "Lanletec Management Suite"
        pdfExport.Properties.Title = Me.ExtendedDescriptn


        pdfExport.Compress = True
        ' FileMode.Create replaces a file left by an earlier export of the same template.
        Using fs As New FileStream(filename, FileMode.Create)
            pdfExport.BeginExport(fs)
            pdfExport.ExportAllVisibleSheets(True, filename)
            pdfExport.EndExport()
        End Using

        SendMsg(ResStr("File {0} has been created| Openning file ..."), filename.FileName)
        DownloadGateway.Start(filename, Me)
    End Sub

    Private Sub SignPdfDocument()

    End Sub
#End Region

#Region " Commands Mapping "

    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As System.String) Handles ActionBar1.ActionBoxCommand
        Me.SendCmd(Shortcommand)
    End Sub

    ''' <summary>
    ''' Handles bar commands; any exception is shown as a message instead of propagating, and the
    ''' wait cursor set by an export is reset afterwards. Commands not listed go to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        Try
            Select Case cmd
                Case "Escape"
                    ActionBar1.FocusActionBox(False)
                    ActionBar1.EnableCommand("Print")
                Case "SaveAsPdf"
                    SaveAsPfd()
                Case "Excel"
                    Dim ms As New MemoryStream
                    ' ConvertXLBFormula2Value is applied to _xls before it is saved as .xls into a
                    ' memory stream named after the template.
                    velvatix.BO.FlexelReporter.ConvertXLBFormula2Value(_xls)
                    _xls.Save(ms, TFileFormats.Xls)
                    DownloadGateway.Start(ms, String.Concat(Me.TemplateID, ".xls"), Me)
                Case "SignPdfDocument"
                    SignPdfDocument()
                Case "Print"
                    ' Runs script in the browser that focuses and prints the contentWindow of the
                    ' element whose id is "TRG_" followed by the viewer ID.
                    Gizmox.WebGUI.Forms.VWGClientContext.Current.Invoke("document.getElementById(""TRG_" & Me.FlexCelViewer1.ID.ToString & """).contentWindow.focus();document.getElementById(""TRG_" & Me.FlexCelViewer1.ID.ToString & """).contentWindow.print();")
                Case "Design"
                    ' Downloads the template file itself so it can be edited.
                    DownloadGateway.Start(FlexcelRepository.GetTemplateName(Me.TemplateID), Me)
                Case "Upload"
                    ' Upload needs a query definition, since the template is uploaded against its
                    ' QdId; without one the command does nothing.
                    If _QD Is Nothing Then
                        Exit Select
                    End If

                    Uploader.UploadReportTemplate(_QD.QdId)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Always grants access to this part.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Maps single-key shortcuts to bar commands; ZoomIn, ZoomOut and Exit have no case in
    ''' RouteCommand and reach the base class.
    ''' </summary>
    Private Shared _myShortcuts As XElement = <maps>
                                                  <map shortCmd="P" barCmd="Print"/>
                                                  <map shortCmd="S" barCmd="SignPdfDocument"/>
                                                  <map shortCmd="D" barCmd="SaveAsPdf"/>
                                                  <map shortCmd="+" barCmd="ZoomIn"/>
                                                  <map shortCmd="-" barCmd="ZoomOut"/>
                                                  <map shortCmd="X" barCmd="Exit"/>
                                              </maps>


	Private Sub FlexCelViewer1_Click(sender As Object, e As EventArgs) Handles FlexCelViewer1.Click

	End Sub
End Class
