' Holds two plain data classes for business rules. BrokenRule formats a readable message for a
' failed rule according to its severity. ClassField reads one field definition from the attributes
' of an XML element and derives a property-style name and a SQL column type from it.
Option Explicit On
Option Strict On
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.BO.Security.Authorization
Imports System.Text.RegularExpressions


Namespace BusinessRules
  Public Class BrokenRule
    Property Description As String
    Property [Property] As String
    Property RuleName As String
    Property Severity As RuleSeverity
    ''' <summary>
    ''' Error and Warning get explanatory wording; any other severity gets the short "Rule
    ''' name(property): description" form.
    ''' </summary>
    Function GetMessage() As String
      If Severity = RuleSeverity.Error Then
        Return String.Format("Rule {0}: Property {1} is not valid. {2}", RuleName, [Property], Description)
      ElseIf Severity = RuleSeverity.Warning Then
        Return String.Format("Rule {0}: Property {1} need attention. {2}", RuleName, [Property], Description)
      Else
        Return String.Format("Rule {0}({1}): {2} ", RuleName, [Property], Description)
      End If

    End Function
  End Class

  <Serializable()> Public Class ClassField
    Private Const XML_fID As String = "id"
    Private Const XML_isPK As String = "isPK"
    Private Const XML_Type As String = "type"
    Private Const XML_Start As String = "start"
    Private Const XML_Len As String = "len"
    Private Const XML_Required As String = "required"
    Private Const XML_Regex As String = "regex"
    Private Const XML_row As String = "field"

    Private _fID As String = String.Empty
    Private _isPK As String = String.Empty
    Private _start, _len As Integer
    Private _ftype As String = String.Empty
    Private _required As String = String.Empty
    Private _regexPattern As String = String.Empty

    ReadOnly Property FieldID As String
      Get
        Return _fID
      End Get
    End Property
    ''' <summary>
    ''' Only "Y" in either case counts as true; "yes" or an empty value gives false. Required
    ''' follows the same rule.
    ''' </summary>
    ReadOnly Property isPK As Boolean
      Get
        Return (Nz(_isPK, String.Empty).ToUpper = "Y")
      End Get
    End Property
    ReadOnly Property FieldName As String
      Get
        ' Uppercases each character that follows an underscore and then removes the underscores,
        ' so "cust_id_no" becomes "custIdNo". The first character keeps its case.
        Dim _name As String = _fID
        For Each m As Match In Regex.Matches(_name, "_[A-Z,a-z,0-9]")
          _name = _name.Replace(m.Value, m.Value.ToUpper)
        Next
        Return _name.Replace("_", String.Empty)
      End Get
    End Property

    ReadOnly Property Start As Integer
      Get
        Return _start
      End Get
    End Property


    ReadOnly Property Len As Integer
      Get
        Return _len
      End Get
    End Property

    ReadOnly Property FType As String
      Get
        ' Matching is case-sensitive. Sized types append Len, so type "varchar" with len 20 gives
        ' "varchar(20)". SmartDate and SmartPeriod map to int, and unknown types are returned
        ' unchanged.
        Select Case _ftype
          Case "char"
            Return String.Format("char({0})", _len)
          Case "nchar"
            Return String.Format("nchar({0})", _len)
          Case "varchar"
            Return String.Format("varchar({0})", _len)
          Case "nvarchar"
            Return String.Format("nvarchar({0})", _len)
          Case "Decimal", "dec"
            Return String.Format("numeric({0})", _len)
          Case "Integer", "int"
            Return "int"
          Case "SD", "SmartDate"
            Return "int"
          Case "SP", "SmartPeriod"
            Return "int"

        End Select
        Return _ftype
      End Get
    End Property

    ReadOnly Property Required As Boolean
      Get
        Return (Nz(_required, String.Empty).ToUpper = "Y")
      End Get
    End Property
    ReadOnly Property RegexPattern As String
      Get
        Return _regexPattern
      End Get
    End Property

    Sub New(ByVal xmlData As XElement)
      _fID = DNz(xmlData.@id, String.Empty).Trim
      _ftype = DNz(xmlData.@type, String.Empty).Trim
      _isPK = DNz(xmlData.@isPK, String.Empty).Trim
      ' Absent attributes fall back to the defaults passed to DNz. Start and len must hold whole
      ' numbers or the conversion throws.
      _start = CType(DNz(xmlData.@start, "0"), Integer)
      _len = CType(DNz(xmlData.@len, "0"), Integer)
      _required = DNz(xmlData.@required, String.Empty).Trim
      _regexPattern = DNz(xmlData.@regex, String.Empty).Trim
    End Sub

  End Class

End Namespace
