Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A line of a timesheet preset (TPH): the timesheet codes Ts0 to Ts9 of one line and its unit.
''' </summary>
<Serializable()> _
Public Class TPD
    Inherits BusinessBase(Of TPD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _presetCode As String = String.Empty
    Private _lineNo As Integer
    Private _descriptn As String = String.Empty
    Private _ts0 As String = String.Empty
    Private _ts1 As String = String.Empty
    Private _ts2 As String = String.Empty
    Private _ts3 As String = String.Empty
    Private _ts4 As String = String.Empty
    Private _ts5 As String = String.Empty
    Private _ts6 As String = String.Empty
    Private _ts7 As String = String.Empty
    Private _ts8 As String = String.Empty
    Private _ts9 As String = String.Empty
    Private _unit As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property PresetCode() As String
        Get
            Return _presetCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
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

    Public Property Ts0() As String
        Get
            Return _ts0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts0.Equals(value) Then
                _ts0 = value
                PropertyHasChanged("Ts0")
            End If
        End Set
    End Property

    Public Property Ts1() As String
        Get
            Return _ts1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts1.Equals(value) Then
                _ts1 = value
                PropertyHasChanged("Ts1")
            End If
        End Set
    End Property

    Public Property Ts2() As String
        Get
            Return _ts2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts2.Equals(value) Then
                _ts2 = value
                PropertyHasChanged("Ts2")
            End If
        End Set
    End Property

    Public Property Ts3() As String
        Get
            Return _ts3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts3.Equals(value) Then
                _ts3 = value
                PropertyHasChanged("Ts3")
            End If
        End Set
    End Property

    Public Property Ts4() As String
        Get
            Return _ts4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts4.Equals(value) Then
                _ts4 = value
                PropertyHasChanged("Ts4")
            End If
        End Set
    End Property

    Public Property Ts5() As String
        Get
            Return _ts5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts5.Equals(value) Then
                _ts5 = value
                PropertyHasChanged("Ts5")
            End If
        End Set
    End Property

    Public Property Ts6() As String
        Get
            Return _ts6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts6.Equals(value) Then
                _ts6 = value
                PropertyHasChanged("Ts6")
            End If
        End Set
    End Property

    Public Property Ts7() As String
        Get
            Return _ts7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts7.Equals(value) Then
                _ts7 = value
                PropertyHasChanged("Ts7")
            End If
        End Set
    End Property

    Public Property Ts8() As String
        Get
            Return _ts8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts8.Equals(value) Then
                _ts8 = value
                PropertyHasChanged("Ts8")
            End If
        End Set
    End Property

    Public Property Ts9() As String
        Get
            Return _ts9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts9.Equals(value) Then
                _ts9 = value
                PropertyHasChanged("Ts9")
            End If
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return _unit
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _unit.Equals(value) Then
                _unit = value
                PropertyHasChanged("Unit")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _presetCode, _lineNo)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PresetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PresetCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Unit", 10))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankTPD() As TPD
        Dim item As New TPD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewTPD(ByVal presetCode As String, ByVal lineNo As Integer) As TPD
        If KeyDuplicated(presetCode, lineNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("TPD"), presetCode & ":" & lineNo)
        End If
        Return DataPortal.Create(Of TPD)(New Criteria(presetCode, lineNo))
    End Function

    Public Shared Function GetTPD(ByVal presetCode As String, ByVal lineNo As Integer) As TPD
        Return DataPortal.Fetch(Of TPD)(New Criteria(presetCode, lineNo))
    End Function

    Public Shared Sub DeleteTPD(ByVal presetCode As String, ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(presetCode, lineNo))
    End Sub


    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal presetCode As String, ByVal lineNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_TPD WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@PRESET_CODE", If(presetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@LINE_NO", If(lineNo, String.Empty).Trim.ToInteger)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As TPD
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TPD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        TPDInfoList.InvalidateCache()
    End Function

    Public Function CloneTPD(ByVal presetCode As String, ByVal lineNo As String) As TPD
        If KeyDuplicated(presetCode, lineNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("TPD"), presetCode & ":" & lineNo)
        End If
        Dim copy As TPD = MyBase.Clone
        copy._presetCode = If(presetCode, String.Empty).Trim
        copy._lineNo = If(lineNo, String.Empty).Trim.ToInteger
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _presetCode As String
        Public _lineNo As Integer
        Public Sub New(ByVal presetCode As String, ByVal lineNo As Integer)
            _presetCode = If(presetCode, String.Empty).Trim
            _lineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _presetCode = criteria._presetCode
        _lineNo = criteria._lineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_TPD WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", criteria._presetCode)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TPD"), criteria._presetCode & ":" & criteria._lineNo)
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
        _lineNo = dr.GetInt32("LINE_NO")
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _ts0 = dr.GetString("TS0").Trim
        _ts1 = dr.GetString("TS1").Trim
        _ts2 = dr.GetString("TS2").Trim
        _ts3 = dr.GetString("TS3").Trim
        _ts4 = dr.GetString("TS4").Trim
        _ts5 = dr.GetString("TS5").Trim
        _ts6 = dr.GetString("TS6").Trim
        _ts7 = dr.GetString("TS7").Trim
        _ts8 = dr.GetString("TS8").Trim
        _ts9 = dr.GetString("TS9").Trim
        _unit = dr.GetString("UNIT").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TPD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", _presetCode.Trim)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@TS0", _ts0.Trim)
                cm.Parameters.AddWithValue("@TS1", _ts1.Trim)
                cm.Parameters.AddWithValue("@TS2", _ts2.Trim)
                cm.Parameters.AddWithValue("@TS3", _ts3.Trim)
                cm.Parameters.AddWithValue("@TS4", _ts4.Trim)
                cm.Parameters.AddWithValue("@TS5", _ts5.Trim)
                cm.Parameters.AddWithValue("@TS6", _ts6.Trim)
                cm.Parameters.AddWithValue("@TS7", _ts7.Trim)
                cm.Parameters.AddWithValue("@TS8", _ts8.Trim)
                cm.Parameters.AddWithValue("@TS9", _ts9.Trim)
                cm.Parameters.AddWithValue("@UNIT", _unit.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_presetCode, _lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_TPD WHERE DTB=@DTB AND PRESET_CODE=@PRESET_CODE AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PRESET_CODE", criteria._presetCode)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TPDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim parts As String() = If(newId, String.Empty).Split(":"c)
        Return CloneTPD(parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty))
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = If(id, String.Empty).Split(":"c)
        Return GetTPD(parts(0).Trim, If(parts.Length > 1, parts(1), String.Empty).ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "TPD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TPDInfoList.GetTPDInfoList
    End Function

#End Region

End Class
End Namespace
