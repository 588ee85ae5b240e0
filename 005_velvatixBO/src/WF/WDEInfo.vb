Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A condition of a workflow as its steps test it.
''' </summary>
<Serializable()> _
Public Class WDEInfo
    Inherits ReadOnlyBase(Of WDEInfo)
    Implements IInfo

    Private _wdeCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _expression As String = String.Empty
    Private _whd As String = String.Empty

    Public ReadOnly Property WdeCode() As String
        Get
            Return _wdeCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Expression() As String
        Get
            Return _expression
        End Get
    End Property

    Public ReadOnly Property Whd() As String
        Get
            Return _whd
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _wdeCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        WDEInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>
    ''' Whether the expression holds for a document: each [name] in it becomes the value of that
    ''' variable (text quoted), and the result is worked out as DataTable.Compute does, e.g.
    ''' "[DocValue1] > 1000 AND [Flag1] = 'Y'". A condition that is not stored never holds.
    ''' </summary>
    Public Function IsTrue(ByVal pVariables As Dictionary(Of String, Object)) As Boolean
        If String.IsNullOrEmpty(_expression) Then Return False
        Dim literals As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each variable In pVariables
            If TypeOf variable.Value Is String Then
                literals(variable.Key) = "'" & CStr(variable.Value).Replace("'", "''") & "'"
            Else
                literals(variable.Key) = Convert.ToString(variable.Value, Globalization.CultureInfo.InvariantCulture)
            End If
        Next
        Dim expression As String = _expression.DecorateWithDictionary(literals)
        Return CBool(New Evaluator(eParserSyntax.Vb, False).Parse(expression).Value)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _wdeCode
    End Function

    Friend Shared Function GetWDEInfo(ByVal dr As SafeDataReader) As WDEInfo
        Return New WDEInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Public Shared Function EmptyWDEInfo(ByVal pWdeCode As String) As WDEInfo
        Dim item As New WDEInfo
        item._wdeCode = pWdeCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _wdeCode = dr.GetString("WDE_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _expression = dr.GetString("EXPRESSION").TrimEnd()
        _whd = dr.GetString("WHD").TrimEnd()
    End Sub

End Class

End Namespace
