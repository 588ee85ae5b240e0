Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A round of an interview (ITV) and its results.
''' </summary>
<Serializable()> _
Public Class IVD
    Inherits BusinessBase(Of IVD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _itvNo As Integer
    Private _roundNo As Integer
    Private _itvDate As SmartDate
    Private _interviewer As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _result1 As String = String.Empty
    Private _result2 As String = String.Empty
    Private _result3 As String = String.Empty
    Private _result4 As String = String.Empty
    Private _result5 As String = String.Empty
    Private _comments1 As String = String.Empty
    Private _comments2 As String = String.Empty
    Private _comments3 As String = String.Empty
    Private _comments4 As String = String.Empty
    Private _comments5 As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property ItvNo() As Integer
        Get
            Return _itvNo
        End Get
        Set(ByVal value As Integer)
            If _itvNo <> value Then
                _itvNo = value
                PropertyHasChanged("ItvNo")
            End If
        End Set
    End Property

    Public Property RoundNo() As Integer
        Get
            Return _roundNo
        End Get
        Set(ByVal value As Integer)
            If _roundNo <> value Then
                _roundNo = value
                PropertyHasChanged("RoundNo")
            End If
        End Set
    End Property

    Public Property ItvDate() As String
        Get
            Return _itvDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itvDate.Text.Equals(value) Then
                _itvDate.Text = value
                PropertyHasChanged("ItvDate")
            End If
        End Set
    End Property

    Public Property Interviewer() As String
        Get
            Return _interviewer
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _interviewer.Equals(value) Then
                _interviewer = value
                PropertyHasChanged("Interviewer")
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

    Public Property Result1() As String
        Get
            Return _result1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _result1.Equals(value) Then
                _result1 = value
                PropertyHasChanged("Result1")
            End If
        End Set
    End Property

    Public Property Result2() As String
        Get
            Return _result2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _result2.Equals(value) Then
                _result2 = value
                PropertyHasChanged("Result2")
            End If
        End Set
    End Property

    Public Property Result3() As String
        Get
            Return _result3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _result3.Equals(value) Then
                _result3 = value
                PropertyHasChanged("Result3")
            End If
        End Set
    End Property

    Public Property Result4() As String
        Get
            Return _result4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _result4.Equals(value) Then
                _result4 = value
                PropertyHasChanged("Result4")
            End If
        End Set
    End Property

    Public Property Result5() As String
        Get
            Return _result5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _result5.Equals(value) Then
                _result5 = value
                PropertyHasChanged("Result5")
            End If
        End Set
    End Property

    Public Property Comments1() As String
        Get
            Return _comments1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments1.Equals(value) Then
                _comments1 = value
                PropertyHasChanged("Comments1")
            End If
        End Set
    End Property

    Public Property Comments2() As String
        Get
            Return _comments2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments2.Equals(value) Then
                _comments2 = value
                PropertyHasChanged("Comments2")
            End If
        End Set
    End Property

    Public Property Comments3() As String
        Get
            Return _comments3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments3.Equals(value) Then
                _comments3 = value
                PropertyHasChanged("Comments3")
            End If
        End Set
    End Property

    Public Property Comments4() As String
        Get
            Return _comments4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments4.Equals(value) Then
                _comments4 = value
                PropertyHasChanged("Comments4")
            End If
        End Set
    End Property

    Public Property Comments5() As String
        Get
            Return _comments5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments5.Equals(value) Then
                _comments5 = value
                PropertyHasChanged("Comments5")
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
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Interviewer", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Result1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Result2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Result3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Result4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Result5", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankIVD() As IVD
        Dim item As New IVD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewIVD(ByVal lineNo As String) As IVD
        Return DataPortal.Create(Of IVD)(New Criteria(0))
    End Function

    Public Shared Function GetIVD(ByVal lineNo As Integer) As IVD
        Return DataPortal.Fetch(Of IVD)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteIVD(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return IVDInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As IVD
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("IVD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        IVDInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneIVD(ByVal lineNo As String) As IVD
        Dim copy As IVD = MyBase.Clone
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
                cm.CommandText = "SELECT * FROM velvatix_IVD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("IVD"), criteria._lineNo)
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
        _itvNo = dr.GetInt32("ITV_NO")
        _roundNo = dr.GetInt32("ROUND_NO")
        _itvDate = New SmartDate(dr.GetSmartDate("ITV_DATE"))
        _interviewer = dr.GetString("INTERVIEWER").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _result1 = dr.GetString("RESULT1").Trim
        _result2 = dr.GetString("RESULT2").Trim
        _result3 = dr.GetString("RESULT3").Trim
        _result4 = dr.GetString("RESULT4").Trim
        _result5 = dr.GetString("RESULT5").Trim
        _comments1 = dr.GetString("COMMENTS1").Trim
        _comments2 = dr.GetString("COMMENTS2").Trim
        _comments3 = dr.GetString("COMMENTS3").Trim
        _comments4 = dr.GetString("COMMENTS4").Trim
        _comments5 = dr.GetString("COMMENTS5").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_IVD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@ITV_NO", _itvNo)
                cm.Parameters.AddWithValue("@ROUND_NO", _roundNo)
                cm.Parameters.AddWithValue("@ITV_DATE", _itvDate.DBValueTime)
                cm.Parameters.AddWithValue("@INTERVIEWER", _interviewer.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@RESULT1", _result1.Trim)
                cm.Parameters.AddWithValue("@RESULT2", _result2.Trim)
                cm.Parameters.AddWithValue("@RESULT3", _result3.Trim)
                cm.Parameters.AddWithValue("@RESULT4", _result4.Trim)
                cm.Parameters.AddWithValue("@RESULT5", _result5.Trim)
                cm.Parameters.AddWithValue("@COMMENTS1", _comments1.Trim)
                cm.Parameters.AddWithValue("@COMMENTS2", _comments2.Trim)
                cm.Parameters.AddWithValue("@COMMENTS3", _comments3.Trim)
                cm.Parameters.AddWithValue("@COMMENTS4", _comments4.Trim)
                cm.Parameters.AddWithValue("@COMMENTS5", _comments5.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_IVD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        IVDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneIVD(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetIVD(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "IVD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return IVDInfoList.GetIVDInfoList
    End Function

#End Region

End Class
End Namespace
