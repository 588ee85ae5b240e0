Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only copy of one WOE row, an item of WOEInfoList.
''' </summary>
<Serializable()> _
Public Class WOEInfo
    Inherits ReadOnlyBase(Of WOEInfo)
    Implements IInfo

    Private _lineNo As Integer
    Private _woId As Integer
    Private _eventType As String = String.Empty
    Private _eventDate As SmartDate
    Private _eventTime As SmartTime
    Private _emplCode As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _descriptn3 As String = String.Empty
    Private _descriptn4 As String = String.Empty
    Private _descriptn5 As String = String.Empty
    Private _notes As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property WoId() As Integer
        Get
            Return _woId
        End Get
    End Property

    Public ReadOnly Property EventType() As String
        Get
            Return _eventType
        End Get
    End Property

    Public ReadOnly Property EventDate() As String
        Get
            Return _eventDate.Text
        End Get
    End Property

    Public ReadOnly Property EventTime() As String
        Get
            Return _eventTime.Text
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
    End Property

    Public ReadOnly Property Descriptn2() As String
        Get
            Return _descriptn2
        End Get
    End Property

    Public ReadOnly Property Descriptn3() As String
        Get
            Return _descriptn3
        End Get
    End Property

    Public ReadOnly Property Descriptn4() As String
        Get
            Return _descriptn4
        End Get
    End Property

    Public ReadOnly Property Descriptn5() As String
        Get
            Return _descriptn5
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _lineNo.ToString
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _eventType
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        WOEInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Friend Shared Function GetWOEInfo(ByVal dr As SafeDataReader) As WOEInfo
        Return New WOEInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _woId = dr.GetInt32("WO_ID")
        _eventType = dr.GetString("EVENT_TYPE").Trim
        _eventDate.Text = dr.GetString("EVENT_DATE")
        _eventTime.Text = dr.GetString("EVENT_TIME")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
        _descriptn2 = dr.GetString("DESCRIPTN2").Trim
        _descriptn3 = dr.GetString("DESCRIPTN3").Trim
        _descriptn4 = dr.GetString("DESCRIPTN4").Trim
        _descriptn5 = dr.GetString("DESCRIPTN5").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub
End Class
End Namespace
