Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only copy of one WOT row, an item of WOTInfoList.
''' </summary>
<Serializable()> _
Public Class WOTInfo
    Inherits ReadOnlyBase(Of WOTInfo)
    Implements IInfo

    Private _woType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _docTemplate As String = String.Empty
    Private _seqNumbering As String = String.Empty
    Private _dag As String = String.Empty
    Private _laborMultiCurrency As String = String.Empty
    Private _laborValue1 As String = String.Empty
    Private _laborValue2 As String = String.Empty
    Private _laborValue3 As String = String.Empty
    Private _laborValue4 As String = String.Empty
    Private _laborValue5 As String = String.Empty
    Private _partsMultiCurrency As String = String.Empty
    Private _partsPriceMapping As String = String.Empty
    Private _partsAmtDesc As String = String.Empty
    Private _partsValue1 As String = String.Empty
    Private _partsValue2 As String = String.Empty
    Private _partsValue3 As String = String.Empty
    Private _partsValue4 As String = String.Empty
    Private _partsValue5 As String = String.Empty

    Public ReadOnly Property WoType() As String
        Get
            Return _woType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property DocTemplate() As String
        Get
            Return _docTemplate
        End Get
    End Property

    Public ReadOnly Property SeqNumbering() As String
        Get
            Return _seqNumbering
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property LaborMultiCurrency() As Boolean
        Get
            Return _laborMultiCurrency = "Y"
        End Get
    End Property

    Public ReadOnly Property LaborValue1() As String
        Get
            Return _laborValue1
        End Get
    End Property

    Public ReadOnly Property LaborValue2() As String
        Get
            Return _laborValue2
        End Get
    End Property

    Public ReadOnly Property LaborValue3() As String
        Get
            Return _laborValue3
        End Get
    End Property

    Public ReadOnly Property LaborValue4() As String
        Get
            Return _laborValue4
        End Get
    End Property

    Public ReadOnly Property LaborValue5() As String
        Get
            Return _laborValue5
        End Get
    End Property

    Public ReadOnly Property PartsMultiCurrency() As Boolean
        Get
            Return _partsMultiCurrency = "Y"
        End Get
    End Property

    Public ReadOnly Property PartsPriceMapping() As String
        Get
            Return _partsPriceMapping
        End Get
    End Property

    Public ReadOnly Property PartsAmtDesc() As String
        Get
            Return _partsAmtDesc
        End Get
    End Property

    Public ReadOnly Property PartsValue1() As String
        Get
            Return _partsValue1
        End Get
    End Property

    Public ReadOnly Property PartsValue2() As String
        Get
            Return _partsValue2
        End Get
    End Property

    Public ReadOnly Property PartsValue3() As String
        Get
            Return _partsValue3
        End Get
    End Property

    Public ReadOnly Property PartsValue4() As String
        Get
            Return _partsValue4
        End Get
    End Property

    Public ReadOnly Property PartsValue5() As String
        Get
            Return _partsValue5
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _woType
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

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        WOTInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _woType
    End Function

    Friend Shared Function GetWOTInfo(ByVal dr As SafeDataReader) As WOTInfo
        Return New WOTInfo(dr)
    End Function

    ''' <summary>The item a type not on file gives: every value empty.</summary>
    Friend Shared Function EmptyWOTInfo() As WOTInfo
        Return New WOTInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _woType = dr.GetString("WO_TYPE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _docTemplate = dr.GetString("DOC_TEMPLATE").Trim
        _seqNumbering = dr.GetString("SEQ_NUMBERING").Trim
        _dag = dr.GetString("DAG").Trim
        _laborMultiCurrency = dr.GetString("LABOR_MULTI_CURRENCY").Trim
        _laborValue1 = dr.GetString("LABOR_VALUE1").Trim
        _laborValue2 = dr.GetString("LABOR_VALUE2").Trim
        _laborValue3 = dr.GetString("LABOR_VALUE3").Trim
        _laborValue4 = dr.GetString("LABOR_VALUE4").Trim
        _laborValue5 = dr.GetString("LABOR_VALUE5").Trim
        _partsMultiCurrency = dr.GetString("PARTS_MULTI_CURRENCY").Trim
        _partsPriceMapping = dr.GetString("PARTS_PRICE_MAPPING").Trim
        _partsAmtDesc = dr.GetString("PARTS_AMT_DESC").Trim
        _partsValue1 = dr.GetString("PARTS_VALUE1").Trim
        _partsValue2 = dr.GetString("PARTS_VALUE2").Trim
        _partsValue3 = dr.GetString("PARTS_VALUE3").Trim
        _partsValue4 = dr.GetString("PARTS_VALUE4").Trim
        _partsValue5 = dr.GetString("PARTS_VALUE5").Trim
    End Sub
End Class
End Namespace
