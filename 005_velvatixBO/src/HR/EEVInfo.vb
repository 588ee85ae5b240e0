Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EEVInfoList: one of the employee events.
''' </summary>
<Serializable()> _
Public Class EEVInfo
    Inherits ReadOnlyBase(Of EEVInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _eventType As String = String.Empty
    Friend _eventDate As SmartDate
    Friend _effectiveDate As SmartDate
    Friend _issuedDate As SmartDate
    Friend _docNo As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _evValue0 As Decimal
    Friend _evValue1 As Decimal
    Friend _evValue2 As Decimal
    Friend _evValue3 As Decimal
    Friend _evValue4 As Decimal
    Friend _evValue5 As Decimal
    Friend _evValue6 As Decimal
    Friend _evValue7 As Decimal
    Friend _evValue8 As Decimal
    Friend _evValue9 As Decimal
    Friend _evDate1 As SmartDate
    Friend _evDate2 As SmartDate
    Friend _evDate3 As SmartDate
    Friend _evDate4 As SmartDate
    Friend _evDate5 As SmartDate
    Friend _evDesc1 As String = String.Empty
    Friend _evDesc2 As String = String.Empty
    Friend _evDesc3 As String = String.Empty
    Friend _evDesc4 As String = String.Empty
    Friend _evDesc5 As String = String.Empty
    Friend _ncEv0 As String = String.Empty
    Friend _ncEv1 As String = String.Empty
    Friend _ncEv2 As String = String.Empty
    Friend _ncEv3 As String = String.Empty
    Friend _ncEv4 As String = String.Empty
    Friend _ncEv5 As String = String.Empty
    Friend _ncEv6 As String = String.Empty
    Friend _ncEv7 As String = String.Empty
    Friend _ncEv8 As String = String.Empty
    Friend _ncEv9 As String = String.Empty
    Friend _wrkLocation As String = String.Empty
    Friend _notes As String = String.Empty
    Friend _locked As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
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

    Public ReadOnly Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
    End Property

    Public ReadOnly Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
    End Property

    Public ReadOnly Property DocNo() As String
        Get
            Return _docNo
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property EvValue0() As Decimal
        Get
            Return _evValue0
        End Get
    End Property

    Public ReadOnly Property EvValue1() As Decimal
        Get
            Return _evValue1
        End Get
    End Property

    Public ReadOnly Property EvValue2() As Decimal
        Get
            Return _evValue2
        End Get
    End Property

    Public ReadOnly Property EvValue3() As Decimal
        Get
            Return _evValue3
        End Get
    End Property

    Public ReadOnly Property EvValue4() As Decimal
        Get
            Return _evValue4
        End Get
    End Property

    Public ReadOnly Property EvValue5() As Decimal
        Get
            Return _evValue5
        End Get
    End Property

    Public ReadOnly Property EvValue6() As Decimal
        Get
            Return _evValue6
        End Get
    End Property

    Public ReadOnly Property EvValue7() As Decimal
        Get
            Return _evValue7
        End Get
    End Property

    Public ReadOnly Property EvValue8() As Decimal
        Get
            Return _evValue8
        End Get
    End Property

    Public ReadOnly Property EvValue9() As Decimal
        Get
            Return _evValue9
        End Get
    End Property

    Public ReadOnly Property EvDate1() As String
        Get
            Return _evDate1.Text
        End Get
    End Property

    Public ReadOnly Property EvDate2() As String
        Get
            Return _evDate2.Text
        End Get
    End Property

    Public ReadOnly Property EvDate3() As String
        Get
            Return _evDate3.Text
        End Get
    End Property

    Public ReadOnly Property EvDate4() As String
        Get
            Return _evDate4.Text
        End Get
    End Property

    Public ReadOnly Property EvDate5() As String
        Get
            Return _evDate5.Text
        End Get
    End Property

    Public ReadOnly Property EvDesc1() As String
        Get
            Return _evDesc1
        End Get
    End Property

    Public ReadOnly Property EvDesc2() As String
        Get
            Return _evDesc2
        End Get
    End Property

    Public ReadOnly Property EvDesc3() As String
        Get
            Return _evDesc3
        End Get
    End Property

    Public ReadOnly Property EvDesc4() As String
        Get
            Return _evDesc4
        End Get
    End Property

    Public ReadOnly Property EvDesc5() As String
        Get
            Return _evDesc5
        End Get
    End Property

    Public ReadOnly Property NcEv0() As String
        Get
            Return _ncEv0
        End Get
    End Property

    Public ReadOnly Property NcEv1() As String
        Get
            Return _ncEv1
        End Get
    End Property

    Public ReadOnly Property NcEv2() As String
        Get
            Return _ncEv2
        End Get
    End Property

    Public ReadOnly Property NcEv3() As String
        Get
            Return _ncEv3
        End Get
    End Property

    Public ReadOnly Property NcEv4() As String
        Get
            Return _ncEv4
        End Get
    End Property

    Public ReadOnly Property NcEv5() As String
        Get
            Return _ncEv5
        End Get
    End Property

    Public ReadOnly Property NcEv6() As String
        Get
            Return _ncEv6
        End Get
    End Property

    Public ReadOnly Property NcEv7() As String
        Get
            Return _ncEv7
        End Get
    End Property

    Public ReadOnly Property NcEv8() As String
        Get
            Return _ncEv8
        End Get
    End Property

    Public ReadOnly Property NcEv9() As String
        Get
            Return _ncEv9
        End Get
    End Property

    Public ReadOnly Property WrkLocation() As String
        Get
            Return _wrkLocation
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Locked() As String
        Get
            Return _locked
        End Get
    End Property

    Public ReadOnly Property EmplName() As String
        Get
            Return EMPInfoList.GetEMPInfo(_emplCode).Name
        End Get
    End Property

    ''' <summary>The user who locked the event; empty while it is open.</summary>
    Public ReadOnly Property LockedBy() As String
        Get
            Return _locked
        End Get
    End Property

    Public Function isLocked() As Boolean
        Return _locked.Length > 0
    End Function

    ''' <summary>
    ''' Locks the event in the name of the signed-in user: it can no longer be changed or deleted.
    ''' </summary>
    Public Sub Lock()
        If isLocked() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Event {0} of {1} has been locked by {2}"), _lineNo, _emplCode, _locked)
        End If
        Dim user As String = Context.velvatixContext.CurrentUserCode
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_EEV SET LOCKED=@LOCKED WHERE LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@LOCKED", user)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        _locked = user
        EEVInfoList.InvalidateCache()
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EEV: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEEVInfo(ByVal lineNo As Integer) As EEVInfo
        Dim item As New EEVInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetEEVInfo(ByVal dr As Csla.Data.SafeDataReader) As EEVInfo
        Dim item As New EEVInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._eventType = dr.GetString("EVENT_TYPE").Trim
            ._eventDate = New SmartDate(dr.GetSmartDate("EVENT_DATE"))
            ._effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
            ._issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
            ._docNo = dr.GetString("DOC_NO").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._evValue0 = CDec(If(IsDBNull(dr("EV_VALUE0")), 0D, dr("EV_VALUE0")))
            ._evValue1 = CDec(If(IsDBNull(dr("EV_VALUE1")), 0D, dr("EV_VALUE1")))
            ._evValue2 = CDec(If(IsDBNull(dr("EV_VALUE2")), 0D, dr("EV_VALUE2")))
            ._evValue3 = CDec(If(IsDBNull(dr("EV_VALUE3")), 0D, dr("EV_VALUE3")))
            ._evValue4 = CDec(If(IsDBNull(dr("EV_VALUE4")), 0D, dr("EV_VALUE4")))
            ._evValue5 = CDec(If(IsDBNull(dr("EV_VALUE5")), 0D, dr("EV_VALUE5")))
            ._evValue6 = CDec(If(IsDBNull(dr("EV_VALUE6")), 0D, dr("EV_VALUE6")))
            ._evValue7 = CDec(If(IsDBNull(dr("EV_VALUE7")), 0D, dr("EV_VALUE7")))
            ._evValue8 = CDec(If(IsDBNull(dr("EV_VALUE8")), 0D, dr("EV_VALUE8")))
            ._evValue9 = CDec(If(IsDBNull(dr("EV_VALUE9")), 0D, dr("EV_VALUE9")))
            ._evDate1 = New SmartDate(dr.GetSmartDate("EV_DATE1"))
            ._evDate2 = New SmartDate(dr.GetSmartDate("EV_DATE2"))
            ._evDate3 = New SmartDate(dr.GetSmartDate("EV_DATE3"))
            ._evDate4 = New SmartDate(dr.GetSmartDate("EV_DATE4"))
            ._evDate5 = New SmartDate(dr.GetSmartDate("EV_DATE5"))
            ._evDesc1 = dr.GetString("EV_DESC1").Trim
            ._evDesc2 = dr.GetString("EV_DESC2").Trim
            ._evDesc3 = dr.GetString("EV_DESC3").Trim
            ._evDesc4 = dr.GetString("EV_DESC4").Trim
            ._evDesc5 = dr.GetString("EV_DESC5").Trim
            ._ncEv0 = dr.GetString("NC_EV0").Trim
            ._ncEv1 = dr.GetString("NC_EV1").Trim
            ._ncEv2 = dr.GetString("NC_EV2").Trim
            ._ncEv3 = dr.GetString("NC_EV3").Trim
            ._ncEv4 = dr.GetString("NC_EV4").Trim
            ._ncEv5 = dr.GetString("NC_EV5").Trim
            ._ncEv6 = dr.GetString("NC_EV6").Trim
            ._ncEv7 = dr.GetString("NC_EV7").Trim
            ._ncEv8 = dr.GetString("NC_EV8").Trim
            ._ncEv9 = dr.GetString("NC_EV9").Trim
            ._wrkLocation = dr.GetString("WRK_LOCATION").Trim
            ._notes = dr.GetString("NOTES").Trim
            ._locked = dr.GetString("LOCKED").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
