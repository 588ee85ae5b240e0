Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports velvatix.Helper

Namespace HR
''' <summary>
''' The timesheet abbreviations (ABBR) of the current business entity: read once and cached, edited
''' as a whole (ClearDic, AddItem, SaveAbbreviation). They are kept as one velvatix_RFMSC row (table
''' code ABR), as XML in PSM_DATA.
''' </summary>
Public Module TSAbbreviation

    Private Const VELVATIX_TB As String = "ABR"
    Private Const KEY_FIELDS As String = "ABBR"
    Private _list As List(Of ABBR)
    Private _DTB As String = String.Empty

    ''' <summary>The abbreviations, in the order they were saved.</summary>
    Public Function GetAbbrList() As List(Of ABBR)
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = Load()
        End If
        Return _list
    End Function

    ''' <summary>The abbreviations by the timesheet line (TsGroup) their entries go to; the first one of a line wins.</summary>
    Public Function GetReverseABBRDic() As Dictionary(Of String, ABBR)
        Dim dic As New Dictionary(Of String, ABBR)
        For Each item As ABBR In GetAbbrList()
            If Not dic.ContainsKey(item.TsGroup) Then dic.Add(item.TsGroup, item)
        Next
        Return dic
    End Function

    ''' <summary>The abbreviation of a code (any case), or Nothing.</summary>
    Public Function GetAbbr(ByVal code As String) As ABBR
        Return GetAbbrList().FirstOrDefault(Function(item) item.Code.Equals(If(code, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Starts an edit of the whole set: the abbreviations are forgotten until AddItem gives them again.</summary>
    Public Sub ClearDic()
        _DTB = Context.velvatixContext.CurrentBECode
        _list = New List(Of ABBR)
    End Sub

    ''' <summary>Adds an abbreviation to the set; one without a code is left out, a code given again replaces the first.</summary>
    Public Sub AddItem(ByVal item As ABBR)
        If item Is Nothing OrElse String.IsNullOrEmpty(item.Code) Then Return
        Dim list As List(Of ABBR) = GetAbbrList()
        Dim existing As ABBR = GetAbbr(item.Code)
        If existing IsNot Nothing Then list.Remove(existing)
        list.Add(item)
    End Sub

    ''' <summary>Saves the set as it stands.</summary>
    Public Sub SaveAbbreviation()
        Dim data As New XElement("ABBR", From item In GetAbbrList()
                                         Select New XElement("Item", From p In GetType(ABBR).GetProperties()
                                                                     Select New XAttribute(p.Name, p.GetValue(item, Nothing))))
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                cm.Parameters.AddWithValue("@LOOKUP", String.Empty)
                cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
                cm.Parameters.AddWithValue("@PSM_DATA", data.ToString(SaveOptions.DisableFormatting))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Load() As List(Of ABBR)
        Dim result As New List(Of ABBR)
        Dim data As String = String.Empty
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PSM_DATA FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                data = Convert.ToString(cm.ExecuteScalar())
            End Using
        End Using
        If data.Length = 0 Then Return result
        For Each element As XElement In XElement.Parse(data).Elements("Item")
            Dim item As New ABBR
            For Each p In GetType(ABBR).GetProperties()
                Dim value As XAttribute = element.Attribute(p.Name)
                If value IsNot Nothing Then p.SetValue(item, Convert.ChangeType(value.Value, p.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
            Next
            result.Add(item)
        Next
        Return result
    End Function

End Module
End Namespace
