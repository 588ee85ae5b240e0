Imports System.Reflection

Namespace PCM

''' <summary>
''' Keeps a project-cost settings object (Labels, CMBD) of the current entity as one entry of its PCM
''' repository (velvatix_RFMSC): each text property as an attribute of the entry's XML.
''' </summary>
Friend Module PCMSettings

    Private Function Repository() As RFMSCRepository
        Return New RFMSCRepository("PCM")
    End Function

    Private Function TextProperties(ByVal target As Object) As IEnumerable(Of PropertyInfo)
        Return target.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(
            Function(p) p.PropertyType Is GetType(String) AndAlso p.CanRead AndAlso p.CanWrite)
    End Function

    Public Function Exists(ByVal key As String) As Boolean
        Return Repository.DataExists(key)
    End Function

    ''' <summary>Sets the properties from the stored entry; False when there is none.</summary>
    Public Function Load(ByVal target As Object, ByVal key As String) As Boolean
        If Not Exists(key) Then Return False
        Dim stored As XElement = XElement.Parse(Repository.LoadFromRepository(key))
        For Each p As PropertyInfo In TextProperties(target)
            Dim value As XAttribute = stored.Attribute(p.Name)
            If value IsNot Nothing Then p.SetValue(target, value.Value, Nothing)
        Next
        Return True
    End Function

    Public Sub Store(ByVal target As Object, ByVal key As String)
        Dim entry As New XElement(key, From p In TextProperties(target) Select New XAttribute(p.Name, If(p.GetValue(target, Nothing), String.Empty)))
        Repository.SaveToRepository(key, entry.ToString)
    End Sub

End Module

End Namespace
