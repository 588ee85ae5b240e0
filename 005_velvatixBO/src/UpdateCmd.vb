Imports System.Reflection
Imports velvatix.Helper

''' <summary>
''' The update commands of the command engine and of lanletec:// links: a property of an object
''' set from text, objects amended and saved, and insertupdate?type=X&amp;Key=..&amp;Property=..
''' storing an object of type X.
''' </summary>
Public NotInheritable Class UpdateCmd

    Private Sub New()
    End Sub

    ''' <summary>Sets the property (its name in any letter case) from text; an unknown property is an error.</summary>
    Public Shared Sub UpdateObj(ByVal obj As Object, ByVal propertyName As String, ByVal value As String)
        Dim p = obj.GetType().GetProperty(propertyName.Trim(), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If p Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} has no property {1}"), obj.GetType.ToString, propertyName)
        Csla.Data.DataMapper.SetPropertyValue(obj, p.Name, value)
    End Sub

    ''' <summary>Sets the property of each object and saves it; the list then holds the saved objects.</summary>
    Public Shared Sub Update(ByVal sources As List(Of Object), ByVal propertyName As String, ByVal value As String)
        For i As Integer = 0 To sources.Count - 1
            UpdateObj(sources(i), propertyName, value)
            sources(i) = BOFactory.SaveBO(sources(i))
        Next
    End Sub

    ''' <summary>
    ''' Stores the object the link's parameters describe: fetched by its key, else new, its
    ''' properties set. False when it fails, the reason as the link's output.
    ''' </summary>
    Public Shared Function InsertUpdate(ByVal args As velvatixCmdArgs) As Boolean
        Try
            Dim values = args.GetNonEmptyDictionary()
            Dim t = BOFactory.GetBOType(args.GetValueByKey("type", String.Empty))
            If t Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Data type {0} is unknown"), args.GetValueByKey("type", String.Empty))
            Dim id As String = BOFactory.IdOf(t, values)
            Dim obj = If(BOFactory.FetchBO(t, id), BOFactory.NewBO(t, id))
            BOFactory.ApplyPreset(obj, values)
            BOFactory.SaveBO(obj)
            Return True
        Catch ex As Exception
            TextLogger.Log(ex)
            args.SetOutput(ex.Message)
            Return False
        End Try
    End Function
End Class
