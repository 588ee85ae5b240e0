' Reads a per-type field layout from an XML resource and uses it to cut fixed-width fields out of
' packed strings and to write them back in. ClassSchema(Of T) loads its list once, in its shared
' constructor. It derives a schema code from T, and SchemaProvider.GetSchemaByCode turns that code
' into a resource lookup and parses the XML. Fetch then makes a ClassField from each "field"
' element. FieldStart, FieldLen and FieldType look a field up by id and throw when it is absent,
' and GetSubData and SetSubData use the first two to read and write a field's slice. Each closed
' type, such as ClassSchema(Of ICON), keeps its own list.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Linq
Imports System.Text
Imports velvatix.Helper
Imports System.Xml.Linq

Imports System

Namespace BusinessRules

    <Serializable()> _
    Public Class ClassSchema(Of T)

        ' Static List od Fields is holdend in the memory for better performance 
        Public Shared _fieldList As ReadOnlyCollection(Of ClassField)
        Private Shared _resourceCode As String = String.Empty

        ''' <summary>
        ''' _resourceCode must be set before Fetch runs, because Fetch reads it. A failure is logged
        ''' and leaves an empty list, so the type still loads and later lookups fail with the "does
        ''' not contain required field" exception.
        ''' </summary>
        Shared Sub New()
            Try
                _resourceCode = GetType(T).ToClassSchemaName
                _fieldList = Fetch()
            Catch ex As Exception
                TextLogger.Log(ex)
                _fieldList = New ReadOnlyCollection(Of ClassField)(New List(Of ClassField))
            End Try
        End Sub

        ''' <summary>
        ''' Returns the field's 1-based start position, the convention GetSubData relies on.
        ''' </summary>
        Public Shared Function FieldStart(ByVal FieldId As String) As Integer
            Dim _retField As ClassField = Nothing
            If Not ContainsField(FieldId, _retField) Then
                Throw New Exception(String.Format("Schema {0} does not contain required field {1}", _resourceCode, FieldId))
            End If
            Return _retField.Start
        End Function

        Public Shared Function FieldLen(ByVal Field As String) As Integer
            Dim _retField As ClassField = Nothing
            If Not ContainsField(Field, _retField) Then
                Throw New Exception(String.Format("Schema {0} does not contain required field {1}", _resourceCode, Field))
            End If
            Return _retField.Len
        End Function
        Public Shared Function FieldType(ByVal Field As String) As String

            Dim _retField As ClassField = Nothing
            If Not ContainsField(Field, _retField) Then
                Throw New Exception(String.Format("Schema {0} does not contain required field {1}", _resourceCode, Field))
            End If
            Return _retField.FType
        End Function
        ''' <summary>
        ''' Slices a field out of a fixed-width string and tolerates data that ends early. Example:
        ''' start 3 and length 5 on "ABCDEFG" give Substring(2, Min(5, 5)) = "CDEFG". On "ABCD" the
        ''' length shrinks to Min(5, 2) and gives "CD". On "AB" the start lies past the end, so the
        ''' result is empty.
        ''' </summary>
        Public Shared Function GetSubData(ByVal fieldId As String, ByVal _data As String) As String

            Dim _start As Integer = FieldStart(fieldId)
            Dim _len As Integer = FieldLen(fieldId)

            If _data.Length < _start Then
                Return String.Empty
            Else
                Return _data.Substring(_start - 1, System.Math.Min(_len, _data.Length - _start + 1))
            End If
        End Function

        ''' <summary>
        ''' _data is ByRef, so the caller sees whatever Fill leaves in it. Callers start from an
        ''' empty string and call this once per field to build a packed record.
        ''' </summary>
        Public Shared Sub SetSubData(ByVal fieldId As String, ByVal subdata As String, ByRef _data As String)

            Dim _start As Integer = FieldStart(fieldId)
            Dim _len As Integer = FieldLen(fieldId)

            Fill(_data, FieldStart(fieldId), FieldLen(fieldId), subdata, " "c)

        End Sub

        ''' <summary>
        ''' Matching ignores letter case and surrounding spaces on both sides. If ids repeat, the
        ''' first field in schema order wins.
        ''' </summary>
        Private Shared Function ContainsField(ByVal id As String, Optional ByRef RetField As ClassField = Nothing) As Boolean
            For Each _f As ClassField In _fieldList
                If _f.FieldID.ToUpper.Trim = id.ToUpper.Trim Then
                    RetField = _f
                    Return True
                End If
            Next
            Return False
        End Function

        Private Shared Function Fetch() As ReadOnlyCollection(Of ClassField)

            Dim _list As New List(Of ClassField)
            Dim _of As IEnumerable(Of ClassField)
            Dim _schema As XElement = SchemaProvider.GetSchemaByCode(_resourceCode)

            ' Descendants finds "field" elements at any depth, in document order, and that order
            ' becomes the order of _fieldList.
            _of = From _field In _schema.Descendants("field") Select New ClassField(_field)
            _list = _of.ToList

            Return New ReadOnlyCollection(Of ClassField)(_list)

        End Function

    End Class

    Public Class SchemaProvider

        ' search XML data in Resource with key schemaCode  
        Friend Shared Function GetSchemaByCode(ByVal schemaCode As String) As XElement
            ' The code is trimmed and upper-cased, then dots become underscores to form the
            ' resource key, so "A.B" is looked up as "A_B". IgnoreCase makes the lookup ignore
            ' letter case.
            schemaCode = Nz(schemaCode, String.Empty).Trim.ToUpper()
            Dim _dataSchema As XElement = Nothing
            Try
                ' find schema definition ( in Resources ) based on schemaCode 

                ' Meglio fare la conversione schemaCode --> Nome File qui e non nel chiamante.
                My.Resources.Resources.ResourceManager.IgnoreCase = True
                Dim xmlSchema As String = My.Resources.Resources.ResourceManager.GetString(schemaCode.Replace(".", "_"))
                ' A missing resource leaves xmlSchema as Nothing, and Parse then throws, as it
                ' does for malformed XML. Both cases land in the Catch.
                _dataSchema = XElement.Parse(xmlSchema)
                Return _dataSchema

            Catch ex As Exception
                ' problem parsing XML data or key not found in resources
                TextLogger.Log("Reading Schema Definition {0} failed", schemaCode)
                TextLogger.Log(ex)
                GoTo EmptySchema
            End Try

' Fallback schema: an element named "Empty" with empty text and no "field" children, so Fetch
' yields an empty list instead of failing.
EmptySchema:
            Dim _data As New XElement("Empty")
            _data.Add("")
            Return _data

        End Function

    End Class

End Namespace
