Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A line of an event processor (EPH): the property of the event (EEVInfo) whose value goes to a
''' property of the processor's target object.
''' </summary>
<Serializable()> _
Public Class EPD
    Inherits BusinessBase(Of EPD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _ephId As Integer
    Private _lineNo As Integer
    Private _source As String = String.Empty
    Private _target As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property EphId() As Integer
        Get
            Return _ephId
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property Source() As String
        Get
            Return _source
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _source.Equals(value) Then
                _source = value
                PropertyHasChanged("Source")
            End If
        End Set
    End Property

    Public Property Target() As String
        Get
            Return _target
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _target.Equals(value) Then
                _target = value
                PropertyHasChanged("Target")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _ephId, _lineNo)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Source")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Target")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Source", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Target", 100))
    End Sub

#End Region

#Region " Business Methods "

    ''' <summary>The target class of the line's processor (EPH.TargetObj).</summary>
    Public Function MyTarget() As String
        Dim header = EPHInfoList.GetEPHInfoList.FirstOrDefault(Function(info) info.EphId = _ephId)
        Return If(header Is Nothing, String.Empty, header.TargetObj)
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEPD() As EPD
        Dim item As New EPD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEPD(ByVal ephId As Integer, ByVal lineNo As Integer) As EPD
        If KeyDuplicated(ephId, lineNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPD"), ephId & ":" & lineNo)
        End If
        Return DataPortal.Create(Of EPD)(New Criteria(ephId, lineNo))
    End Function

    Public Shared Function GetEPD(ByVal ephId As Integer, ByVal lineNo As Integer) As EPD
        Return DataPortal.Fetch(Of EPD)(New Criteria(ephId, lineNo))
    End Function

    Public Shared Sub DeleteEPD(ByVal ephId As Integer, ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(ephId, lineNo))
    End Sub

    ''' <summary>
    ''' The id is the key as "EphId:LineNo".
    ''' </summary>
    Public Shared Function Exists(ByVal id As String) As Boolean
        Dim parts As String() = SplitId(id)
        Return KeyDuplicated(parts(0), parts(1))
    End Function

    Private Shared Function SplitId(ByVal id As String) As String()
        Dim parts As String() = If(id, String.Empty).Split(":"c)
        Return {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal ephId As String, ByVal lineNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EPD WHERE DTB=@DTB AND EPH_ID=@EPH_ID AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EPH_ID", If(ephId, String.Empty).Trim.ToInteger)
                cm.Parameters.AddWithValue("@LINE_NO", If(lineNo, String.Empty).Trim.ToInteger)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As EPD
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EPD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EPDInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The new id is the copy's key as "EphId:LineNo".
    ''' </summary>
    Public Function CloneEPD(ByVal newId As String) As EPD
        Dim parts As String() = SplitId(newId)
        If KeyDuplicated(parts(0), parts(1)) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPD"), newId)
        End If
        Dim copy As EPD = MyBase.Clone
        copy._ephId = parts(0).ToInteger
        copy._lineNo = parts(1).ToInteger
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _ephId As Integer
        Public _lineNo As Integer
        Public Sub New(ByVal ephId As Integer, ByVal lineNo As Integer)
            _ephId = ephId
            _lineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ephId = criteria._ephId
        _lineNo = criteria._lineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EPD WHERE DTB=@DTB AND EPH_ID=@EPH_ID AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_ID", criteria._ephId)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EPD"), criteria._ephId & ":" & criteria._lineNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _ephId = dr.GetInt32("EPH_ID")
        _lineNo = dr.GetInt32("LINE_NO")
        _source = dr.GetString("SOURCE").Trim
        _target = dr.GetString("TARGET").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EPD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_ID", _ephId)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@SOURCE", _source.Trim)
                cm.Parameters.AddWithValue("@TARGET", _target.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ephId, _lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EPD WHERE DTB=@DTB AND EPH_ID=@EPH_ID AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EPH_ID", criteria._ephId)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EPDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEPD(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = SplitId(id)
        Return GetEPD(parts(0).ToInteger, parts(1).ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EPD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EPDInfoList.GetEPDInfoList
    End Function

#End Region

End Class
End Namespace
