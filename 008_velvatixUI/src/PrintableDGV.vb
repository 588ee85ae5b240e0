' Extends the grid so it can render itself for printing as a plain bordered HTML table through the
' IPrintableControl interface. It writes one header row from the column header texts, then one row
' per grid row.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Web.UI

Public Class PrintableDGV
    Inherits DataGridView
    Implements IPrintableControl

    ''' <summary>
    ''' Returns the DataTable's TableName when bound to a DataTable, otherwise the runtime type name
    ''' of the data source, or "DataGrid" when nothing is bound.
    ''' </summary>
    Private Function TableName() As String
        If (Not (DataSource Is Nothing)) Then
            If TypeOf DataSource Is DataTable Then
                Return CType(DataSource, DataTable).TableName
            Else
                Return DataSource.GetType.ToString
            End If
        Else
            Return "DataGrid"
        End If
    End Function

    Private Sub Print(ByVal objHtmlWriter As System.Web.UI.HtmlTextWriter) Implements Gizmox.WebGUI.Common.Interfaces.IPrintableControl.Print

        '
        ' This code is responsible to create the html that will be sent to the client browser for the control rendering.
        '
        objHtmlWriter.WriteBeginTag("TABLE")
        objHtmlWriter.WriteAttribute("border", "1")
        objHtmlWriter.WriteAttribute("cellpadding", "0")
        objHtmlWriter.WriteAttribute("cellspacing", "0")
        ' WriteBeginTag leaves the tag open for attributes, so the closing bracket is written by
        ' hand after them.
        objHtmlWriter.Write(">")

        objHtmlWriter.WriteFullBeginTag("TR")
        For Each col As DataGridViewColumn In Columns
            objHtmlWriter.WriteFullBeginTag("TH")
            objHtmlWriter.Write(System.Web.HttpUtility.HtmlEncode(col.HeaderText))
            objHtmlWriter.WriteEndTag("TH")
        Next
        objHtmlWriter.WriteEndTag("TR")

        For Each row As DataGridViewRow In Rows
            objHtmlWriter.WriteFullBeginTag("TR")

            For Each cell As DataGridViewCell In row.Cells
                objHtmlWriter.WriteFullBeginTag("TD")
                ' A null value gives an empty cell. Otherwise the trimmed text goes through
                ' StrUtilities.Nz with "." and is HTML-encoded, as the headers are.
                If (Not (cell.Value) Is Nothing) Then
                    objHtmlWriter.Write(System.Web.HttpUtility.HtmlEncode(velvatix.Helper.StrUtilities.Nz(cell.Value.ToString.Trim, ".")))
                Else
                    objHtmlWriter.Write("")
                End If
                objHtmlWriter.WriteEndTag("TD")
            Next
            objHtmlWriter.WriteEndTag("TR")
        Next
        objHtmlWriter.WriteEndTag("TABLE")
    End Sub

End Class
