Imports System.IO
Imports System.Xml
Imports System.Data


''' <summary>
'''  Method to create file to be stored on user laptop
''' </summary>
''' <remarks></remarks>
Public Class XMLWriter

    Private Const STR_Row As String = "row"
    Private Const STR_StartElement As String = "velvatixData"

    ''' <summary>
    ''' Create the export file from table
    ''' </summary>
    ''' <param name="table">table name</param>
    ''' <param name="Xfile">file name</param>
    ''' <param name="WriteEmptyColumns">property of XLFileConfig class</param>
    ''' <remarks></remarks>
    Public Shared Sub WriteTable2XMLFile(ByVal table As DataTable, ByVal Xfile As String, _
                                         Optional ByVal WriteEmptyColumns As Boolean = True)

        ' Both checks run before the file is opened, so bad input creates no file.
        If table Is Nothing Then
            Throw New Exception(SatResourceProxy.ResStr("NoExportingData"))
        ElseIf String.IsNullOrEmpty(Xfile) Then
            Throw New Exception(SatResourceProxy.ResStr("XfileNameIsEmpty"))
        End If

        ' Nothing as encoding writes UTF-8 and omits the encoding attribute.
        Dim xmlTextWriter As New XmlTextWriter(Xfile, Nothing)
        Try


        xmlTextWriter.Formatting = Formatting.Indented
        xmlTextWriter.WriteStartDocument(False)
        ' DOCTYPE is named after the table, while the root element is always velvatixData.
        xmlTextWriter.WriteDocType(table.TableName, Nothing, Nothing, Nothing)
        xmlTextWriter.WriteStartElement(STR_StartElement)

        ' One row element per DataRow, columns as attributes, e.g. <row Id="1" Name="A" />.
        For Each Row As DataRow In table.Rows
            xmlTextWriter.WriteStartElement(STR_Row, Nothing)

            For columnNumber As Integer = 0 To table.Columns.Count - 1
                If WriteEmptyColumns Then
                    ' DBNull gives an empty string here, so it becomes an empty attribute.
                    xmlTextWriter.WriteAttributeString(table.Columns(columnNumber).ColumnName, Row(columnNumber).ToString())
                ElseIf Not String.IsNullOrEmpty(Row(columnNumber).ToString()) Then
                    ' Only non-empty values are written, so DBNull never is.
                    xmlTextWriter.WriteAttributeString(table.Columns(columnNumber).ColumnName, Row(columnNumber).ToString())
                End If
            Next

            xmlTextWriter.WriteEndElement()
        Next

        xmlTextWriter.WriteEndElement()
        xmlTextWriter.Flush()
        Finally
            xmlTextWriter.Close()
        End Try
    End Sub


End Class
