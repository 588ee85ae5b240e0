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
