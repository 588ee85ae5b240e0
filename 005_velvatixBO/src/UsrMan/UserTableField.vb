Namespace Global.velvatix.UsrMan
''' <summary>
''' One field of a user table (TM.UTDInfo.GetMyFields, GetField): its id, caption, type, the lookup
''' that selects its values, whether it is part of the key, and whether the entry screen may
''' change it.
''' </summary>
<Serializable()> _
Public Class UserTableField
    Public _fieldId As String = String.Empty
    Public _caption As String = String.Empty
    Public _fieldType As String = String.Empty
    Public _lookup As String = String.Empty
    Public IsPK As Boolean
    Public IsReadonly As Boolean
End Class
End Namespace
