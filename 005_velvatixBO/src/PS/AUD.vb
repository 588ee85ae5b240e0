' Records whether functional auditing is on for one class Type and offers display names taken from
' that type's class schema name. GetIdValue and GetHashCode both come from the schema name. Audit
' holds "Y" or an empty string from the constructor, but the setter accepts any normalized text.
Imports velvatix.Helper
Imports velvatix.BS
Imports velvatix.RS
Imports Csla

Namespace PS

'StartCod0009

''' <summary>
''' Handles functional auditing of Classes
''' </summary>
Public Class AUD
    Inherits ReadOnlyBase(Of AUD)

    Private _typeName As Type
    Private _audit As String = String.Empty
    Protected Overrides Function GetIdValue() As Object
        Return _typeName.ToClassSchemaName
    End Function
    Public Overrides Function GetHashCode() As Integer
        Return GetIdValue.GetHashCode
    End Function
    Private Sub New()
        ' Parameterless construction goes to ExceptionThower.BusinessRuleStop, so instances are
        ' meant to come from the typed constructor.
        ExceptionThower.BusinessRuleStop("no use empty constructor")
    End Sub
    Public Sub New(ByVal pCheckingClass As Type, ByVal pAuditing As Boolean)
        _typeName = pCheckingClass
        If pAuditing Then
            _audit = "Y"
        Else
            _audit = String.Empty
        End If
    End Sub
    Public ReadOnly Property TypeName() As String
        Get
            Return _typeName.ToClassSchemaName.Leaf.ResStr
        End Get
    End Property
    Public ReadOnly Property GroupName() As String
        Get
            ' When ResStr gives back the family code unchanged (ignoring case), the family is
            ' treated as unresolved. For example, a family "XY" with no resource entry shows as
            ' the resource text for "Not classified".
            Dim wCode As String = _typeName.ToClassSchemaName.Family()
            Dim wResName As String = wCode.ResStr()
            If wCode.Equals(wResName, StringComparison.OrdinalIgnoreCase) Then
                Return "Not classified".ResStr()
            Else
                Return wResName
            End If
        End Get
    End Property
    Public ReadOnly Property TypeCode() As String
        Get
            Return _typeName.ToClassSchemaName
        End Get
    End Property
    Public ReadOnly Property CheckingClass() As Type
        Get
            Return _typeName
        End Get
    End Property
    Public ReadOnly Property Hash() As Integer
        Get
            Return GetHashCode()
        End Get
    End Property
    Public Property Audit() As String
        Get
            Return _audit
        End Get
        Set(ByVal value As String)
            ' Nothing becomes empty, and the text is upper-cased and trimmed, so " y " is stored
            ' as "Y".
            value = value.Nz(String.Empty).ToUpper().Trim()
            If Not _audit.Equals(value) Then
                _audit = value
            End If
        End Set
    End Property
End Class

'StartCod0010

'EndCod0010
End Namespace
'EndCod0009
