Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A page of an employee's CV: one past position (company, dates, project, achievements).
''' </summary>
<Serializable()> _
Public Class ECV
    Inherits BusinessBase(Of ECV)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _pageNo As Integer
    Private _emplCode As String = String.Empty
    Private _fromDate As SmartDate
    Private _toDate As SmartDate
    Private _company As String = String.Empty
    Private _workPosition As String = String.Empty
    Private _project As String = String.Empty
    Private _achivements As String = String.Empty
    Private _reference As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property PageNo() As Integer
        Get
            Return _pageNo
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

    Public Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fromDate.Text.Equals(value) Then
                _fromDate.Text = value
                PropertyHasChanged("FromDate")
            End If
        End Set
    End Property

    Public Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toDate.Text.Equals(value) Then
                _toDate.Text = value
                PropertyHasChanged("ToDate")
            End If
        End Set
    End Property

    Public Property Company() As String
        Get
            Return _company
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _company.Equals(value) Then
                _company = value
                PropertyHasChanged("Company")
            End If
        End Set
    End Property

    Public Property WorkPosition() As String
        Get
            Return _workPosition
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workPosition.Equals(value) Then
                _workPosition = value
                PropertyHasChanged("WorkPosition")
            End If
        End Set
    End Property

    Public Property Project() As String
        Get
            Return _project
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _project.Equals(value) Then
                _project = value
                PropertyHasChanged("Project")
            End If
        End Set
    End Property

    Public Property Achivements() As String
        Get
            Return _achivements
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _achivements.Equals(value) Then
                _achivements = value
                PropertyHasChanged("Achivements")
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
        Return _pageNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Company", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WorkPosition", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Project", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Reference", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankECV() As ECV
        Dim item As New ECV
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewECV(ByVal pageNo As String) As ECV
        Return DataPortal.Create(Of ECV)(New Criteria(0))
    End Function

    Public Shared Function GetECV(ByVal pageNo As Integer) As ECV
        Return DataPortal.Fetch(Of ECV)(New Criteria(pageNo))
    End Function

    Public Shared Sub DeleteECV(ByVal pageNo As Integer)
        DataPortal.Delete(New Criteria(pageNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ECVInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As ECV
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ECV")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ECVInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneECV(ByVal pageNo As String) As ECV
        Dim copy As ECV = MyBase.Clone
        copy._pageNo = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _pageNo As Integer
        Public Sub New(ByVal pageNo As Integer)
            _pageNo = pageNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _pageNo = criteria._pageNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_ECV WHERE DTB=@DTB AND PAGE_NO=@PAGE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", criteria._pageNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ECV"), criteria._pageNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _pageNo = dr.GetInt32("PAGE_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _fromDate = New SmartDate(dr.GetSmartDate("FROM_DATE"))
        _toDate = New SmartDate(dr.GetSmartDate("TO_DATE"))
        _company = dr.GetString("COMPANY").Trim
        _workPosition = dr.GetString("WORK_POSITION").Trim
        _project = dr.GetString("PROJECT").Trim
        _achivements = dr.GetString("ACHIVEMENTS").Trim
        _reference = dr.GetString("REFERENCE").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ECV_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", _pageNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@FROM_DATE", _fromDate.DBValueTime)
                cm.Parameters.AddWithValue("@TO_DATE", _toDate.DBValueTime)
                cm.Parameters.AddWithValue("@COMPANY", _company.Trim)
                cm.Parameters.AddWithValue("@WORK_POSITION", _workPosition.Trim)
                cm.Parameters.AddWithValue("@PROJECT", _project.Trim)
                cm.Parameters.AddWithValue("@ACHIVEMENTS", _achivements.Trim)
                cm.Parameters.AddWithValue("@REFERENCE", _reference.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
                _pageNo = CInt(cm.Parameters("@PAGE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_pageNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_ECV WHERE DTB=@DTB AND PAGE_NO=@PAGE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", criteria._pageNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ECVInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneECV(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetECV(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ECV"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ECVInfoList.GetECVInfoList
    End Function

#End Region

End Class
End Namespace
