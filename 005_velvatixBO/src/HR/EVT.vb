Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An employee event type: the names of the values, dates and descriptions its events (EEV) carry (an
''' unnamed one is not shown), the analysis categories of their codes and which entries they take.
''' </summary>
<Serializable()> _
Public Class EVT
    Inherits BusinessBase(Of EVT)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _eventType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accountPerLine As String = String.Empty
    Private _assetEntry As String = String.Empty
    Private _documentEntry As String = String.Empty
    Private _wrkLocationEntry As String = String.Empty
    Private _evAnalysis0 As String = String.Empty
    Private _evAnalysis1 As String = String.Empty
    Private _evAnalysis2 As String = String.Empty
    Private _evAnalysis3 As String = String.Empty
    Private _evAnalysis4 As String = String.Empty
    Private _evAnalysis5 As String = String.Empty
    Private _evAnalysis6 As String = String.Empty
    Private _evAnalysis7 As String = String.Empty
    Private _evAnalysis8 As String = String.Empty
    Private _evAnalysis9 As String = String.Empty
    Private _nameEvValue0 As String = String.Empty
    Private _nameEvValue1 As String = String.Empty
    Private _nameEvValue2 As String = String.Empty
    Private _nameEvValue3 As String = String.Empty
    Private _nameEvValue4 As String = String.Empty
    Private _nameEvValue5 As String = String.Empty
    Private _nameEvValue6 As String = String.Empty
    Private _nameEvValue7 As String = String.Empty
    Private _nameEvValue8 As String = String.Empty
    Private _nameEvValue9 As String = String.Empty
    Private _nameEvDate1 As String = String.Empty
    Private _nameEvDate2 As String = String.Empty
    Private _nameEvDate3 As String = String.Empty
    Private _nameEvDate4 As String = String.Empty
    Private _nameEvDate5 As String = String.Empty
    Private _nameEvDesc1 As String = String.Empty
    Private _nameEvDesc2 As String = String.Empty
    Private _nameEvDesc3 As String = String.Empty
    Private _nameEvDesc4 As String = String.Empty
    Private _nameEvDesc5 As String = String.Empty
    Private _suspend As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property EventType() As String
        Get
            Return _eventType
        End Get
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

    Public Property AccountPerLine() As Boolean
        Get
            Return _accountPerLine = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_accountPerLine = "Y") <> value Then
                _accountPerLine = If(value, "Y", String.Empty)
                PropertyHasChanged("AccountPerLine")
            End If
        End Set
    End Property

    Public Property AssetEntry() As Boolean
        Get
            Return _assetEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_assetEntry = "Y") <> value Then
                _assetEntry = If(value, "Y", String.Empty)
                PropertyHasChanged("AssetEntry")
            End If
        End Set
    End Property

    Public Property DocumentEntry() As Boolean
        Get
            Return _documentEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_documentEntry = "Y") <> value Then
                _documentEntry = If(value, "Y", String.Empty)
                PropertyHasChanged("DocumentEntry")
            End If
        End Set
    End Property

    Public Property WrkLocationEntry() As Boolean
        Get
            Return _wrkLocationEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_wrkLocationEntry = "Y") <> value Then
                _wrkLocationEntry = If(value, "Y", String.Empty)
                PropertyHasChanged("WrkLocationEntry")
            End If
        End Set
    End Property

    Public Property EvAnalysis0() As String
        Get
            Return _evAnalysis0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis0.Equals(value) Then
                _evAnalysis0 = value
                PropertyHasChanged("EvAnalysis0")
            End If
        End Set
    End Property

    Public Property EvAnalysis1() As String
        Get
            Return _evAnalysis1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis1.Equals(value) Then
                _evAnalysis1 = value
                PropertyHasChanged("EvAnalysis1")
            End If
        End Set
    End Property

    Public Property EvAnalysis2() As String
        Get
            Return _evAnalysis2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis2.Equals(value) Then
                _evAnalysis2 = value
                PropertyHasChanged("EvAnalysis2")
            End If
        End Set
    End Property

    Public Property EvAnalysis3() As String
        Get
            Return _evAnalysis3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis3.Equals(value) Then
                _evAnalysis3 = value
                PropertyHasChanged("EvAnalysis3")
            End If
        End Set
    End Property

    Public Property EvAnalysis4() As String
        Get
            Return _evAnalysis4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis4.Equals(value) Then
                _evAnalysis4 = value
                PropertyHasChanged("EvAnalysis4")
            End If
        End Set
    End Property

    Public Property EvAnalysis5() As String
        Get
            Return _evAnalysis5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis5.Equals(value) Then
                _evAnalysis5 = value
                PropertyHasChanged("EvAnalysis5")
            End If
        End Set
    End Property

    Public Property EvAnalysis6() As String
        Get
            Return _evAnalysis6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis6.Equals(value) Then
                _evAnalysis6 = value
                PropertyHasChanged("EvAnalysis6")
            End If
        End Set
    End Property

    Public Property EvAnalysis7() As String
        Get
            Return _evAnalysis7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis7.Equals(value) Then
                _evAnalysis7 = value
                PropertyHasChanged("EvAnalysis7")
            End If
        End Set
    End Property

    Public Property EvAnalysis8() As String
        Get
            Return _evAnalysis8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis8.Equals(value) Then
                _evAnalysis8 = value
                PropertyHasChanged("EvAnalysis8")
            End If
        End Set
    End Property

    Public Property EvAnalysis9() As String
        Get
            Return _evAnalysis9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _evAnalysis9.Equals(value) Then
                _evAnalysis9 = value
                PropertyHasChanged("EvAnalysis9")
            End If
        End Set
    End Property

    Public Property NameEvValue0() As String
        Get
            Return _nameEvValue0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue0.Equals(value) Then
                _nameEvValue0 = value
                PropertyHasChanged("NameEvValue0")
            End If
        End Set
    End Property

    Public Property NameEvValue1() As String
        Get
            Return _nameEvValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue1.Equals(value) Then
                _nameEvValue1 = value
                PropertyHasChanged("NameEvValue1")
            End If
        End Set
    End Property

    Public Property NameEvValue2() As String
        Get
            Return _nameEvValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue2.Equals(value) Then
                _nameEvValue2 = value
                PropertyHasChanged("NameEvValue2")
            End If
        End Set
    End Property

    Public Property NameEvValue3() As String
        Get
            Return _nameEvValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue3.Equals(value) Then
                _nameEvValue3 = value
                PropertyHasChanged("NameEvValue3")
            End If
        End Set
    End Property

    Public Property NameEvValue4() As String
        Get
            Return _nameEvValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue4.Equals(value) Then
                _nameEvValue4 = value
                PropertyHasChanged("NameEvValue4")
            End If
        End Set
    End Property

    Public Property NameEvValue5() As String
        Get
            Return _nameEvValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue5.Equals(value) Then
                _nameEvValue5 = value
                PropertyHasChanged("NameEvValue5")
            End If
        End Set
    End Property

    Public Property NameEvValue6() As String
        Get
            Return _nameEvValue6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue6.Equals(value) Then
                _nameEvValue6 = value
                PropertyHasChanged("NameEvValue6")
            End If
        End Set
    End Property

    Public Property NameEvValue7() As String
        Get
            Return _nameEvValue7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue7.Equals(value) Then
                _nameEvValue7 = value
                PropertyHasChanged("NameEvValue7")
            End If
        End Set
    End Property

    Public Property NameEvValue8() As String
        Get
            Return _nameEvValue8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue8.Equals(value) Then
                _nameEvValue8 = value
                PropertyHasChanged("NameEvValue8")
            End If
        End Set
    End Property

    Public Property NameEvValue9() As String
        Get
            Return _nameEvValue9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvValue9.Equals(value) Then
                _nameEvValue9 = value
                PropertyHasChanged("NameEvValue9")
            End If
        End Set
    End Property

    Public Property NameEvDate1() As String
        Get
            Return _nameEvDate1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDate1.Equals(value) Then
                _nameEvDate1 = value
                PropertyHasChanged("NameEvDate1")
            End If
        End Set
    End Property

    Public Property NameEvDate2() As String
        Get
            Return _nameEvDate2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDate2.Equals(value) Then
                _nameEvDate2 = value
                PropertyHasChanged("NameEvDate2")
            End If
        End Set
    End Property

    Public Property NameEvDate3() As String
        Get
            Return _nameEvDate3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDate3.Equals(value) Then
                _nameEvDate3 = value
                PropertyHasChanged("NameEvDate3")
            End If
        End Set
    End Property

    Public Property NameEvDate4() As String
        Get
            Return _nameEvDate4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDate4.Equals(value) Then
                _nameEvDate4 = value
                PropertyHasChanged("NameEvDate4")
            End If
        End Set
    End Property

    Public Property NameEvDate5() As String
        Get
            Return _nameEvDate5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDate5.Equals(value) Then
                _nameEvDate5 = value
                PropertyHasChanged("NameEvDate5")
            End If
        End Set
    End Property

    Public Property NameEvDesc1() As String
        Get
            Return _nameEvDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDesc1.Equals(value) Then
                _nameEvDesc1 = value
                PropertyHasChanged("NameEvDesc1")
            End If
        End Set
    End Property

    Public Property NameEvDesc2() As String
        Get
            Return _nameEvDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDesc2.Equals(value) Then
                _nameEvDesc2 = value
                PropertyHasChanged("NameEvDesc2")
            End If
        End Set
    End Property

    Public Property NameEvDesc3() As String
        Get
            Return _nameEvDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDesc3.Equals(value) Then
                _nameEvDesc3 = value
                PropertyHasChanged("NameEvDesc3")
            End If
        End Set
    End Property

    Public Property NameEvDesc4() As String
        Get
            Return _nameEvDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDesc4.Equals(value) Then
                _nameEvDesc4 = value
                PropertyHasChanged("NameEvDesc4")
            End If
        End Set
    End Property

    Public Property NameEvDesc5() As String
        Get
            Return _nameEvDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameEvDesc5.Equals(value) Then
                _nameEvDesc5 = value
                PropertyHasChanged("NameEvDesc5")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _eventType
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EventType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Descriptn")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EventType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis0", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis1", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis2", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis3", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis4", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis5", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis6", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis7", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis8", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EvAnalysis9", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue0", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue1", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue2", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue3", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue4", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue5", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue6", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue7", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue8", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvValue9", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDate1", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDate2", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDate3", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDate4", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDate5", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDesc1", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDesc2", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDesc3", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDesc4", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NameEvDesc5", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Suspend", 1))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEVT() As EVT
        Dim item As New EVT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEVT(ByVal eventType As String) As EVT
        If KeyDuplicated(eventType) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EVT"), eventType)
        End If
        Return DataPortal.Create(Of EVT)(New Criteria(eventType))
    End Function

    Public Shared Function GetEVT(ByVal eventType As String) As EVT
        Return DataPortal.Fetch(Of EVT)(New Criteria(eventType))
    End Function

    Public Shared Sub DeleteEVT(ByVal eventType As String)
        DataPortal.Delete(New Criteria(eventType))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EVTInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal eventType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EVT WHERE DTB=@DTB AND EVENT_TYPE=@EVENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EVENT_TYPE", If(eventType, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As EVT
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EVT")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EVTInfoList.InvalidateCache()
    End Function

    Public Function CloneEVT(ByVal newId As String) As EVT
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EVT"), newId)
        End If
        Dim copy As EVT = MyBase.Clone
        copy._eventType = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _eventType As String
        Public Sub New(ByVal eventType As String)
            _eventType = If(eventType, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _eventType = criteria._eventType
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EVT WHERE DTB=@DTB AND EVENT_TYPE=@EVENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EVENT_TYPE", criteria._eventType)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EVT"), criteria._eventType)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _eventType = dr.GetString("EVENT_TYPE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _accountPerLine = dr.GetString("ACCOUNT_PER_LINE").Trim
        _assetEntry = dr.GetString("ASSET_ENTRY").Trim
        _documentEntry = dr.GetString("DOCUMENT_ENTRY").Trim
        _wrkLocationEntry = dr.GetString("WRK_LOCATION_ENTRY").Trim
        _evAnalysis0 = dr.GetString("EV_ANALYSIS0").Trim
        _evAnalysis1 = dr.GetString("EV_ANALYSIS1").Trim
        _evAnalysis2 = dr.GetString("EV_ANALYSIS2").Trim
        _evAnalysis3 = dr.GetString("EV_ANALYSIS3").Trim
        _evAnalysis4 = dr.GetString("EV_ANALYSIS4").Trim
        _evAnalysis5 = dr.GetString("EV_ANALYSIS5").Trim
        _evAnalysis6 = dr.GetString("EV_ANALYSIS6").Trim
        _evAnalysis7 = dr.GetString("EV_ANALYSIS7").Trim
        _evAnalysis8 = dr.GetString("EV_ANALYSIS8").Trim
        _evAnalysis9 = dr.GetString("EV_ANALYSIS9").Trim
        _nameEvValue0 = dr.GetString("NAME_EV_VALUE0").Trim
        _nameEvValue1 = dr.GetString("NAME_EV_VALUE1").Trim
        _nameEvValue2 = dr.GetString("NAME_EV_VALUE2").Trim
        _nameEvValue3 = dr.GetString("NAME_EV_VALUE3").Trim
        _nameEvValue4 = dr.GetString("NAME_EV_VALUE4").Trim
        _nameEvValue5 = dr.GetString("NAME_EV_VALUE5").Trim
        _nameEvValue6 = dr.GetString("NAME_EV_VALUE6").Trim
        _nameEvValue7 = dr.GetString("NAME_EV_VALUE7").Trim
        _nameEvValue8 = dr.GetString("NAME_EV_VALUE8").Trim
        _nameEvValue9 = dr.GetString("NAME_EV_VALUE9").Trim
        _nameEvDate1 = dr.GetString("NAME_EV_DATE1").Trim
        _nameEvDate2 = dr.GetString("NAME_EV_DATE2").Trim
        _nameEvDate3 = dr.GetString("NAME_EV_DATE3").Trim
        _nameEvDate4 = dr.GetString("NAME_EV_DATE4").Trim
        _nameEvDate5 = dr.GetString("NAME_EV_DATE5").Trim
        _nameEvDesc1 = dr.GetString("NAME_EV_DESC1").Trim
        _nameEvDesc2 = dr.GetString("NAME_EV_DESC2").Trim
        _nameEvDesc3 = dr.GetString("NAME_EV_DESC3").Trim
        _nameEvDesc4 = dr.GetString("NAME_EV_DESC4").Trim
        _nameEvDesc5 = dr.GetString("NAME_EV_DESC5").Trim
        _suspend = dr.GetString("SUSPEND").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EVT_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EVENT_TYPE", _eventType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@ACCOUNT_PER_LINE", _accountPerLine.Trim)
                cm.Parameters.AddWithValue("@ASSET_ENTRY", _assetEntry.Trim)
                cm.Parameters.AddWithValue("@DOCUMENT_ENTRY", _documentEntry.Trim)
                cm.Parameters.AddWithValue("@WRK_LOCATION_ENTRY", _wrkLocationEntry.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS0", _evAnalysis0.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS1", _evAnalysis1.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS2", _evAnalysis2.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS3", _evAnalysis3.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS4", _evAnalysis4.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS5", _evAnalysis5.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS6", _evAnalysis6.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS7", _evAnalysis7.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS8", _evAnalysis8.Trim)
                cm.Parameters.AddWithValue("@EV_ANALYSIS9", _evAnalysis9.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE0", _nameEvValue0.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE1", _nameEvValue1.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE2", _nameEvValue2.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE3", _nameEvValue3.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE4", _nameEvValue4.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE5", _nameEvValue5.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE6", _nameEvValue6.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE7", _nameEvValue7.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE8", _nameEvValue8.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_VALUE9", _nameEvValue9.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DATE1", _nameEvDate1.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DATE2", _nameEvDate2.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DATE3", _nameEvDate3.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DATE4", _nameEvDate4.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DATE5", _nameEvDate5.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DESC1", _nameEvDesc1.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DESC2", _nameEvDesc2.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DESC3", _nameEvDesc3.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DESC4", _nameEvDesc4.Trim)
                cm.Parameters.AddWithValue("@NAME_EV_DESC5", _nameEvDesc5.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_eventType))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EVT WHERE DTB=@DTB AND EVENT_TYPE=@EVENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EVENT_TYPE", criteria._eventType)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EVTInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEVT(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEVT(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EVT"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EVTInfoList.GetEVTInfoList
    End Function

#End Region

End Class
End Namespace
