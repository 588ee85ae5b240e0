' Stand-in for CSLA .NET's broken-rule list: one BrokenRule per rule that failed.
Imports System.Collections.ObjectModel

Namespace Csla.Validation
    <Serializable()>
    Public Class BrokenRule
        Private ReadOnly _ruleName As String
        Private ReadOnly _description As String
        Private ReadOnly _property As String
        Private ReadOnly _severity As RuleSeverity

        Public Sub New(ruleName As String, description As String, propertyName As String, severity As RuleSeverity)
            _ruleName = ruleName
            _description = description
            _property = propertyName
            _severity = severity
        End Sub

        Public ReadOnly Property RuleName As String
            Get
                Return _ruleName
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property [Property] As String
            Get
                Return _property
            End Get
        End Property

        Public ReadOnly Property Severity As RuleSeverity
            Get
                Return _severity
            End Get
        End Property
    End Class

    <Serializable()>
    Public Class BrokenRulesCollection
        Inherits Collection(Of BrokenRule)

        Public Overloads Function ToString(separator As String) As String
            Return String.Join(separator, Me.Select(Function(r) r.Description).ToArray())
        End Function

        Public Overloads Overrides Function ToString() As String
            Return ToString(Environment.NewLine)
        End Function

        Public Overloads Function ToString(severity As RuleSeverity) As String
            Return String.Join(Environment.NewLine, Me.Where(Function(r) r.Severity = severity).Select(Function(r) r.Description).ToArray())
        End Function

        Public ReadOnly Property ErrorCount As Integer
            Get
                Return Me.Where(Function(r) r.Severity = RuleSeverity.Error).Count()
            End Get
        End Property

        Public Function GetFirstBrokenRule(propertyName As String) As BrokenRule
            Return Me.FirstOrDefault(Function(r) r.Property = propertyName)
        End Function

        ''' <summary>Records a failed rule once, with the description and severity the rule set.</summary>
        Friend Overloads Sub Add(ruleName As String, args As RuleArgs)
            Remove(ruleName)
            Add(New BrokenRule(ruleName, args.Description, args.PropertyName, args.Severity))
        End Sub

        Friend Overloads Sub Remove(ruleName As String)
            For i = Count - 1 To 0 Step -1
                If Me(i).RuleName = ruleName Then RemoveAt(i)
            Next
        End Sub
    End Class

    <Serializable()>
    Public Class ValidationException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class
End Namespace
