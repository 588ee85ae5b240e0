Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only copy of one UC row, an item of UCInfoList.
''' </summary>
<Serializable()> _
Public Class UCInfo
    Inherits ReadOnlyBase(Of UCInfo)
    Implements IInfo

    Private _convertFrom As String = String.Empty
    Private _convertTo As String = String.Empty
    Private _convertOperator As String = String.Empty
    Private _factor As Decimal

    Public ReadOnly Property ConvertFrom() As String
        Get
            Return _convertFrom
        End Get
    End Property

    Public ReadOnly Property ConvertTo() As String
        Get
            Return _convertTo
        End Get
    End Property

    Public ReadOnly Property ConvertOperator() As String
        Get
            Return _convertOperator
        End Get
    End Property

    Public ReadOnly Property Factor() As Decimal
        Get
            Return _factor
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return String.Format("{0}:{1}", _convertFrom, _convertTo)
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return String.Format("{0} {1} {2}", _convertOperator, _factor, _convertTo)
        End Get
    End Property

    ''' <summary>
    ''' Converts a quantity in ConvertFrom into ConvertTo, or, backwards, one in ConvertTo into
    ''' ConvertFrom: "*" multiplies by the factor and "/" divides by it; backwards does the opposite.
    ''' </summary>
    Friend Function Apply(ByVal quantity As Decimal, ByVal backwards As Boolean) As Decimal
        If (_convertOperator = "/") Xor backwards Then Return quantity / _factor
        Return quantity * _factor
    End Function

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        UCInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _convertFrom, _convertTo)
    End Function

    Friend Shared Function GetUCInfo(ByVal dr As SafeDataReader) As UCInfo
        Return New UCInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _convertFrom = dr.GetString("CONVERT_FROM").Trim
        _convertTo = dr.GetString("CONVERT_TO").Trim
        _convertOperator = dr.GetString("CONVERT_OPERATOR").Trim
        _factor = dr.GetDecimal("FACTOR")
    End Sub
End Class
End Namespace
