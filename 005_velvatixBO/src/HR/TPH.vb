Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A timesheet preset: a named set of timesheet lines (TPD) for an employee or a working location.
''' </summary>
<Serializable()> _
Public Class TPH
    Inherits BusinessBase(Of TPH)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _presetCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _wlo As String = String.Empty
    Private _dag As String = String.Empty
    Private _suspend As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property PresetCode() As String
        Get
            Return _presetCode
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

    Public Property Wlo() As String
        Get
            Return _wlo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wlo.Equals(value) Then
                _wlo = value
                PropertyHasChanged("Wlo")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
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
        Return _presetCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PresetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PresetCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Wlo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Dag", 20))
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

    Public Shared Function BlankTPH() As TPH
        Dim item As New TPH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewTPH(ByVal presetCode As String) As TPH
        If KeyDuplicated(presetCode) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("TPH"), presetCode)
        End If
        Return DataPortal.Create(Of TPH)(New Criteria(presetCode))
    End Function

    Public Shared Function GetTPH(ByVal presetCode As String) As TPH
        Return DataPortal.Fetch(Of TPH)(New Criteria(presetCode))
    End Function

    Public Shared Sub DeleteTPH(ByVal presetCode As String)
        DataPortal.Delete(New Criteria(presetCode))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return TPHInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal presetCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_TPH WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@PRESET_CODE", If(presetCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As TPH
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TPH")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        TPHInfoList.InvalidateCache()
    End Function

    Public Function CloneTPH(ByVal newId As String) As TPH
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("TPH"), newId)
        End If
        Dim copy As TPH = MyBase.Clone
        copy._presetCode = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _presetCode As String
        Public Sub New(ByVal presetCode As String)
            _presetCode = If(presetCode, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _presetCode = criteria._presetCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_TPH WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", criteria._presetCode)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TPH"), criteria._presetCode)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _presetCode = dr.GetString("PRESET_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _wlo = dr.GetString("WLO").Trim
        _dag = dr.GetString("DAG").Trim
        _suspend = dr.GetString("SUSPEND").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TPH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", _presetCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@WLO", _wlo.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_presetCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_TPH WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", criteria._presetCode)
                cm.ExecuteNonQuery()
            End Using
            ' The lines go with it.
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_TPD WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", criteria._presetCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TPHInfoList.InvalidateCache()
        TPDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneTPH(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetTPH(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "TPH"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TPHInfoList.GetTPHInfoList
    End Function

#End Region

End Class
End Namespace
