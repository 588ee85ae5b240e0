' Stand-in for TMS FlexCel's ASP.NET viewer (FlexCel.AspNet; not a public package): a web
' control that writes the workbook of its HtmlExport into the page as HTML, with the settings
' the project's FlexCelViewer reads and writes by name. Pictures are not exported, so the image
' settings are only kept.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports FlexCel.Render

Namespace FlexCel.AspNet

    Public Enum TImageExportMode
        TemporaryFiles
        CustomStorage
    End Enum

    Public Class FlexCelAspExport
        Inherits FlexCelHtmlExport
    End Class

    Public Class FlexCelAspViewer
        Inherits WebControl

        Public ReadOnly Property HtmlExport As New FlexCelAspExport()
        Public Property SheetExport As THtmlSheetExport
        Public Property SheetSeparator As String = String.Empty
        Public Property RelativeImagePath As String = String.Empty
        Public Property ImageExportMode As TImageExportMode
        Public Property ImageTimeout As Integer
        Public Property MaxTemporaryImages As Integer
        Public Property ImageHandlerName As String = String.Empty
        Public Property ImageParameterName As String = String.Empty

        Public Event ImageLink As ImageLinkEventHandler
        Public Event SaveImage As SaveImageEventHandler

        ''' <summary>The active sheet, or every visible sheet with SheetSeparator between them.</summary>
        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            If HtmlExport.Workbook IsNot Nothing Then writer.Write(HtmlExport.ToHtml(SheetExport, SheetSeparator, False))
        End Sub
    End Class

End Namespace
