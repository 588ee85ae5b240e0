' Extension helpers for controls that sit inside gadget and part containers. MyGadget and
' AlertError climb the Parent chain to find the enclosing UIGadget or UIPart, and AlertError falls
' back to a ConfirmDialog when no part is found. Points and sizes are read back from XML
' attributes. OutputXls takes a FlexCel workbook and, based on a target string, prints it or
' writes it as a PDF, Excel or Word file, which the private helpers then pass to the enclosing
' cmdUIPart's Process_Start.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.UI.Gadget
Imports Gizmox.WebGUI.Forms
Imports FlexCel.Render
Imports FlexCel.XlsAdapter
Imports FlexCel.Core
Imports System.Drawing.Printing
Imports System.Xml.Linq

Namespace Extensions
    Public Module ControlExtensions


        ''' <summary>
        ''' Returns the control itself if it is a UIGadget, otherwise the nearest UIGadget ancestor,
        ''' climbing one parent per recursive call. It returns Nothing when the top of the chain has
        ''' no gadget. Ctrl must not be Nothing, because its Parent is read.
        ''' </summary>
        <Runtime.CompilerServices.Extension()> _
        Public Function MyGadget(ByVal Ctrl As Control) As UIGadget
            If TypeOf Ctrl Is UIGadget Then
                Return TryCast(Ctrl, UIGadget)
            ElseIf Ctrl.Parent Is Nothing Then
                Return Nothing
            ElseIf TypeOf (Ctrl.Parent) Is UIGadget Then
                Return CType(Ctrl.Parent, UIGadget)
            Else
                Return MyGadget(Ctrl.Parent)
            End If
        End Function

        <Runtime.CompilerServices.Extension()> _
        Public Sub AlertError(ByVal Ctrl As Control, ByVal ex As Exception)
            ' The exception goes to the enclosing UIPart when one is found, and the method returns
            ' early so that no dialog is also shown.
            Dim parentPart As UIPart = velvatix.UI.ControlExtensions.GetParent(Of UIPart)(Ctrl)

            If (parentPart IsNot Nothing) Then
                parentPart.SendMsg(ex)
                Return
            End If

            ConfirmDialog.ShowError(ex)
        End Sub

        <Runtime.CompilerServices.Extension()> _
        Public Sub AlertError(ByVal Ctrl As Control, ByVal FormatString As String, ByVal ParamArray params() As Object)
            Dim apart = velvatix.UI.ControlExtensions.GetParent(Of UIPart)(Ctrl)
            If Not (apart Is Nothing) Then
                apart.SendMsg(FormatString, params)
                Return
            End If
            ' Without an enclosing part, the same format string and arguments are shown in a
            ' ConfirmDialog.
            ConfirmDialog.Confirm(FormatString, params)
        End Sub
    End Module

    Public Module DrawingTypeExtensions
        <Runtime.CompilerServices.Extension()> _
        Public Function RestorePointFromXML(ByVal pPoint As XElement) As Point
            ' For a structure, returning Nothing gives the default Point (0, 0).
            If pPoint Is Nothing Then Return Nothing

            ' Coordinates are read from the first child node, not from the element passed in. For
            ' example, a parent wrapping <pt X="3" Y="4"/> gives (3, 4). DNz is called with 0 as
            ' the fallback value.
            pPoint = pPoint.FirstNode()
            Dim rePoint As Point = Nothing
            With rePoint
                .X = DNz(pPoint.@X, 0)
                .Y = DNz(pPoint.@Y, 0)
            End With
            Return rePoint
        End Function
        <Runtime.CompilerServices.Extension()> _
        Public Function RestoreSizeFromString(ByVal psize As String) As Size

            ' A null or empty string gives the default Size (0, 0).
            If String.IsNullOrEmpty(psize) Then Return Nothing
            Try
                Dim reSize As Size
                ' The string must be a single XML element with lowercase width and height
                ' attributes. For example, <s width="200" height="80"/> gives 200 by 80.
                Dim xele As XElement = XElement.Parse(psize)
                With reSize
                    .Width = DNz(xele.@width, 0)
                    .Height = DNz(xele.@height, 0)
                End With

                Return reSize
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Module


    Public Module ExcelExtensions
        ''' <summary>
        ''' OutputRange is for Selected Output
        ''' </summary>
        ''' <param name="_xls"></param>
        ''' <param name="ctr"></param>
        ''' <param name="templatecode">templatecode is equal to ReportCode</param>
        ''' <param name="OutputRange"></param>
        ''' <param name="target"></param>
        ''' <remarks></remarks>
        <Runtime.CompilerServices.Extension()> _
        Public Sub OutputXls(ByVal _xls As XlsFile, ByVal ctr As Control, ByVal templatecode As String, ByVal OutputRange As String, ByVal target As String)
            If (_xls Is Nothing) Then Exit Sub
            OutputRange = Nz(OutputRange, String.Empty)
            templatecode = Nz(templatecode, _xls.ActiveFileName.ShortFileName(True))
            Try
                ' Targets are matched exactly and are case-sensitive. An unrecognised target
                ' produces no output.
                Select Case target
                Case "Print"
                    ' Printing needs no enclosing part. The workbook goes to the printer through
                    ' FlexCelPrintDocument.
                    Dim pd As New FlexCelPrintDocument()

                    pd.Workbook = _xls
                    pd.Print()
                Case "Preview"
                    Dim currPart As cmdUIPart = ctr.GetParent(Of cmdUIPart)()
                    OutputToScreen(_xls, currPart, templatecode, OutputRange)
                ' The format comes from the RDInfo registered under templatecode: "P" gives PDF,
                ' "X" gives Excel, "W" gives a Word report, and any other value or a missing entry
                ' goes to the screen path.
                Case "Report"
                    If (ctr Is Nothing) Then Exit Sub
                    Dim part As cmdUIPart = ctr.GetParent(Of cmdUIPart)()
                    Dim ar As RDInfo = Nothing
                    If RDInfoList.ContainsCode(templatecode, ar) Then
                        If ar.OutputFormat.Equals("P") Then
                            OutputAsPdf(_xls, part, templatecode, OutputRange)
                        ElseIf ar.OutputFormat.Equals("X") Then
                            OutputAsExcel(_xls, part, templatecode, OutputRange)
                        ElseIf ar.OutputFormat.Equals("W") Then
                            SaveAsWord(_xls, part, templatecode)
                        Else
                            OutputToScreen(_xls, part, templatecode, OutputRange)
                        End If
                    Else
                        OutputToScreen(_xls, part, templatecode, OutputRange)
                    End If
                Case "Excel", "ExcelF"
                    Dim apart = ctr.GetParent(Of cmdUIPart)()

                    OutputAsExcel(_xls, apart, templatecode, OutputRange)
                Case "SaveAsPdf", "Pdf"
                    Dim apart = ctr.GetParent(Of cmdUIPart)()

                    OutputAsPdf(_xls, apart, templatecode, OutputRange)
                End Select
            Catch ex As Exception
                TextLogger.Log(ex)
                Dim apart = ctr.GetParent(Of cmdUIPart)()
                If (Not apart Is Nothing) Then
                    apart.Alert(ex.CreateVelvatixCmdArg)
                End If
            End Try
        End Sub

        Private Sub OutputAsExcel(ByVal _xls As XlsFile, ByVal part As cmdUIPart, templatecode As String, OutputRange As String)
            If ((Not part Is Nothing) AndAlso Not (_xls Is Nothing)) Then
                ' The file name joins templatecode and OutputRange with '#', for example
                ' "INV01#A1:F20". The repository then adds a timestamp.
                Dim filename As String = FlexcelRepository.GetReportFileNameWithTimeStamp(String.Format("{0}#{1}", templatecode, OutputRange), False)

                _xls.Save(filename)
                part.Process_Start(filename)
            End If
        End Sub

        Private Sub OutputAsPdf(ByVal _xls As XlsFile, ByVal part As cmdUIPart, templatecode As String, OutputRange As String)
            If (Not part Is Nothing) Then
                Dim filename As String = (_xls.SaveAsPdf(templatecode, OutputRange))

                part.Process_Start(filename)
            End If
        End Sub
        ''' <summary>
        ''' Writes a PDF through SaveAsPdf and opens it through the part, exactly as OutputAsPdf
        ''' does.
        ''' </summary>
        Private Sub OutputToScreen(ByVal _xls As XlsFile, ByVal part As cmdUIPart, ByVal templatecode As String, ByVal OutputRange As String)
            If (Not part Is Nothing) Then
                Dim filename As String = _xls.SaveAsPdf(templatecode, OutputRange)

                part.Process_Start(filename)
            End If
        End Sub
        Private Sub SaveAsWord(ByVal _xls As XlsFile, ByVal part As cmdUIPart, ByVal template As String)
            If String.IsNullOrEmpty(template) Then Exit Sub
            Dim dic As Dictionary(Of String, String)
            If Not (part Is Nothing) Then
                ' Dashboard parts supply their dashboard variables, and all other parts supply
                ' their part dictionary.
                If TypeOf (part) Is velvatix.UI.Gadget.DDBUI Then
                    dic = CType(part, velvatix.UI.Gadget.DDBUI).MyDDB.GetDashboardVariables
                Else
                    dic = part.GetPartDictionary
                End If
                ' The RTF report is built from the template, the chosen variables and the dataset
                ' returned by DataSetFactory.GetFakeDataset.
                Dim _fileName As String = velvatix.BO.RtfReporter.CreateReport(DataSetFactory.GetFakeDataset(), template, dic)
                part.Process_Start(_fileName)
            End If
        End Sub

    End Module


End Namespace
