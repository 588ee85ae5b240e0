Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only copy of one WOTP row, an item of WOTPInfoList.
''' </summary>
<Serializable()> _
Public Class WOTPInfo
    Inherits ReadOnlyBase(Of WOTPInfo)
    Implements IInfo

    Private _woType As String = String.Empty
    Private _referenceNo As String = String.Empty
    Private _clientId As String = String.Empty
    Private _clientName As String = String.Empty
    Private _contactId As String = String.Empty
    Private _equCode As String = String.Empty
    Private _equDesc As String = String.Empty
    Private _partNo As String = String.Empty
    Private _serialNo As String = String.Empty
    Private _problem As String = String.Empty
    Private _remedy As String = String.Empty
    Private _receivedBy As String = String.Empty
    Private _woDate As String = String.Empty
    Private _woTime As String = String.Empty
    Private _woDueDate As String = String.Empty
    Private _woDueTime As String = String.Empty
    Private _worNotes As String = String.Empty
    Private _ncWo0 As String = String.Empty
    Private _ncWo1 As String = String.Empty
    Private _ncWo2 As String = String.Empty
    Private _ncWo3 As String = String.Empty
    Private _ncWo4 As String = String.Empty
    Private _ncWo5 As String = String.Empty
    Private _ncWo6 As String = String.Empty
    Private _ncWo7 As String = String.Empty
    Private _ncWo8 As String = String.Empty
    Private _ncWo9 As String = String.Empty

    Public ReadOnly Property WoType() As String
        Get
            Return _woType
        End Get
    End Property

    Public ReadOnly Property ReferenceNo() As String
        Get
            Return _referenceNo
        End Get
    End Property

    Public ReadOnly Property ClientId() As String
        Get
            Return _clientId
        End Get
    End Property

    Public ReadOnly Property ClientName() As String
        Get
            Return _clientName
        End Get
    End Property

    Public ReadOnly Property ContactId() As String
        Get
            Return _contactId
        End Get
    End Property

    Public ReadOnly Property EquCode() As String
        Get
            Return _equCode
        End Get
    End Property

    Public ReadOnly Property EquDesc() As String
        Get
            Return _equDesc
        End Get
    End Property

    Public ReadOnly Property PartNo() As String
        Get
            Return _partNo
        End Get
    End Property

    Public ReadOnly Property SerialNo() As String
        Get
            Return _serialNo
        End Get
    End Property

    Public ReadOnly Property Problem() As String
        Get
            Return _problem
        End Get
    End Property

    Public ReadOnly Property Remedy() As String
        Get
            Return _remedy
        End Get
    End Property

    Public ReadOnly Property ReceivedBy() As String
        Get
            Return _receivedBy
        End Get
    End Property

    Public ReadOnly Property WoDate() As String
        Get
            Return _woDate
        End Get
    End Property

    Public ReadOnly Property WoTime() As String
        Get
            Return _woTime
        End Get
    End Property

    Public ReadOnly Property WoDueDate() As String
        Get
            Return _woDueDate
        End Get
    End Property

    Public ReadOnly Property WoDueTime() As String
        Get
            Return _woDueTime
        End Get
    End Property

    Public ReadOnly Property WorNotes() As String
        Get
            Return _worNotes
        End Get
    End Property

    Public ReadOnly Property NcWo0() As String
        Get
            Return _ncWo0
        End Get
    End Property

    Public ReadOnly Property NcWo1() As String
        Get
            Return _ncWo1
        End Get
    End Property

    Public ReadOnly Property NcWo2() As String
        Get
            Return _ncWo2
        End Get
    End Property

    Public ReadOnly Property NcWo3() As String
        Get
            Return _ncWo3
        End Get
    End Property

    Public ReadOnly Property NcWo4() As String
        Get
            Return _ncWo4
        End Get
    End Property

    Public ReadOnly Property NcWo5() As String
        Get
            Return _ncWo5
        End Get
    End Property

    Public ReadOnly Property NcWo6() As String
        Get
            Return _ncWo6
        End Get
    End Property

    Public ReadOnly Property NcWo7() As String
        Get
            Return _ncWo7
        End Get
    End Property

    Public ReadOnly Property NcWo8() As String
        Get
            Return _ncWo8
        End Get
    End Property

    Public ReadOnly Property NcWo9() As String
        Get
            Return _ncWo9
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
            Return _problem
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        WOTPInfoList.InvalidateCache()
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

    Friend Shared Function GetWOTPInfo(ByVal dr As SafeDataReader) As WOTPInfo
        Return New WOTPInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _woType = dr.GetString("WO_TYPE").Trim
        _referenceNo = dr.GetString("REFERENCE_NO").Trim
        _clientId = dr.GetString("CLIENT_ID").Trim
        _clientName = dr.GetString("CLIENT_NAME").Trim
        _contactId = dr.GetString("CONTACT_ID").Trim
        _equCode = dr.GetString("EQU_CODE").Trim
        _equDesc = dr.GetString("EQU_DESC").Trim
        _partNo = dr.GetString("PART_NO").Trim
        _serialNo = dr.GetString("SERIAL_NO").Trim
        _problem = dr.GetString("PROBLEM").Trim
        _remedy = dr.GetString("REMEDY").Trim
        _receivedBy = dr.GetString("RECEIVED_BY").Trim
        _woDate = dr.GetString("WO_DATE").Trim
        _woTime = dr.GetString("WO_TIME").Trim
        _woDueDate = dr.GetString("WO_DUE_DATE").Trim
        _woDueTime = dr.GetString("WO_DUE_TIME").Trim
        _worNotes = dr.GetString("WOR_NOTES").Trim
        _ncWo0 = dr.GetString("NC_WO0").Trim
        _ncWo1 = dr.GetString("NC_WO1").Trim
        _ncWo2 = dr.GetString("NC_WO2").Trim
        _ncWo3 = dr.GetString("NC_WO3").Trim
        _ncWo4 = dr.GetString("NC_WO4").Trim
        _ncWo5 = dr.GetString("NC_WO5").Trim
        _ncWo6 = dr.GetString("NC_WO6").Trim
        _ncWo7 = dr.GetString("NC_WO7").Trim
        _ncWo8 = dr.GetString("NC_WO8").Trim
        _ncWo9 = dr.GetString("NC_WO9").Trim
    End Sub
End Class
End Namespace
