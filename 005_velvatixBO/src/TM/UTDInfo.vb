Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace TM

''' <summary>
''' A user table definition as its entries are read and written: each entry keeps its key fields in
''' one text (Keys) and its other fields in another (Data), each field at its place (start, from
''' 1, and len).
''' </summary>
<Serializable()> _
Public Class UTDInfo
    Inherits ReadOnlyBase(Of UTDInfo)
    Implements IInfo

    Private _utdCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _utdSchema As String = String.Empty
    Private _importQdId As String = String.Empty
    Private _allowInsert As Boolean
    Private _allowDelete As Boolean
    Private _dAG As String = String.Empty

    Public ReadOnly Property UtdCode() As String
        Get
            Return _utdCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property UtdSchema() As String
        Get
            Return _utdSchema
        End Get
    End Property

    Public ReadOnly Property ImportQdId() As String
        Get
            Return _importQdId
        End Get
    End Property

    Public ReadOnly Property AllowInsert() As Boolean
        Get
            Return _allowInsert
        End Get
    End Property

    Public ReadOnly Property AllowDelete() As Boolean
        Get
            Return _allowDelete
        End Get
    End Property

    Public ReadOnly Property DAG() As String
        Get
            Return _dAG
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _utdCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        UTDInfoList.InvalidateCache()
    End Sub

#End Region

    Private Function FieldElements() As List(Of XElement)
        If _utdSchema.Trim.Length = 0 Then Return New List(Of XElement)
        Return XElement.Parse(_utdSchema).Elements("field").ToList
    End Function

    Private Function FieldElement(ByVal pFieldId As String) As XElement
        Dim field As XElement = FieldElements().FirstOrDefault(Function(f) String.Equals(f.@fieldId, pFieldId, StringComparison.OrdinalIgnoreCase))
        If field Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Field {0} is not in user table {1}"), pFieldId, _utdCode)
        Return field
    End Function

    ''' <summary>The fields of the table, in schema order.</summary>
    Public Function GetMyFields() As List(Of UserTableField)
        Return (From f In FieldElements() Select New UserTableField With {._fieldId = f.@fieldId, ._caption = If(f.@caption, String.Empty),
                ._fieldType = If(f.@fieldType, String.Empty), ._lookup = If(f.@lookup, String.Empty), .IsPK = f.@IsPK = "Y",
                .IsReadonly = f.@readonly = "Y"}).ToList
    End Function

    Public Function GetField(ByVal pFieldId As String) As UserTableField
        Return GetMyFields().FirstOrDefault(Function(f) String.Equals(f._fieldId, pFieldId, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The Keys text of a row: its key fields, each at its place.</summary>
    Public Function GetKeys(ByVal pRow As DataRow) As String
        Return Compose(FieldElements().Where(Function(f) f.@IsPK = "Y"), pRow)
    End Function

    ''' <summary>The Data text of a row: its other fields, each at its place.</summary>
    Friend Function DataText(ByVal pRow As DataRow) As String
        Return Compose(FieldElements().Where(Function(f) f.@IsPK <> "Y"), pRow)
    End Function

    Private Shared Function Compose(ByVal pFields As IEnumerable(Of XElement), ByVal pRow As DataRow) As String
        Dim text As String = String.Empty
        For Each field As XElement In pFields
            text = Place(text, field, If(pRow.Table.Columns.Contains(field.@fieldId), Convert.ToString(pRow(field.@fieldId)), String.Empty))
        Next
        Return text.TrimEnd
    End Function

    ''' <summary>Puts pValue into pData at the place of the field (a non-key field).</summary>
    Public Sub SetSubData(ByVal pFieldId As String, ByVal pValue As String, ByRef pData As String)
        pData = Place(If(pData, String.Empty), FieldElement(pFieldId), pValue).TrimEnd
    End Sub

    ''' <summary>
    ''' The text with the value at the field's place; a value longer than the field, or that does not
    ''' match its validationRegex, is refused.
    ''' </summary>
    Private Shared Function Place(ByVal pText As String, ByVal pField As XElement, ByVal pValue As String) As String
        Dim start As Integer = CInt(pField.@start) - 1, length As Integer = CInt(pField.@len)
        Dim value As String = If(pValue, String.Empty).Trim
        If value.Length > length Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} '{1}' is longer than {2} characters"), pField.@fieldId, value, length)
        End If
        Dim pattern As String = If(pField.@validationRegex, String.Empty)
        If pattern.Length > 0 AndAlso Not Text.RegularExpressions.Regex.IsMatch(value, pattern) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} '{1}' does not match {2}"), pField.@fieldId, value, pattern)
        End If
        Dim padded As String = pText.PadRight(start + length)
        Return padded.Substring(0, start) & value.PadRight(length) & padded.Substring(start + length)
    End Function

    ''' <summary>Sets the row's fields from an entry's Keys and Data texts.</summary>
    Friend Sub FillRow(ByVal pRow As DataRow, ByVal pKeys As String, ByVal pData As String)
        For Each field As XElement In FieldElements()
            Dim text As String = If(field.@IsPK = "Y", pKeys, pData)
            Dim start As Integer = CInt(field.@start) - 1, length As Integer = CInt(field.@len)
            pRow(field.@fieldId) = If(text.Length <= start, String.Empty, text.Substring(start, Math.Min(length, text.Length - start)).Trim)
        Next
    End Sub

    ''' <summary>The query schema's fields: each field of the table, named by itself, typed by its field type.</summary>
    Public Function MySchemaText(ByVal pSchemaId As String) As String
        Dim fields As New SQLBuilder.QDAFields
        For Each field As UserTableField In GetMyFields()
            Dim type As String = If(field._fieldType.MatchesRegExp("^N", True), "N", If(field._fieldType.MatchesRegExp("DATE|SD", True), "Date", "uni"))
            fields.Add(New SQLBuilder.QDAField(pSchemaId) With {.Node = field._fieldId, .Name = field._fieldId, .Type = type})
        Next
        Return fields.BuildXML.ToString
    End Function

    ''' <summary>
    ''' The query schema's source: the entries of the table in the current entity, each field cut
    ''' from its place in the entry's Keys or Data.
    ''' </summary>
    Public Function MySourceText(ByVal pSchemaId As String) As String
        Dim columns = From f In FieldElements() Select String.Format("RTRIM(SUBSTRING({0}, {1}, {2})) AS {3}",
                                                                     If(f.@IsPK = "Y", "ENTRY_KEYS", "DATA"), CInt(f.@start), CInt(f.@len), f.@fieldId)
        Dim lookup As String = String.Format("SELECT {0} FROM velvatix_UTE WHERE DTB = @DTB AND UTD_CODE = '{1}'", String.Join(", ", columns), _utdCode.Replace("'", "''"))
        Return New SQLBuilder.QDASources From {New SQLBuilder.QDASource With {.FromCode = pSchemaId, .Lookup = lookup}}.BuildXML.ToString
    End Function

    ''' <summary>The rows of the table's import query; Nothing when it names none.</summary>
    Public Function GetExternalDataTable() As DataTable
        If _importQdId.Length = 0 Then Return Nothing
        Return SQLBuilder.QD.GetQD(_importQdId).Extract(String.Empty, _utdCode)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _utdCode
    End Function

    Friend Shared Function GetUTDInfo(ByVal dr As SafeDataReader) As UTDInfo
        Return New UTDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyUTDInfo(ByVal pUtdCode As String) As UTDInfo
        Dim item As New UTDInfo
        item._utdCode = pUtdCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _utdCode = dr.GetString("UTD_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _utdSchema = dr.GetString("UTD_SCHEMA").TrimEnd()
        _importQdId = dr.GetString("IMPORT_QD_ID").TrimEnd()
        _allowInsert = dr.GetString("ALLOW_INSERT").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        _allowDelete = dr.GetString("ALLOW_DELETE").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        _dAG = dr.GetString("DAG").TrimEnd()
    End Sub

End Class

End Namespace
