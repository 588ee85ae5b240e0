' Stand-in for CSLA .NET's ValidationRules: the rules a business object adds for its properties,
' run by CheckRules. A property's rules run in priority order; once one of them fails, rules of a
' priority above 0 are skipped. A failed rule leaves a BrokenRule with the description it set.
Namespace Csla.Validation
    Public Delegate Function RuleHandler(target As Object, e As RuleArgs) As Boolean

    Public Class ValidationRules
        Private Class RuleMethod
            Public Handler As RuleHandler
            Public Args As RuleArgs
            Public Priority As Integer
            Public Order As Integer

            Public ReadOnly Property RuleName As String
                Get
                    Return String.Format("rule://{0}/{1}", Handler.Method.Name, Args.PropertyName)
                End Get
            End Property
        End Class

        Private ReadOnly _target As Object
        Private ReadOnly _brokenRules As BrokenRulesCollection
        Private ReadOnly _rules As New Dictionary(Of String, List(Of RuleMethod))(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _dependants As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
        Private _count As Integer

        Friend Sub New(target As Object, brokenRules As BrokenRulesCollection)
            _target = target
            _brokenRules = brokenRules
        End Sub

        Public Sub AddRule(handler As RuleHandler, propertyName As String)
            AddRule(handler, New RuleArgs(propertyName), 0)
        End Sub

        Public Sub AddRule(handler As RuleHandler, propertyName As String, priority As Integer)
            AddRule(handler, New RuleArgs(propertyName), priority)
        End Sub

        Public Sub AddRule(handler As RuleHandler, args As RuleArgs)
            AddRule(handler, args, 0)
        End Sub

        Public Sub AddRule(handler As RuleHandler, args As RuleArgs, priority As Integer)
            Dim list As List(Of RuleMethod) = Nothing
            If Not _rules.TryGetValue(args.PropertyName, list) Then
                list = New List(Of RuleMethod)
                _rules.Add(args.PropertyName, list)
            End If
            _count += 1
            list.Add(New RuleMethod With {.Handler = handler, .Args = args, .Priority = priority, .Order = _count})
        End Sub

        ''' <summary>Checking either property checks the other one too when bidirectional.</summary>
        Public Sub AddDependantProperty(propertyName As String, dependantPropertyName As String, isBidirectional As Boolean)
            AddDependant(propertyName, dependantPropertyName)
            If isBidirectional Then AddDependant(dependantPropertyName, propertyName)
        End Sub

        Public Sub AddDependantProperty(propertyName As String, dependantPropertyName As String)
            AddDependantProperty(propertyName, dependantPropertyName, False)
        End Sub

        Private Sub AddDependant(propertyName As String, dependantPropertyName As String)
            Dim list As List(Of String) = Nothing
            If Not _dependants.TryGetValue(propertyName, list) Then
                list = New List(Of String)
                _dependants.Add(propertyName, list)
            End If
            list.Add(dependantPropertyName)
        End Sub

        Public Sub CheckRules()
            For Each propertyName In _rules.Keys.ToList()
                CheckProperty(propertyName)
            Next
        End Sub

        Public Sub CheckRules(propertyName As String)
            CheckProperty(propertyName)
            Dim list As List(Of String) = Nothing
            If _dependants.TryGetValue(propertyName, list) Then
                For Each dependant In list
                    CheckProperty(dependant)
                Next
            End If
        End Sub

        Private Sub CheckProperty(propertyName As String)
            Dim list As List(Of RuleMethod) = Nothing
            If Not _rules.TryGetValue(propertyName, list) Then Return
            Dim failed As Boolean
            For Each rule In list.OrderBy(Function(r) r.Priority).ThenBy(Function(r) r.Order)
                If failed AndAlso rule.Priority > 0 Then
                    _brokenRules.Remove(rule.RuleName)
                    Continue For
                End If
                rule.Args.Description = Nothing
                rule.Args.StopProcessing = False
                If rule.Handler.Invoke(_target, rule.Args) Then
                    _brokenRules.Remove(rule.RuleName)
                Else
                    _brokenRules.Add(rule.RuleName, rule.Args)
                    failed = True
                End If
                If rule.Args.StopProcessing Then Exit For
            Next
        End Sub
    End Class
End Namespace
