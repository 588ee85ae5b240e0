Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A relative or contact of an employee (the kind of relation, whether to call in an emergency).
''' </summary>
<Serializable()> _
Public Class ESN
    Inherits BusinessBase(Of ESN)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _emplCode As String = String.Empty
    Private _cntType As String = String.Empty
    Private _contactId As String = String.Empty
    Private _contactName As String = String.Empty
    Private _nickName As String = String.Empty
    Private _relEmplCode As String = String.Empty
    Private _dob As SmartDate
    Private _occupation As String = String.Empty
    Private _phone1 As String = String.Empty
    Private _email As String = String.Empty
    Private _im As String = String.Empty
    Private _web As String = String.Empty
    Private _alive As String = String.Empty
    Private _isEmergency As String = String.Empty
    Private _notes As String = String.Empty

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

    Public Property CntType() As String
        Get
            Return _cntType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cntType.Equals(value) Then
                _cntType = value
                PropertyHasChanged("CntType")
            End If
        End Set
    End Property

    Public Property ContactId() As String
        Get
            Return _contactId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contactId.Equals(value) Then
                _contactId = value
                PropertyHasChanged("ContactId")
            End If
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return _contactName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contactName.Equals(value) Then
                _contactName = value
                PropertyHasChanged("ContactName")
            End If
        End Set
    End Property

    Public Property NickName() As String
        Get
            Return _nickName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nickName.Equals(value) Then
                _nickName = value
                PropertyHasChanged("NickName")
            End If
        End Set
    End Property

    Public Property RelEmplCode() As String
        Get
            Return _relEmplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _relEmplCode.Equals(value) Then
                _relEmplCode = value
                PropertyHasChanged("RelEmplCode")
            End If
        End Set
    End Property

    Public Property Dob() As String
        Get
            Return _dob.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dob.Text.Equals(value) Then
                _dob.Text = value
                PropertyHasChanged("Dob")
            End If
        End Set
    End Property

    Public Property Occupation() As String
        Get
            Return _occupation
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _occupation.Equals(value) Then
                _occupation = value
                PropertyHasChanged("Occupation")
            End If
        End Set
    End Property

    Public Property Phone1() As String
        Get
            Return _phone1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _phone1.Equals(value) Then
                _phone1 = value
                PropertyHasChanged("Phone1")
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _email.Equals(value) Then
                _email = value
                PropertyHasChanged("Email")
            End If
        End Set
    End Property

    Public Property Im() As String
        Get
            Return _im
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _im.Equals(value) Then
                _im = value
                PropertyHasChanged("Im")
            End If
        End Set
    End Property

    Public Property Web() As String
        Get
            Return _web
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _web.Equals(value) Then
                _web = value
                PropertyHasChanged("Web")
            End If
        End Set
    End Property

    Public Property Alive() As Boolean
        Get
            Return _alive = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_alive = "Y") <> value Then
                _alive = If(value, "Y", String.Empty)
                PropertyHasChanged("Alive")
            End If
        End Set
    End Property

    Public Property IsEmergency() As Boolean
        Get
            Return _isEmergency = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_isEmergency = "Y") <> value Then
                _isEmergency = If(value, "Y", String.Empty)
                PropertyHasChanged("IsEmergency")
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

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CntType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ContactId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ContactName", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NickName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("RelEmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Occupation", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Phone1", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Email", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Im", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Web", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankESN() As ESN
        Dim item As New ESN
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewESN(ByVal lineNo As String) As ESN
        Return DataPortal.Create(Of ESN)(New Criteria(0))
    End Function

    Public Shared Function GetESN(ByVal lineNo As Integer) As ESN
        Return DataPortal.Fetch(Of ESN)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteESN(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ESNInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As ESN
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ESN")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ESNInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneESN(ByVal lineNo As String) As ESN
        Dim copy As ESN = MyBase.Clone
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
                cm.CommandText = "SELECT * FROM velvatix_ESN WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ESN"), criteria._lineNo)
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
        _cntType = dr.GetString("CNT_TYPE").Trim
        _contactId = dr.GetString("CONTACT_ID").Trim
        _contactName = dr.GetString("CONTACT_NAME").Trim
        _nickName = dr.GetString("NICK_NAME").Trim
        _relEmplCode = dr.GetString("REL_EMPL_CODE").Trim
        _dob = New SmartDate(dr.GetSmartDate("DOB"))
        _occupation = dr.GetString("OCCUPATION").Trim
        _phone1 = dr.GetString("PHONE1").Trim
        _email = dr.GetString("EMAIL").Trim
        _im = dr.GetString("IM").Trim
        _web = dr.GetString("WEB").Trim
        _alive = dr.GetString("ALIVE").Trim
        _isEmergency = dr.GetString("IS_EMERGENCY").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ESN_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@CNT_TYPE", _cntType.Trim)
                cm.Parameters.AddWithValue("@CONTACT_ID", _contactId.Trim)
                cm.Parameters.AddWithValue("@CONTACT_NAME", _contactName.Trim)
                cm.Parameters.AddWithValue("@NICK_NAME", _nickName.Trim)
                cm.Parameters.AddWithValue("@REL_EMPL_CODE", _relEmplCode.Trim)
                cm.Parameters.AddWithValue("@DOB", _dob.DBValueTime)
                cm.Parameters.AddWithValue("@OCCUPATION", _occupation.Trim)
                cm.Parameters.AddWithValue("@PHONE1", _phone1.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@IM", _im.Trim)
                cm.Parameters.AddWithValue("@WEB", _web.Trim)
                cm.Parameters.AddWithValue("@ALIVE", _alive.Trim)
                cm.Parameters.AddWithValue("@IS_EMERGENCY", _isEmergency.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_ESN WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ESNInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneESN(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetESN(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ESN"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ESNInfoList.GetESNInfoList
    End Function

#End Region

End Class
End Namespace
