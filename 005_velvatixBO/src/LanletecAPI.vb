Imports System.Reflection
Imports System.Text.RegularExpressions
Imports velvatix.Helper

''' <summary>
''' Runs the API links (lanletec://API/Type.Method?name=value&amp;...): the public shared method of
''' a business object type (named as BOFactory.GetBOType takes it), its parameters taken by name
''' from the link (a parameter of type velvatixCmdArgs gets the link itself). The method's result
''' becomes the link's output as text; an error becomes the output instead.
''' </summary>
Public NotInheritable Class LanletecAPI

    Private Sub New()
    End Sub

    Public Shared Sub CallAPI(ByVal args As velvatixCmdArgs)
        Try
            Dim name As String = Regex.Replace(args.ShortCut, "^API/?", String.Empty, RegexOptions.IgnoreCase).Trim("/"c)
            Dim dot As Integer = name.LastIndexOf("."c)
            Dim t = If(dot > 0, BOFactory.GetBOType(name.Substring(0, dot)), Nothing)
            If t Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("API {0} is unknown"), name)
            Dim values As New Dictionary(Of String, String)(args.GetNonEmptyDictionary(), StringComparer.OrdinalIgnoreCase)
            Dim method = t.GetMethods(BindingFlags.Public Or BindingFlags.Static).FirstOrDefault(
                Function(m) String.Equals(m.Name, name.Substring(dot + 1), StringComparison.OrdinalIgnoreCase) AndAlso
                            m.GetParameters().All(Function(p) p.ParameterType Is GetType(velvatixCmdArgs) OrElse p.IsOptional OrElse values.ContainsKey(p.Name)))
            If method Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("API {0} is unknown"), name)
            Dim arguments = method.GetParameters().Select(Function(p) ArgumentOf(p, values, args)).ToArray()
            Dim result As Object
            Try
                result = method.Invoke(Nothing, arguments)
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
            If result IsNot Nothing Then args.SetOutput(result.ToString())
        Catch ex As Exception
            TextLogger.Log(ex)
            args.SetOutput(ex)
        End Try
    End Sub

    Private Shared Function ArgumentOf(ByVal p As ParameterInfo, ByVal values As Dictionary(Of String, String), ByVal args As velvatixCmdArgs) As Object
        If p.ParameterType Is GetType(velvatixCmdArgs) Then Return args
        If Not values.ContainsKey(p.Name) Then Return p.DefaultValue
        Return Convert.ChangeType(values(p.Name), If(Nullable.GetUnderlyingType(p.ParameterType), p.ParameterType))
    End Function
End Class
