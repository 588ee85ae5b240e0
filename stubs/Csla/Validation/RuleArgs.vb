' Stand-in for CSLA .NET's RuleArgs: the arguments handed to a validation rule method.
Namespace Csla.Validation
    Public Class RuleArgs
        Private ReadOnly _propertyName As String
        Private _description As String
        Private _severity As RuleSeverity = RuleSeverity.Error
        Private _stopProcessing As Boolean

        Public Sub New(propertyName As String)
            _propertyName = propertyName
        End Sub

        Public ReadOnly Property PropertyName As String
            Get
                Return _propertyName
            End Get
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
            End Set
        End Property

        Public Property Severity As RuleSeverity
            Get
                Return _severity
            End Get
            Set(value As RuleSeverity)
                _severity = value
            End Set
        End Property

        Public Property StopProcessing As Boolean
            Get
                Return _stopProcessing
            End Get
            Set(value As Boolean)
                _stopProcessing = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _propertyName
        End Function
    End Class

    Public Enum RuleSeverity
        [Error]
        Warning
        Information
    End Enum
End Namespace
