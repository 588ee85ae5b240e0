Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A company asset held by an employee, from the day it was received to the day it was returned.
''' </summary>
<Serializable()> _
Public Class EAS
    Inherits BusinessBase(Of EAS)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineId As Integer
    Private _emplCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetName As String = String.Empty
    Private _receivingDate As SmartDate
    Private _returnDate As SmartDate
    Private _notes As String = String.Empty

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

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AssetName() As String
        Get
            Return _assetName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetName.Equals(value) Then
                _assetName = value
                PropertyHasChanged("AssetName")
            End If
        End Set
    End Property

    Public Property ReceivingDate() As String
        Get
            Return _receivingDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _receivingDate.Text.Equals(value) Then
                _receivingDate.Text = value
                PropertyHasChanged("ReceivingDate")
            End If
        End Set
    End Property

    Public Property ReturnDate() As String
        Get
            Return _returnDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _returnDate.Text.Equals(value) Then
                _returnDate.Text = value
                PropertyHasChanged("ReturnDate")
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
        Return _lineId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetName", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEAS() As EAS
        Dim item As New EAS
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEAS(ByVal lineId As String) As EAS
        Return DataPortal.Create(Of EAS)(New Criteria(0))
    End Function

    Public Shared Function GetEAS(ByVal lineId As Integer) As EAS
        Return DataPortal.Fetch(Of EAS)(New Criteria(lineId))
    End Function

    Public Shared Sub DeleteEAS(ByVal lineId As Integer)
        DataPortal.Delete(New Criteria(lineId))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EASInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EAS
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EAS")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EASInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEAS(ByVal lineId As String) As EAS
        Dim copy As EAS = MyBase.Clone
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
                cm.CommandText = "SELECT * FROM velvatix_EAS WHERE DTB=@DTB AND LINE_ID=@LINE_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria._lineId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EAS"), criteria._lineId)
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
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _assetName = dr.GetString("ASSET_NAME").Trim
        _receivingDate = New SmartDate(dr.GetSmartDate("RECEIVING_DATE"))
        _returnDate = New SmartDate(dr.GetSmartDate("RETURN_DATE"))
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EAS_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", _lineId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_NAME", _assetName.Trim)
                cm.Parameters.AddWithValue("@RECEIVING_DATE", _receivingDate.DBValueTime)
                cm.Parameters.AddWithValue("@RETURN_DATE", _returnDate.DBValueTime)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_EAS WHERE DTB=@DTB AND LINE_ID=@LINE_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria._lineId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EASInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEAS(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEAS(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EAS"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EASInfoList.GetEASInfoList
    End Function

#End Region

End Class
End Namespace
