''' <summary>
''' The HTML box the program's viewers place on their forms (HtmlViewer, the HTML and Excel
''' gadgets, the print preview): Visual WebGUI's HtmlBox as it is.
''' </summary>
Public Class SHtmlBox
    Inherits Gizmox.WebGUI.Forms.HtmlBox
End Class
