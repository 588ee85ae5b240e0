' Sends a FlexCel workbook to the destination named by a target string: the printer, or a PDF,
' Excel or RTF file handed to the enclosing cmdUIPart. For the "Report" target the template code
' is looked up in RDInfoList, and its OutputFormat letter picks PDF, Excel or Word output, with
' the on-screen PDF as the fallback. The private helpers share one rule: with no cmdUIPart they
' save and open nothing. Exceptions are logged and, when a part exists, shown to it as an alert.
Imports FlexCel.XlsAdapter
Imports velvatix.UI.ControlExtensions
Imports velvatix.BO
Imports velvatix.Helper
Imports System.Runtime.CompilerServices

Namespace Extensions

Public Module ExcelExtensions
    <Extension>
    Public Sub OutputXls(_xls As FlexCel.XlsAdapter.XlsFile, ctr As Gizmox.WebGUI.Forms.Control, templatecode As String, OutputRange As String, target As String)
        If _xls Is Nothing Then Return
        OutputRange = Nz(OutputRange, String.Empty)
        templatecode = Nz(templatecode, _xls.ActiveFileName.ShortFileName(True))
        Try
            ' A target outside the listed cases produces no output and no error.
            Select Case target
                Case "Print"
                    ' Printing uses only the workbook and never touches the control.
                    Dim myprintDoc = New FlexCel.Render.FlexCelPrintDocument
                    myprintDoc.Workbook = _xls
                    myprintDoc.Print()
                Case "Preview"
                    Dim ThePart = ctr.GetParent(Of cmdUIPart)
                    OutputToScreen(_xls, ThePart, templatecode, OutputRange)
                Case "Report"
                    ' This is the only branch that checks for a missing control, and it exits
                    ' quietly.
                    If ctr Is Nothing Then Exit Sub
                    Dim ThePart = ctr.GetParent(Of cmdUIPart)
                    Dim reportInfo As RDInfo = Nothing
                    ' reportInfo is set by ContainsCode; for example OutputFormat "X" saves as
                    ' Excel, while an unknown letter or an unlisted template falls back to the
                    ' on-screen PDF.
                    If RDInfoList.ContainsCode(templatecode, reportInfo) Then
                        If reportInfo.OutputFormat.Equals("P") Then
                            OutputAsPdf(_xls, ThePart, templatecode, OutputRange)
                        ElseIf reportInfo.OutputFormat.Equals("X") Then
                            OutputAsExcel(_xls, ThePart, templatecode, OutputRange)
                        ElseIf reportInfo.OutputFormat.Equals("W") Then
                            SaveAsWord(_xls, ThePart, templatecode)
                        Else
                            OutputToScreen(_xls, ThePart, templatecode, OutputRange)
                        End If
                    Else
                        OutputToScreen(_xls, ThePart, templatecode, OutputRange)
                    End If
                Case "Excel", "ExcelF"
                    Dim ThePart = ctr.GetParent(Of cmdUIPart)
                    OutputAsExcel(_xls, ThePart, templatecode, OutputRange)
                Case "SaveAsPdf", "Pdf"
                    Dim ThePart = ctr.GetParent(Of cmdUIPart)
                    OutputAsPdf(_xls, ThePart, templatecode, OutputRange)
            End Select
        Catch ex As Exception
            ' The exception is logged first and then shown through the part when one encloses ctr;
            ' with no part it is only logged.
            TextLogger.Log(ex)
            Dim part As cmdUIPart = ctr.GetParent(Of cmdUIPart)
            If part IsNot Nothing Then
                part.Alert(CreateVelvatixCmdArg(ex))
            End If
        End Try
    End Sub

    Private Sub OutputAsExcel(_xls As FlexCel.XlsAdapter.XlsFile, part As cmdUIPart, templatecode As String, OutputRange As String)
        If part IsNot Nothing Then
            ' The name passed to the repository joins template code and range with '#', e.g.
            ' "INV01#A1:F20".
            Dim fullpath = FlexcelRepository.GetReportFileNameWithTimeStamp($"{templatecode}#{OutputRange}", False)
            _xls.Save(fullpath)
            part.Process_Start(fullpath)
        End If
    End Sub

    Private Sub OutputAsPdf(_xls As FlexCel.XlsAdapter.XlsFile, part As cmdUIPart, templatecode As String, OutputRange As String)
        If part IsNot Nothing Then
            Dim fullpath = _xls.SaveAsPdf(templatecode, OutputRange)
            part.Process_Start(fullpath)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as OutputAsPdf: the screen preview is the PDF opened through the part.
    ''' </summary>
    Private Sub OutputToScreen(_xls As FlexCel.XlsAdapter.XlsFile, part As cmdUIPart, templatecode As String, OutputRange As String)
        If part IsNot Nothing Then
            Dim fullpath = _xls.SaveAsPdf(templatecode, OutputRange)
            part.Process_Start(fullpath)
        End If
    End Sub

    Private Sub SaveAsWord(_xls As FlexCel.XlsAdapter.XlsFile, part As cmdUIPart, template As String)
        ' With an empty template name no report is created.
        If String.IsNullOrEmpty(template) Then Exit Sub
        If part IsNot Nothing Then
            Dim dict As Dictionary(Of String, String)
            ' Dashboard parts supply their dashboard variables as the report dictionary; every
            ' other part supplies its own part dictionary.
            If TypeOf part Is Gadget.DDBUI Then
                Dim dui = CType(part, Gadget.DDBUI)
                dict = dui.MyDDB.GetDashboardVariables
            Else
                dict = part.GetPartDictionary
            End If
            Dim FinalReportName = RtfReporter.CreateReport(DataSetFactory.GetFakeDataset(), template, dict)
            ' The created report's name is handed to the user as a file alert on the part, not
            ' opened with Process_Start.
            part.Alert(velvatixCmdArgs.NewFileAlert(FinalReportName))
        End If
    End Sub
End Module

End Namespace
