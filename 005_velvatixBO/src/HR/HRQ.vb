Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A recruitment request: how many people are wanted for a working location, why, and what they must bring.
''' </summary>
<Serializable()> _
Public Class HRQ
    Inherits BusinessBase(Of HRQ)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _reqId As Integer
    Private _reqNo As String = String.Empty
    Private _reqDate As SmartDate
    Private _submitBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _dueDate As SmartDate
    Private _wloId As String = String.Empty
    Private _wrkLocation As String = String.Empty
    Private _qty As Integer
    Private _ageFrom As Integer
    Private _ageTo As Integer
    Private _gender As String = String.Empty
    Private _education As String = String.Empty
    Private _experience As String = String.Empty
    Private _skill As String = String.Empty
    Private _lang As String = String.Empty
    Private _it As String = String.Empty
    Private _extReq1 As String = String.Empty
    Private _extReq2 As String = String.Empty
    Private _extReq3 As String = String.Empty
    Private _extReq4 As String = String.Empty
    Private _reqReason1 As String = String.Empty
    Private _reqReason2 As String = String.Empty
    Private _reqReason3 As String = String.Empty
    Private _reqReason4 As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property ReqId() As Integer
        Get
            Return _reqId
        End Get
    End Property

    Public Property ReqNo() As String
        Get
            Return _reqNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqNo.Equals(value) Then
                _reqNo = value
                PropertyHasChanged("ReqNo")
            End If
        End Set
    End Property

    Public Property ReqDate() As String
        Get
            Return _reqDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqDate.Text.Equals(value) Then
                _reqDate.Text = value
                PropertyHasChanged("ReqDate")
            End If
        End Set
    End Property

    Public Property SubmitBy() As String
        Get
            Return _submitBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _submitBy.Equals(value) Then
                _submitBy = value
                PropertyHasChanged("SubmitBy")
            End If
        End Set
    End Property

    Public Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _apprDate.Text.Equals(value) Then
                _apprDate.Text = value
                PropertyHasChanged("ApprDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Text.Equals(value) Then
                _dueDate.Text = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property WloId() As String
        Get
            Return _wloId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wloId.Equals(value) Then
                _wloId = value
                PropertyHasChanged("WloId")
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

    Public Property Qty() As Integer
        Get
            Return _qty
        End Get
        Set(ByVal value As Integer)
            If _qty <> value Then
                _qty = value
                PropertyHasChanged("Qty")
            End If
        End Set
    End Property

    Public Property AgeFrom() As Integer
        Get
            Return _ageFrom
        End Get
        Set(ByVal value As Integer)
            If _ageFrom <> value Then
                _ageFrom = value
                PropertyHasChanged("AgeFrom")
            End If
        End Set
    End Property

    Public Property AgeTo() As Integer
        Get
            Return _ageTo
        End Get
        Set(ByVal value As Integer)
            If _ageTo <> value Then
                _ageTo = value
                PropertyHasChanged("AgeTo")
            End If
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return _gender
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gender.Equals(value) Then
                _gender = value
                PropertyHasChanged("Gender")
            End If
        End Set
    End Property

    Public Property Education() As String
        Get
            Return _education
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _education.Equals(value) Then
                _education = value
                PropertyHasChanged("Education")
            End If
        End Set
    End Property

    Public Property Experience() As String
        Get
            Return _experience
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _experience.Equals(value) Then
                _experience = value
                PropertyHasChanged("Experience")
            End If
        End Set
    End Property

    Public Property Skill() As String
        Get
            Return _skill
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _skill.Equals(value) Then
                _skill = value
                PropertyHasChanged("Skill")
            End If
        End Set
    End Property

    Public Property Lang() As String
        Get
            Return _lang
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lang.Equals(value) Then
                _lang = value
                PropertyHasChanged("Lang")
            End If
        End Set
    End Property

    Public Property It() As String
        Get
            Return _it
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _it.Equals(value) Then
                _it = value
                PropertyHasChanged("It")
            End If
        End Set
    End Property

    Public Property ExtReq1() As String
        Get
            Return _extReq1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extReq1.Equals(value) Then
                _extReq1 = value
                PropertyHasChanged("ExtReq1")
            End If
        End Set
    End Property

    Public Property ExtReq2() As String
        Get
            Return _extReq2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extReq2.Equals(value) Then
                _extReq2 = value
                PropertyHasChanged("ExtReq2")
            End If
        End Set
    End Property

    Public Property ExtReq3() As String
        Get
            Return _extReq3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extReq3.Equals(value) Then
                _extReq3 = value
                PropertyHasChanged("ExtReq3")
            End If
        End Set
    End Property

    Public Property ExtReq4() As String
        Get
            Return _extReq4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extReq4.Equals(value) Then
                _extReq4 = value
                PropertyHasChanged("ExtReq4")
            End If
        End Set
    End Property

    Public Property ReqReason1() As String
        Get
            Return _reqReason1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqReason1.Equals(value) Then
                _reqReason1 = value
                PropertyHasChanged("ReqReason1")
            End If
        End Set
    End Property

    Public Property ReqReason2() As String
        Get
            Return _reqReason2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqReason2.Equals(value) Then
                _reqReason2 = value
                PropertyHasChanged("ReqReason2")
            End If
        End Set
    End Property

    Public Property ReqReason3() As String
        Get
            Return _reqReason3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqReason3.Equals(value) Then
                _reqReason3 = value
                PropertyHasChanged("ReqReason3")
            End If
        End Set
    End Property

    Public Property ReqReason4() As String
        Get
            Return _reqReason4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reqReason4.Equals(value) Then
                _reqReason4 = value
                PropertyHasChanged("ReqReason4")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _reqId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReqNo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SubmitBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WloId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WrkLocation", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Gender", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Education", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Experience", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Skill", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Lang", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("It", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtReq1", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtReq2", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtReq3", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtReq4", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReqReason1", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReqReason2", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReqReason3", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReqReason4", 250))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankHRQ() As HRQ
        Dim item As New HRQ
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewHRQ(ByVal reqId As String) As HRQ
        Return DataPortal.Create(Of HRQ)(New Criteria(0))
    End Function

    ''' <summary>The id is the request number as text.</summary>
    Public Shared Function GetBO(ByVal id As String) As HRQ
        Return DataPortal.Fetch(Of HRQ)(New Criteria(id.ToInteger))
    End Function

    Public Shared Sub DeleteHRQ(ByVal reqId As Integer)
        DataPortal.Delete(New Criteria(reqId))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return HRQInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As HRQ
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("HRQ")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        HRQInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneHRQ(ByVal reqId As String) As HRQ
        Dim copy As HRQ = MyBase.Clone
        copy._reqId = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _reqId As Integer
        Public Sub New(ByVal reqId As Integer)
            _reqId = reqId
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _reqId = criteria._reqId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_HRQ WHERE DTB=@DTB AND REQ_ID=@REQ_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@REQ_ID", criteria._reqId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("HRQ"), criteria._reqId)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _reqId = dr.GetInt32("REQ_ID")
        _reqNo = dr.GetString("REQ_NO").Trim
        _reqDate = New SmartDate(dr.GetSmartDate("REQ_DATE"))
        _submitBy = dr.GetString("SUBMIT_BY").Trim
        _apprDate = New SmartDate(dr.GetSmartDate("APPR_DATE"))
        _dueDate = New SmartDate(dr.GetSmartDate("DUE_DATE"))
        _wloId = dr.GetString("WLO_ID").Trim
        _wrkLocation = dr.GetString("WRK_LOCATION").Trim
        _qty = dr.GetInt32("QTY")
        _ageFrom = dr.GetInt32("AGE_FROM")
        _ageTo = dr.GetInt32("AGE_TO")
        _gender = dr.GetString("GENDER").Trim
        _education = dr.GetString("EDUCATION").Trim
        _experience = dr.GetString("EXPERIENCE").Trim
        _skill = dr.GetString("SKILL").Trim
        _lang = dr.GetString("LANG").Trim
        _it = dr.GetString("IT").Trim
        _extReq1 = dr.GetString("EXT_REQ1").Trim
        _extReq2 = dr.GetString("EXT_REQ2").Trim
        _extReq3 = dr.GetString("EXT_REQ3").Trim
        _extReq4 = dr.GetString("EXT_REQ4").Trim
        _reqReason1 = dr.GetString("REQ_REASON1").Trim
        _reqReason2 = dr.GetString("REQ_REASON2").Trim
        _reqReason3 = dr.GetString("REQ_REASON3").Trim
        _reqReason4 = dr.GetString("REQ_REASON4").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_HRQ_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@REQ_ID", _reqId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@REQ_NO", _reqNo.Trim)
                cm.Parameters.AddWithValue("@REQ_DATE", _reqDate.DBValueTime)
                cm.Parameters.AddWithValue("@SUBMIT_BY", _submitBy.Trim)
                cm.Parameters.AddWithValue("@APPR_DATE", _apprDate.DBValueTime)
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.DBValueTime)
                cm.Parameters.AddWithValue("@WLO_ID", _wloId.Trim)
                cm.Parameters.AddWithValue("@WRK_LOCATION", _wrkLocation.Trim)
                cm.Parameters.AddWithValue("@QTY", _qty)
                cm.Parameters.AddWithValue("@AGE_FROM", _ageFrom)
                cm.Parameters.AddWithValue("@AGE_TO", _ageTo)
                cm.Parameters.AddWithValue("@GENDER", _gender.Trim)
                cm.Parameters.AddWithValue("@EDUCATION", _education.Trim)
                cm.Parameters.AddWithValue("@EXPERIENCE", _experience.Trim)
                cm.Parameters.AddWithValue("@SKILL", _skill.Trim)
                cm.Parameters.AddWithValue("@LANG", _lang.Trim)
                cm.Parameters.AddWithValue("@IT", _it.Trim)
                cm.Parameters.AddWithValue("@EXT_REQ1", _extReq1.Trim)
                cm.Parameters.AddWithValue("@EXT_REQ2", _extReq2.Trim)
                cm.Parameters.AddWithValue("@EXT_REQ3", _extReq3.Trim)
                cm.Parameters.AddWithValue("@EXT_REQ4", _extReq4.Trim)
                cm.Parameters.AddWithValue("@REQ_REASON1", _reqReason1.Trim)
                cm.Parameters.AddWithValue("@REQ_REASON2", _reqReason2.Trim)
                cm.Parameters.AddWithValue("@REQ_REASON3", _reqReason3.Trim)
                cm.Parameters.AddWithValue("@REQ_REASON4", _reqReason4.Trim)
                cm.ExecuteNonQuery()
                _reqId = CInt(cm.Parameters("@REQ_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_reqId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_HRQ WHERE DTB=@DTB AND REQ_ID=@REQ_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@REQ_ID", criteria._reqId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        HRQInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneHRQ(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "HRQ"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return HRQInfoList.GetHRQInfoList
    End Function

#End Region

End Class
End Namespace
