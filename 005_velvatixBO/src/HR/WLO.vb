Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A working location: a unit of the organisation (site, department, group, team) with its cost centre,
''' GL accounts and analysis codes (categories L0 to L9).
''' </summary>
<Serializable()> _
Public Class WLO
    Inherits BusinessBase(Of WLO)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _wloId As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookup As String = String.Empty
    Private _site As String = String.Empty
    Private _department As String = String.Empty
    Private _groupId As String = String.Empty
    Private _teamId As String = String.Empty
    Private _costCenter As String = String.Empty
    Private _glAccount1 As String = String.Empty
    Private _glAccount2 As String = String.Empty
    Private _glAccount3 As String = String.Empty
    Private _glAccount4 As String = String.Empty
    Private _glAccount5 As String = String.Empty
    Private _analL0 As String = String.Empty
    Private _analL1 As String = String.Empty
    Private _analL2 As String = String.Empty
    Private _analL3 As String = String.Empty
    Private _analL4 As String = String.Empty
    Private _analL5 As String = String.Empty
    Private _analL6 As String = String.Empty
    Private _analL7 As String = String.Empty
    Private _analL8 As String = String.Empty
    Private _analL9 As String = String.Empty
    Private _closed As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property WloId() As String
        Get
            Return _wloId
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

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property Site() As String
        Get
            Return _site
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _site.Equals(value) Then
                _site = value
                PropertyHasChanged("Site")
            End If
        End Set
    End Property

    Public Property Department() As String
        Get
            Return _department
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _department.Equals(value) Then
                _department = value
                PropertyHasChanged("Department")
            End If
        End Set
    End Property

    Public Property GroupId() As String
        Get
            Return _groupId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _groupId.Equals(value) Then
                _groupId = value
                PropertyHasChanged("GroupId")
            End If
        End Set
    End Property

    Public Property TeamId() As String
        Get
            Return _teamId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _teamId.Equals(value) Then
                _teamId = value
                PropertyHasChanged("TeamId")
            End If
        End Set
    End Property

    Public Property CostCenter() As String
        Get
            Return _costCenter
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _costCenter.Equals(value) Then
                _costCenter = value
                PropertyHasChanged("CostCenter")
            End If
        End Set
    End Property

    Public Property GlAccount1() As String
        Get
            Return _glAccount1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAccount1.Equals(value) Then
                _glAccount1 = value
                PropertyHasChanged("GlAccount1")
            End If
        End Set
    End Property

    Public Property GlAccount2() As String
        Get
            Return _glAccount2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAccount2.Equals(value) Then
                _glAccount2 = value
                PropertyHasChanged("GlAccount2")
            End If
        End Set
    End Property

    Public Property GlAccount3() As String
        Get
            Return _glAccount3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAccount3.Equals(value) Then
                _glAccount3 = value
                PropertyHasChanged("GlAccount3")
            End If
        End Set
    End Property

    Public Property GlAccount4() As String
        Get
            Return _glAccount4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAccount4.Equals(value) Then
                _glAccount4 = value
                PropertyHasChanged("GlAccount4")
            End If
        End Set
    End Property

    Public Property GlAccount5() As String
        Get
            Return _glAccount5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glAccount5.Equals(value) Then
                _glAccount5 = value
                PropertyHasChanged("GlAccount5")
            End If
        End Set
    End Property

    Public Property AnalL0() As String
        Get
            Return _analL0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL0.Equals(value) Then
                _analL0 = value
                PropertyHasChanged("AnalL0")
            End If
        End Set
    End Property

    Public Property AnalL1() As String
        Get
            Return _analL1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL1.Equals(value) Then
                _analL1 = value
                PropertyHasChanged("AnalL1")
            End If
        End Set
    End Property

    Public Property AnalL2() As String
        Get
            Return _analL2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL2.Equals(value) Then
                _analL2 = value
                PropertyHasChanged("AnalL2")
            End If
        End Set
    End Property

    Public Property AnalL3() As String
        Get
            Return _analL3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL3.Equals(value) Then
                _analL3 = value
                PropertyHasChanged("AnalL3")
            End If
        End Set
    End Property

    Public Property AnalL4() As String
        Get
            Return _analL4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL4.Equals(value) Then
                _analL4 = value
                PropertyHasChanged("AnalL4")
            End If
        End Set
    End Property

    Public Property AnalL5() As String
        Get
            Return _analL5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL5.Equals(value) Then
                _analL5 = value
                PropertyHasChanged("AnalL5")
            End If
        End Set
    End Property

    Public Property AnalL6() As String
        Get
            Return _analL6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL6.Equals(value) Then
                _analL6 = value
                PropertyHasChanged("AnalL6")
            End If
        End Set
    End Property

    Public Property AnalL7() As String
        Get
            Return _analL7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL7.Equals(value) Then
                _analL7 = value
                PropertyHasChanged("AnalL7")
            End If
        End Set
    End Property

    Public Property AnalL8() As String
        Get
            Return _analL8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL8.Equals(value) Then
                _analL8 = value
                PropertyHasChanged("AnalL8")
            End If
        End Set
    End Property

    Public Property AnalL9() As String
        Get
            Return _analL9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analL9.Equals(value) Then
                _analL9 = value
                PropertyHasChanged("AnalL9")
            End If
        End Set
    End Property

    Public Property Closed() As String
        Get
            Return _closed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _closed.Equals(value) Then
                _closed = value
                PropertyHasChanged("Closed")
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
        Return _wloId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WloId")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Descriptn")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WloId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Lookup", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Site", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Department", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GroupId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TeamId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CostCenter", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GlAccount1", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GlAccount2", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GlAccount3", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GlAccount4", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("GlAccount5", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalL9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Closed", 1))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankWLO() As WLO
        Dim item As New WLO
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewWLO(ByVal wloId As String) As WLO
        If KeyDuplicated(wloId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("WLO"), wloId)
        End If
        Return DataPortal.Create(Of WLO)(New Criteria(wloId))
    End Function

    Public Shared Function GetWLO(ByVal wloId As String) As WLO
        Return DataPortal.Fetch(Of WLO)(New Criteria(wloId))
    End Function

    Public Shared Sub DeleteWLO(ByVal wloId As String)
        DataPortal.Delete(New Criteria(wloId))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return WLOInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal wloId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_WLO WHERE DTB=@DTB AND WLO_ID=@WLO_ID"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@WLO_ID", If(wloId, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As WLO
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WLO")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        WLOInfoList.InvalidateCache()
    End Function

    Public Function CloneWLO(ByVal newId As String) As WLO
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("WLO"), newId)
        End If
        Dim copy As WLO = MyBase.Clone
        copy._wloId = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _wloId As String
        Public Sub New(ByVal wloId As String)
            _wloId = If(wloId, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _wloId = criteria._wloId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_WLO WHERE DTB=@DTB AND WLO_ID=@WLO_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WLO_ID", criteria._wloId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("WLO"), criteria._wloId)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _wloId = dr.GetString("WLO_ID").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _site = dr.GetString("SITE").Trim
        _department = dr.GetString("DEPARTMENT").Trim
        _groupId = dr.GetString("GROUP_ID").Trim
        _teamId = dr.GetString("TEAM_ID").Trim
        _costCenter = dr.GetString("COST_CENTER").Trim
        _glAccount1 = dr.GetString("GL_ACCOUNT1").Trim
        _glAccount2 = dr.GetString("GL_ACCOUNT2").Trim
        _glAccount3 = dr.GetString("GL_ACCOUNT3").Trim
        _glAccount4 = dr.GetString("GL_ACCOUNT4").Trim
        _glAccount5 = dr.GetString("GL_ACCOUNT5").Trim
        _analL0 = dr.GetString("ANAL_L0").Trim
        _analL1 = dr.GetString("ANAL_L1").Trim
        _analL2 = dr.GetString("ANAL_L2").Trim
        _analL3 = dr.GetString("ANAL_L3").Trim
        _analL4 = dr.GetString("ANAL_L4").Trim
        _analL5 = dr.GetString("ANAL_L5").Trim
        _analL6 = dr.GetString("ANAL_L6").Trim
        _analL7 = dr.GetString("ANAL_L7").Trim
        _analL8 = dr.GetString("ANAL_L8").Trim
        _analL9 = dr.GetString("ANAL_L9").Trim
        _closed = dr.GetString("CLOSED").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WLO_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WLO_ID", _wloId.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@SITE", _site.Trim)
                cm.Parameters.AddWithValue("@DEPARTMENT", _department.Trim)
                cm.Parameters.AddWithValue("@GROUP_ID", _groupId.Trim)
                cm.Parameters.AddWithValue("@TEAM_ID", _teamId.Trim)
                cm.Parameters.AddWithValue("@COST_CENTER", _costCenter.Trim)
                cm.Parameters.AddWithValue("@GL_ACCOUNT1", _glAccount1.Trim)
                cm.Parameters.AddWithValue("@GL_ACCOUNT2", _glAccount2.Trim)
                cm.Parameters.AddWithValue("@GL_ACCOUNT3", _glAccount3.Trim)
                cm.Parameters.AddWithValue("@GL_ACCOUNT4", _glAccount4.Trim)
                cm.Parameters.AddWithValue("@GL_ACCOUNT5", _glAccount5.Trim)
                cm.Parameters.AddWithValue("@ANAL_L0", _analL0.Trim)
                cm.Parameters.AddWithValue("@ANAL_L1", _analL1.Trim)
                cm.Parameters.AddWithValue("@ANAL_L2", _analL2.Trim)
                cm.Parameters.AddWithValue("@ANAL_L3", _analL3.Trim)
                cm.Parameters.AddWithValue("@ANAL_L4", _analL4.Trim)
                cm.Parameters.AddWithValue("@ANAL_L5", _analL5.Trim)
                cm.Parameters.AddWithValue("@ANAL_L6", _analL6.Trim)
                cm.Parameters.AddWithValue("@ANAL_L7", _analL7.Trim)
                cm.Parameters.AddWithValue("@ANAL_L8", _analL8.Trim)
                cm.Parameters.AddWithValue("@ANAL_L9", _analL9.Trim)
                cm.Parameters.AddWithValue("@CLOSED", _closed.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_wloId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_WLO WHERE DTB=@DTB AND WLO_ID=@WLO_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WLO_ID", criteria._wloId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WLOInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWLO(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWLO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WLO"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WLOInfoList.GetWLOInfoList
    End Function

#End Region

End Class
End Namespace
