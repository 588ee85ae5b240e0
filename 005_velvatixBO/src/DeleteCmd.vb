Imports velvatix.Helper

''' <summary>
''' The delete command of the command engine and of lanletec:// links: deletes the stored object
''' of a type by its ID (parameter id, else its key properties by name).
''' </summary>
Public NotInheritable Class DeleteCmd

    Private Sub New()
    End Sub

    ''' <summary>delete?type=X&amp;id=.. (or the keys of X by name).</summary>
    Public Shared Sub Delete(ByVal args As velvatixCmdArgs)
        Delete(args.GetValueByKey("type", String.Empty), args.GetNonEmptyDictionary())
    End Sub

    ''' <summary>Deletes the object of type context that the parameters name.</summary>
    Public Shared Sub Delete(ByVal context As String, ByVal parameters As Dictionary(Of String, String))
        Dim t = BOFactory.GetBOType(context)
        If t Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Data type {0} is unknown"), context)
        Dim byName As New Dictionary(Of String, String)(parameters, StringComparer.OrdinalIgnoreCase)
        Dim id As String = If(byName.ContainsKey("id"), byName("id"), BOFactory.IdOf(t, byName))
        Dim obj = BOFactory.FetchBO(t, id)
        If obj Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} does not exist"), t.Name, id)
        CType(obj, Csla.Core.BusinessBase).Delete()
        BOFactory.SaveBO(obj)
    End Sub
End Class
