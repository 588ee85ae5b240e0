Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An assignment of an employee to a working location (WLO), from its effective date to its expiry date.
''' </summary>
<Serializable()> _
Public Class EAW
    Inherits BusinessBase(Of EAW)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineId As Integer
    Private _emplCode As String = String.Empty
    Private _wloId As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _mvmntDate As SmartDate
    Private _effectiveDate As SmartDate
    Private _expiryDate As SmartDate
    Private _reference As String = String.Empty
    Private _concurrent As String = String.Empty
    Private _suspend As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineId() As Integer
        Get
            Return _lineId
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

    Public Property MvmntDate() As String
        Get
            Return _mvmntDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntDate.Text.Equals(value) Then
                _mvmntDate.Text = value
                PropertyHasChanged("MvmntDate")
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

    Public Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expiryDate.Text.Equals(value) Then
                _expiryDate.Text = value
                PropertyHasChanged("ExpiryDate")
            End If
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return _reference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reference.Equals(value) Then
                _reference = value
                PropertyHasChanged("Reference")
            End If
        End Set
    End Property

    Public Property Concurrent() As Boolean
        Get
            Return _concurrent = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_concurrent = "Y") <> value Then
                _concurrent = If(value, "Y", String.Empty)
                PropertyHasChanged("Concurrent")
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
        Return _lineId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WloId")
        ValidationRules.AddRule(AddressOf WorkingLocationDefined, "WloId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WloId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Reference", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Suspend", 1))
    End Sub

    Private Shared Function WorkingLocationDefined(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim wloId As String = CType(target, EAW)._wloId
        If String.IsNullOrEmpty(wloId) OrElse WLOInfoList.ContainsCode(wloId) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("WLO"), wloId)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEAW() As EAW
        Dim item As New EAW
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEAW(ByVal lineId As String) As EAW
        Return DataPortal.Create(Of EAW)(New Criteria(0))
    End Function

    Public Shared Function GetEAW(ByVal lineId As Integer) As EAW
        Return DataPortal.Fetch(Of EAW)(New Criteria(lineId))
    End Function

    Public Shared Sub DeleteEAW(ByVal lineId As Integer)
        DataPortal.Delete(New Criteria(lineId))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EAWInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EAW
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EAW")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EAWInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEAW(ByVal lineId As String) As EAW
        Dim copy As EAW = MyBase.Clone
        copy._lineId = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _lineId As Integer
        Public Sub New(ByVal lineId As Integer)
            _lineId = lineId
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineId = criteria._lineId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EAW WHERE DTB=@DTB AND LINE_ID=@LINE_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria._lineId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EAW"), criteria._lineId)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _lineId = dr.GetInt32("LINE_ID")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _wloId = dr.GetString("WLO_ID").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _mvmntDate = New SmartDate(dr.GetSmartDate("MVMNT_DATE"))
        _effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
        _expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
        _reference = dr.GetString("REFERENCE").Trim
        _concurrent = dr.GetString("CONCURRENT").Trim
        _suspend = dr.GetString("SUSPEND").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EAW_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", _lineId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@WLO_ID", _wloId.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@MVMNT_DATE", _mvmntDate.DBValueTime)
                cm.Parameters.AddWithValue("@EFFECTIVE_DATE", _effectiveDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValueTime)
                cm.Parameters.AddWithValue("@REFERENCE", _reference.Trim)
                cm.Parameters.AddWithValue("@CONCURRENT", _concurrent.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.ExecuteNonQuery()
                _lineId = CInt(cm.Parameters("@LINE_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EAW WHERE DTB=@DTB AND LINE_ID=@LINE_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria._lineId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EAWInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEAW(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEAW(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EAW"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EAWInfoList.GetEAWInfoList
    End Function

#End Region

End Class
End Namespace
