Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An event in an employee's file (hiring, promotion, transfer, leave...), of an event type (EVT) that
''' names its values, dates and descriptions.
''' </summary>
<Serializable()> _
Public Class EEV
    Inherits BusinessBase(Of EEV)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _emplCode As String = String.Empty
    Private _eventType As String = String.Empty
    Private _eventDate As SmartDate
    Private _effectiveDate As SmartDate
    Private _issuedDate As SmartDate
    Private _docNo As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _evValue0 As Decimal
    Private _evValue1 As Decimal
    Private _evValue2 As Decimal
    Private _evValue3 As Decimal
    Private _evValue4 As Decimal
    Private _evValue5 As Decimal
    Private _evValue6 As Decimal
    Private _evValue7 As Decimal
    Private _evValue8 As Decimal
    Private _evValue9 As Decimal
    Private _evDate1 As SmartDate
    Private _evDate2 As SmartDate
    Private _evDate3 As SmartDate
    Private _evDate4 As SmartDate
    Private _evDate5 As SmartDate
    Private _evDesc1 As String = String.Empty
    Private _evDesc2 As String = String.Empty
    Private _evDesc3 As String = String.Empty
    Private _evDesc4 As String = String.Empty
    Private _evDesc5 As String = String.Empty
    Private _ncEv0 As String = String.Empty
    Private _ncEv1 As String = String.Empty
    Private _ncEv2 As String = String.Empty
    Private _ncEv3 As String = String.Empty
    Private _ncEv4 As String = String.Empty
    Private _ncEv5 As String = String.Empty
    Private _ncEv6 As String = String.Empty
    Private _ncEv7 As String = String.Empty
    Private _ncEv8 As String = String.Empty
    Private _ncEv9 As String = String.Empty
    Private _wrkLocation As String = String.Empty
    Private _notes As String = String.Empty
    Private _locked As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property EventType() As String
        Get
            Return _eventType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventType.Equals(value) Then
                _eventType = value
                PropertyHasChanged("EventType")
            End If
        End Set
    End Property

    Public Property EventDate() As String
        Get
            Return _eventDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventDate.Text.Equals(value) Then
                _eventDate.Text = value
                PropertyHasChanged("EventDate")
            End If
        End Set
    End Property

    Public Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _effectiveDate.Text.Equals(value) Then
                _effectiveDate.Text = value
                PropertyHasChanged("EffectiveDate")
            End If
        End Set
    End Property

    Public Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedDate.Text.Equals(value) Then
                _issuedDate.Text = value
                PropertyHasChanged("IssuedDate")
            End If
        End Set
    End Property

    Public Property DocNo() As String
        Get
            Return _docNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNo.Equals(value) Then
                _docNo = value
                PropertyHasChanged("DocNo")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property EvValue0() As Decimal
        Get
            Return _evValue0
        End Get
        Set(ByVal value As Decimal)
            If _evValue0 <> value Then
                _evValue0 = value
                PropertyHasChanged("EvValue0")
            End If
        End Set
    End Property

    Public Property EvValue1() As Decimal
        Get
            Return _evValue1
        End Get
        Set(ByVal value As Decimal)
            If _evValue1 <> value Then
                _evValue1 = value
                PropertyHasChanged("EvValue1")
            End If
        End Set
    End Property

    Public Property EvValue2() As Decimal
        Get
            Return _evValue2
        End Get
        Set(ByVal value As Decimal)
            If _evValue2 <> value Then
                _evValue2 = value
                PropertyHasChanged("EvValue2")
            End If
        End Set
    End Property

    Public Property EvValue3() As Decimal
        Get
            Return _evValue3
        End Get
        Set(ByVal value As Decimal)
            If _evValue3 <> value Then
                _evValue3 = value
                PropertyHasChanged("EvValue3")
            End If
        End Set
    End Property

    Public Property EvValue4() As Decimal
        Get
            Return _evValue4
        End Get
        Set(ByVal value As Decimal)
            If _evValue4 <> value Then
                _evValue4 = value
                PropertyHasChanged("EvValue4")
            End If
        End Set
    End Property

    Public Property EvValue5() As Decimal
        Get
            Return _evValue5
        End Get
        Set(ByVal value As Decimal)
            If _evValue5 <> value Then
                _evValue5 = value
                PropertyHasChanged("EvValue5")
            End If
        End Set
    End Property

    Public Property EvValue6() As Decimal
        Get
            Return _evValue6
        End Get
        Set(ByVal value As Decimal)
            If _evValue6 <> value Then
                _evValue6 = value
                PropertyHasChanged("EvValue6")
            End If
        End Set
    End Property

    Public Property EvValue7() As Decimal
        Get
            Return _evValue7
        End Get
        Set(ByVal value As Decimal)
            If _evValue7 <> value Then
                _evValue7 = value
                PropertyHasChanged("EvValue7")
            End If
        End Set
    End Property

    Public Property EvValue8() As Decimal
        Get
            Return _evValue8
        End Get
        Set(ByVal value As Decimal)
            If _evValue8 <> value Then
                _evValue8 = value
                PropertyHasChanged("EvValue8")
            End If
        End Set
    End Property

    Public Property EvValue9() As Decimal
        Get
            Return _evValue9
        End Get
        Set(ByVal value As Decimal)
            If _evValue9 <> value Then
                _evValue9 = value
                PropertyHasChanged("EvValue9")
            End If
        End Set
    End Property

    Public Property EvDate1() As String
        Get
            Return _evDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDate1.Text.Equals(value) Then
                _evDate1.Text = value
                PropertyHasChanged("EvDate1")
            End If
        End Set
    End Property

    Public Property EvDate2() As String
        Get
            Return _evDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDate2.Text.Equals(value) Then
                _evDate2.Text = value
                PropertyHasChanged("EvDate2")
            End If
        End Set
    End Property

    Public Property EvDate3() As String
        Get
            Return _evDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDate3.Text.Equals(value) Then
                _evDate3.Text = value
                PropertyHasChanged("EvDate3")
            End If
        End Set
    End Property

    Public Property EvDate4() As String
        Get
            Return _evDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDate4.Text.Equals(value) Then
                _evDate4.Text = value
                PropertyHasChanged("EvDate4")
            End If
        End Set
    End Property

    Public Property EvDate5() As String
        Get
            Return _evDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDate5.Text.Equals(value) Then
                _evDate5.Text = value
                PropertyHasChanged("EvDate5")
            End If
        End Set
    End Property

    Public Property EvDesc1() As String
        Get
            Return _evDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDesc1.Equals(value) Then
                _evDesc1 = value
                PropertyHasChanged("EvDesc1")
            End If
        End Set
    End Property

    Public Property EvDesc2() As String
        Get
            Return _evDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDesc2.Equals(value) Then
                _evDesc2 = value
                PropertyHasChanged("EvDesc2")
            End If
        End Set
    End Property

    Public Property EvDesc3() As String
        Get
            Return _evDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDesc3.Equals(value) Then
                _evDesc3 = value
                PropertyHasChanged("EvDesc3")
            End If
        End Set
    End Property

    Public Property EvDesc4() As String
        Get
            Return _evDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDesc4.Equals(value) Then
                _evDesc4 = value
                PropertyHasChanged("EvDesc4")
            End If
        End Set
    End Property

    Public Property EvDesc5() As String
        Get
            Return _evDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evDesc5.Equals(value) Then
                _evDesc5 = value
                PropertyHasChanged("EvDesc5")
            End If
        End Set
    End Property

    Public Property NcEv0() As String
        Get
            Return _ncEv0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv0.Equals(value) Then
                _ncEv0 = value
                PropertyHasChanged("NcEv0")
            End If
        End Set
    End Property

    Public Property NcEv1() As String
        Get
            Return _ncEv1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv1.Equals(value) Then
                _ncEv1 = value
                PropertyHasChanged("NcEv1")
            End If
        End Set
    End Property

    Public Property NcEv2() As String
        Get
            Return _ncEv2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv2.Equals(value) Then
                _ncEv2 = value
                PropertyHasChanged("NcEv2")
            End If
        End Set
    End Property

    Public Property NcEv3() As String
        Get
            Return _ncEv3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv3.Equals(value) Then
                _ncEv3 = value
                PropertyHasChanged("NcEv3")
            End If
        End Set
    End Property

    Public Property NcEv4() As String
        Get
            Return _ncEv4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv4.Equals(value) Then
                _ncEv4 = value
                PropertyHasChanged("NcEv4")
            End If
        End Set
    End Property

    Public Property NcEv5() As String
        Get
            Return _ncEv5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv5.Equals(value) Then
                _ncEv5 = value
                PropertyHasChanged("NcEv5")
            End If
        End Set
    End Property

    Public Property NcEv6() As String
        Get
            Return _ncEv6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv6.Equals(value) Then
                _ncEv6 = value
                PropertyHasChanged("NcEv6")
            End If
        End Set
    End Property

    Public Property NcEv7() As String
        Get
            Return _ncEv7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv7.Equals(value) Then
                _ncEv7 = value
                PropertyHasChanged("NcEv7")
            End If
        End Set
    End Property

    Public Property NcEv8() As String
        Get
            Return _ncEv8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv8.Equals(value) Then
                _ncEv8 = value
                PropertyHasChanged("NcEv8")
            End If
        End Set
    End Property

    Public Property NcEv9() As String
        Get
            Return _ncEv9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncEv9.Equals(value) Then
                _ncEv9 = value
                PropertyHasChanged("NcEv9")
            End If
        End Set
    End Property

    Public Property WrkLocation() As String
        Get
            Return _wrkLocation
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wrkLocation.Equals(value) Then
                _wrkLocation = value
                PropertyHasChanged("WrkLocation")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    ''' <summary>The user who locked the event; a locked event is not changed any more.</summary>
    Public ReadOnly Property Locked() As String
        Get
            Return _locked
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EventType")
        ValidationRules.AddRule(AddressOf EventTypeDefined, "EventType")
        ValidationRules.AddRule(AddressOf DocNoGivenWhenRequired, "DocNo")
        ValidationRules.AddDependantProperty("EventType", "DocNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EventType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DocNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvDesc1", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvDesc2", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvDesc3", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvDesc4", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvDesc5", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcEv9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WrkLocation", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Locked", 50))
    End Sub

    Private Shared Function EventTypeDefined(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim eventType As String = CType(target, EEV)._eventType
        If String.IsNullOrEmpty(eventType) OrElse EVTInfoList.ContainsCode(eventType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EVT"), eventType)
        Return False
    End Function

    ''' <summary>The event types the HR business definition lists must give their document number.</summary>
    Private Shared Function DocNoGivenWhenRequired(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As EEV = CType(target, EEV)
        If item._docNo.Length > 0 OrElse Not HRBDInfo.GetHRBDInfo.RequiresRefChecking(item._eventType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Event type {0} requires a document number"), item._eventType)
        Return False
    End Function

#End Region

#Region " Business Methods "

    ''' <summary>Refuses to go on with a locked event.</summary>
    Public Sub CheckStatusBeforeEditing()
        If _locked.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Event {0} of {1} has been locked by {2}"), _lineNo, _emplCode, _locked)
        End If
    End Sub

    Public Function GetEventTypeInfo() As EVTInfo
        Return EVTInfoList.GetEVTInfo(_eventType)
    End Function

    ''' <summary>The report data of this event: the event and its employee, a table each.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Dim events As New ObjectShredder(Of EEVInfo)
        Dim employees As New ObjectShredder(Of EMPInfo)
        Dim data As New List(Of DataTable)
        data.Add(events.ShredSingle(EEVInfoList.GetEEVInfo(_lineNo), Nothing, LoadOption.OverwriteChanges))
        data.Add(employees.ShredSingle(EMPInfoList.GetEMPInfo(_emplCode), Nothing, LoadOption.OverwriteChanges))
        Return data
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEEV() As EEV
        Dim item As New EEV
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEEV(ByVal lineNo As String) As EEV
        Return DataPortal.Create(Of EEV)(New Criteria(0))
    End Function

    Public Shared Function GetEEV(ByVal lineNo As Integer) As EEV
        Return DataPortal.Fetch(Of EEV)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteEEV(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EEVInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EEV
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EEV")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EEVInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEEV(ByVal lineNo As String) As EEV
        Dim copy As EEV = MyBase.Clone
        copy._lineNo = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _lineNo As Integer
        Public Sub New(ByVal lineNo As Integer)
            _lineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineNo = criteria._lineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EEV WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EEV"), criteria._lineNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _eventType = dr.GetString("EVENT_TYPE").Trim
        _eventDate = New SmartDate(dr.GetSmartDate("EVENT_DATE"))
        _effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
        _issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
        _docNo = dr.GetString("DOC_NO").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _evValue0 = CDec(If(IsDBNull(dr("EV_VALUE0")), 0D, dr("EV_VALUE0")))
        _evValue1 = CDec(If(IsDBNull(dr("EV_VALUE1")), 0D, dr("EV_VALUE1")))
        _evValue2 = CDec(If(IsDBNull(dr("EV_VALUE2")), 0D, dr("EV_VALUE2")))
        _evValue3 = CDec(If(IsDBNull(dr("EV_VALUE3")), 0D, dr("EV_VALUE3")))
        _evValue4 = CDec(If(IsDBNull(dr("EV_VALUE4")), 0D, dr("EV_VALUE4")))
        _evValue5 = CDec(If(IsDBNull(dr("EV_VALUE5")), 0D, dr("EV_VALUE5")))
        _evValue6 = CDec(If(IsDBNull(dr("EV_VALUE6")), 0D, dr("EV_VALUE6")))
        _evValue7 = CDec(If(IsDBNull(dr("EV_VALUE7")), 0D, dr("EV_VALUE7")))
        _evValue8 = CDec(If(IsDBNull(dr("EV_VALUE8")), 0D, dr("EV_VALUE8")))
        _evValue9 = CDec(If(IsDBNull(dr("EV_VALUE9")), 0D, dr("EV_VALUE9")))
        _evDate1 = New SmartDate(dr.GetSmartDate("EV_DATE1"))
        _evDate2 = New SmartDate(dr.GetSmartDate("EV_DATE2"))
        _evDate3 = New SmartDate(dr.GetSmartDate("EV_DATE3"))
        _evDate4 = New SmartDate(dr.GetSmartDate("EV_DATE4"))
        _evDate5 = New SmartDate(dr.GetSmartDate("EV_DATE5"))
        _evDesc1 = dr.GetString("EV_DESC1").Trim
        _evDesc2 = dr.GetString("EV_DESC2").Trim
        _evDesc3 = dr.GetString("EV_DESC3").Trim
        _evDesc4 = dr.GetString("EV_DESC4").Trim
        _evDesc5 = dr.GetString("EV_DESC5").Trim
        _ncEv0 = dr.GetString("NC_EV0").Trim
        _ncEv1 = dr.GetString("NC_EV1").Trim
        _ncEv2 = dr.GetString("NC_EV2").Trim
        _ncEv3 = dr.GetString("NC_EV3").Trim
        _ncEv4 = dr.GetString("NC_EV4").Trim
        _ncEv5 = dr.GetString("NC_EV5").Trim
        _ncEv6 = dr.GetString("NC_EV6").Trim
        _ncEv7 = dr.GetString("NC_EV7").Trim
        _ncEv8 = dr.GetString("NC_EV8").Trim
        _ncEv9 = dr.GetString("NC_EV9").Trim
        _wrkLocation = dr.GetString("WRK_LOCATION").Trim
        _notes = dr.GetString("NOTES").Trim
        _locked = dr.GetString("LOCKED").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EEV_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@EVENT_TYPE", _eventType.Trim)
                cm.Parameters.AddWithValue("@EVENT_DATE", _eventDate.DBValueTime)
                cm.Parameters.AddWithValue("@EFFECTIVE_DATE", _effectiveDate.DBValueTime)
                cm.Parameters.AddWithValue("@ISSUED_DATE", _issuedDate.DBValueTime)
                cm.Parameters.AddWithValue("@DOC_NO", _docNo.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@EV_VALUE0", _evValue0)
                cm.Parameters.AddWithValue("@EV_VALUE1", _evValue1)
                cm.Parameters.AddWithValue("@EV_VALUE2", _evValue2)
                cm.Parameters.AddWithValue("@EV_VALUE3", _evValue3)
                cm.Parameters.AddWithValue("@EV_VALUE4", _evValue4)
                cm.Parameters.AddWithValue("@EV_VALUE5", _evValue5)
                cm.Parameters.AddWithValue("@EV_VALUE6", _evValue6)
                cm.Parameters.AddWithValue("@EV_VALUE7", _evValue7)
                cm.Parameters.AddWithValue("@EV_VALUE8", _evValue8)
                cm.Parameters.AddWithValue("@EV_VALUE9", _evValue9)
                cm.Parameters.AddWithValue("@EV_DATE1", _evDate1.DBValueTime)
                cm.Parameters.AddWithValue("@EV_DATE2", _evDate2.DBValueTime)
                cm.Parameters.AddWithValue("@EV_DATE3", _evDate3.DBValueTime)
                cm.Parameters.AddWithValue("@EV_DATE4", _evDate4.DBValueTime)
                cm.Parameters.AddWithValue("@EV_DATE5", _evDate5.DBValueTime)
                cm.Parameters.AddWithValue("@EV_DESC1", _evDesc1.Trim)
                cm.Parameters.AddWithValue("@EV_DESC2", _evDesc2.Trim)
                cm.Parameters.AddWithValue("@EV_DESC3", _evDesc3.Trim)
                cm.Parameters.AddWithValue("@EV_DESC4", _evDesc4.Trim)
                cm.Parameters.AddWithValue("@EV_DESC5", _evDesc5.Trim)
                cm.Parameters.AddWithValue("@NC_EV0", _ncEv0.Trim)
                cm.Parameters.AddWithValue("@NC_EV1", _ncEv1.Trim)
                cm.Parameters.AddWithValue("@NC_EV2", _ncEv2.Trim)
                cm.Parameters.AddWithValue("@NC_EV3", _ncEv3.Trim)
                cm.Parameters.AddWithValue("@NC_EV4", _ncEv4.Trim)
                cm.Parameters.AddWithValue("@NC_EV5", _ncEv5.Trim)
                cm.Parameters.AddWithValue("@NC_EV6", _ncEv6.Trim)
                cm.Parameters.AddWithValue("@NC_EV7", _ncEv7.Trim)
                cm.Parameters.AddWithValue("@NC_EV8", _ncEv8.Trim)
                cm.Parameters.AddWithValue("@NC_EV9", _ncEv9.Trim)
                cm.Parameters.AddWithValue("@WRK_LOCATION", _wrkLocation.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@LOCKED", _locked.Trim)
                cm.ExecuteNonQuery()
                _lineNo = CInt(cm.Parameters("@LINE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EEV WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EEVInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEEV(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEEV(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "Print", "ExcelF", "Word", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EEV"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EEVInfoList.GetEEVInfoList
    End Function

#End Region

End Class
End Namespace
