Namespace Global.velvatix.UsrMan
''' <summary>
''' One map field of a workbook template, as ExcelReader.GetMapFields reads them: the field of the
''' query it maps to.
''' </summary>
<Serializable()> _
Public Class FieldReader
    Public Property MapToField As String = String.Empty
End Class
End Namespace
