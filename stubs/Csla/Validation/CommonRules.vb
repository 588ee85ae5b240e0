' Stand-in for CSLA .NET's CommonRules: rule methods for ValidationRules.AddRule that read the
' named property of the target.
Imports System.Text.RegularExpressions

Namespace Csla.Validation
    Public NotInheritable Class CommonRules
        Private Sub New()
        End Sub

        Private Shared Function PropertyText(target As Object, e As RuleArgs) As String
            Dim value = CallByName(target, e.PropertyName, CallType.Get)
            If value Is Nothing Then Return String.Empty
            Return value.ToString()
        End Function

        ''' <summary>Fails when the property's text is empty.</summary>
        Public Shared Function StringRequired(target As Object, e As RuleArgs) As Boolean
            If PropertyText(target, e).Length > 0 Then Return True
            e.Description = String.Format("{0} required", e.PropertyName)
            Return False
        End Function

        Public Class MaxLengthRuleArgs
            Inherits RuleArgs

            Private ReadOnly _maxLength As Integer

            Public Sub New(propertyName As String, maxLength As Integer)
                MyBase.New(propertyName)
                _maxLength = maxLength
            End Sub

            Public ReadOnly Property MaxLength As Integer
                Get
                    Return _maxLength
                End Get
            End Property
        End Class

        ''' <summary>Fails when the property's text is longer than MaxLengthRuleArgs.MaxLength.</summary>
        Public Shared Function StringMaxLength(target As Object, e As RuleArgs) As Boolean
            Dim max = DirectCast(e, MaxLengthRuleArgs).MaxLength
            If PropertyText(target, e).Length <= max Then Return True
            e.Description = String.Format("{0} can not exceed {1} characters", e.PropertyName, max)
            Return False
        End Function

        Public Class RegExRuleArgs
            Inherits RuleArgs

            Private ReadOnly _regEx As Regex

            Public Sub New(propertyName As String, pattern As String)
                MyBase.New(propertyName)
                _regEx = New Regex(pattern)
            End Sub

            Public ReadOnly Property RegEx As Regex
                Get
                    Return _regEx
                End Get
            End Property
        End Class

        ''' <summary>Fails when the property's text has no match for RegExRuleArgs.RegEx.</summary>
        Public Shared Function RegExMatch(target As Object, e As RuleArgs) As Boolean
            If DirectCast(e, RegExRuleArgs).RegEx.IsMatch(PropertyText(target, e)) Then Return True
            e.Description = String.Format("{0} does not match the expected format", e.PropertyName)
            Return False
        End Function
    End Class
End Namespace
