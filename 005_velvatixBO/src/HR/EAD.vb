Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A topic of an employee appraisal (EAH): what is assessed, the ratings and up to five reviews.
''' </summary>
<Serializable()> _
Public Class EAD
    Inherits BusinessBase(Of EAD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _appraisalNo As Integer
    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _rating As String = String.Empty
    Private _supervisorRating As String = String.Empty
    Private _actionBy As String = String.Empty
    Private _aprDate1 As SmartDate
    Private _aprDate2 As SmartDate
    Private _aprDate3 As SmartDate
    Private _aprDate4 As SmartDate
    Private _aprDate5 As SmartDate
    Private _aprResult1 As String = String.Empty
    Private _aprResult2 As String = String.Empty
    Private _aprResult3 As String = String.Empty
    Private _aprResult4 As String = String.Empty
    Private _aprResult5 As String = String.Empty
    Private _aprComment1 As String = String.Empty
    Private _aprComment2 As String = String.Empty
    Private _aprComment3 As String = String.Empty
    Private _aprComment4 As String = String.Empty
    Private _aprComment5 As String = String.Empty
    Private _notes As String = String.Empty
    Private _updated As SmartDate
    Private _updatedBy As String = String.Empty
    Private _status As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property AppraisalNo() As Integer
        Get
            Return _appraisalNo
        End Get
        Set(ByVal value As Integer)
            If _appraisalNo <> value Then
                _appraisalNo = value
                PropertyHasChanged("AppraisalNo")
            End If
        End Set
    End Property

    Public Property Code() As String
        Get
            Return _code
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _code.Equals(value) Then
                _code = value
                PropertyHasChanged("Code")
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

    Public Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn1.Equals(value) Then
                _descriptn1 = value
                PropertyHasChanged("Descriptn1")
            End If
        End Set
    End Property

    Public Property Rating() As String
        Get
            Return _rating
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rating.Equals(value) Then
                _rating = value
                PropertyHasChanged("Rating")
            End If
        End Set
    End Property

    Public Property SupervisorRating() As String
        Get
            Return _supervisorRating
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _supervisorRating.Equals(value) Then
                _supervisorRating = value
                PropertyHasChanged("SupervisorRating")
            End If
        End Set
    End Property

    Public Property ActionBy() As String
        Get
            Return _actionBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _actionBy.Equals(value) Then
                _actionBy = value
                PropertyHasChanged("ActionBy")
            End If
        End Set
    End Property

    Public Property AprDate1() As String
        Get
            Return _aprDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprDate1.Text.Equals(value) Then
                _aprDate1.Text = value
                PropertyHasChanged("AprDate1")
            End If
        End Set
    End Property

    Public Property AprDate2() As String
        Get
            Return _aprDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprDate2.Text.Equals(value) Then
                _aprDate2.Text = value
                PropertyHasChanged("AprDate2")
            End If
        End Set
    End Property

    Public Property AprDate3() As String
        Get
            Return _aprDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprDate3.Text.Equals(value) Then
                _aprDate3.Text = value
                PropertyHasChanged("AprDate3")
            End If
        End Set
    End Property

    Public Property AprDate4() As String
        Get
            Return _aprDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprDate4.Text.Equals(value) Then
                _aprDate4.Text = value
                PropertyHasChanged("AprDate4")
            End If
        End Set
    End Property

    Public Property AprDate5() As String
        Get
            Return _aprDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprDate5.Text.Equals(value) Then
                _aprDate5.Text = value
                PropertyHasChanged("AprDate5")
            End If
        End Set
    End Property

    Public Property AprResult1() As String
        Get
            Return _aprResult1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprResult1.Equals(value) Then
                _aprResult1 = value
                PropertyHasChanged("AprResult1")
            End If
        End Set
    End Property

    Public Property AprResult2() As String
        Get
            Return _aprResult2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprResult2.Equals(value) Then
                _aprResult2 = value
                PropertyHasChanged("AprResult2")
            End If
        End Set
    End Property

    Public Property AprResult3() As String
        Get
            Return _aprResult3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprResult3.Equals(value) Then
                _aprResult3 = value
                PropertyHasChanged("AprResult3")
            End If
        End Set
    End Property

    Public Property AprResult4() As String
        Get
            Return _aprResult4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprResult4.Equals(value) Then
                _aprResult4 = value
                PropertyHasChanged("AprResult4")
            End If
        End Set
    End Property

    Public Property AprResult5() As String
        Get
            Return _aprResult5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprResult5.Equals(value) Then
                _aprResult5 = value
                PropertyHasChanged("AprResult5")
            End If
        End Set
    End Property

    Public Property AprComment1() As String
        Get
            Return _aprComment1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprComment1.Equals(value) Then
                _aprComment1 = value
                PropertyHasChanged("AprComment1")
            End If
        End Set
    End Property

    Public Property AprComment2() As String
        Get
            Return _aprComment2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprComment2.Equals(value) Then
                _aprComment2 = value
                PropertyHasChanged("AprComment2")
            End If
        End Set
    End Property

    Public Property AprComment3() As String
        Get
            Return _aprComment3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprComment3.Equals(value) Then
                _aprComment3 = value
                PropertyHasChanged("AprComment3")
            End If
        End Set
    End Property

    Public Property AprComment4() As String
        Get
            Return _aprComment4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprComment4.Equals(value) Then
                _aprComment4 = value
                PropertyHasChanged("AprComment4")
            End If
        End Set
    End Property

    Public Property AprComment5() As String
        Get
            Return _aprComment5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aprComment5.Equals(value) Then
                _aprComment5 = value
                PropertyHasChanged("AprComment5")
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

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    Public Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updatedBy.Equals(value) Then
                _updatedBy = value
                PropertyHasChanged("UpdatedBy")
            End If
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _status.Equals(value) Then
                _status = value
                PropertyHasChanged("Status")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn1", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Rating", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SupervisorRating", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ActionBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AprResult1", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AprResult2", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AprResult3", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AprResult4", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AprResult5", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("UpdatedBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Status", 10))
    End Sub

#End Region

#Region " Business Methods "

    ''' <summary>Whether the topic is closed (its status is DONE).</summary>
    Public Function isLocked() As Boolean
        Return _status = EAH.Done
    End Function

    ''' <summary>Refuses to go on with a closed topic or a topic of a closed appraisal.</summary>
    Public Sub CheckStatusBeforeEditing()
        If isLocked() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Appraisal# {0}-{1} has been closed"), _appraisalNo, _lineNo)
        End If
        If EAHInfoList.GetEAHInfo(_appraisalNo).ApprStatus = EAH.Done Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Appraisal# {0} has been closed"), _appraisalNo)
        End If
    End Sub

    ''' <summary>Closes the topic and saves it.</summary>
    Public Sub MarkedAsDone()
        CheckStatusBeforeEditing()
        _status = EAH.Done
        MarkDirty()
        Save()
    End Sub

    ''' <summary>Opens a closed topic again and saves it.</summary>
    Public Sub MarkedAsUnDone()
        _status = String.Empty
        MarkDirty()
        Save()
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEAD() As EAD
        Dim item As New EAD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEAD(ByVal lineNo As String) As EAD
        Return DataPortal.Create(Of EAD)(New Criteria(0))
    End Function

    Public Shared Function GetEAD(ByVal lineNo As Integer) As EAD
        Return DataPortal.Fetch(Of EAD)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteEAD(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EADInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EAD
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EAD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        ' Every save records when and by whom the topic was last changed.
        _updated = New SmartDate(Today)
        _updatedBy = Context.velvatixContext.CurrentUserCode
        Save = MyBase.Save()
        EADInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEAD(ByVal lineNo As String) As EAD
        Dim copy As EAD = MyBase.Clone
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
                cm.CommandText = "SELECT * FROM velvatix_EAD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EAD"), criteria._lineNo)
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
        _appraisalNo = dr.GetInt32("APPRAISAL_NO")
        _code = dr.GetString("CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
        _rating = dr.GetString("RATING").Trim
        _supervisorRating = dr.GetString("SUPERVISOR_RATING").Trim
        _actionBy = dr.GetString("ACTION_BY").Trim
        _aprDate1 = New SmartDate(dr.GetSmartDate("APR_DATE1"))
        _aprDate2 = New SmartDate(dr.GetSmartDate("APR_DATE2"))
        _aprDate3 = New SmartDate(dr.GetSmartDate("APR_DATE3"))
        _aprDate4 = New SmartDate(dr.GetSmartDate("APR_DATE4"))
        _aprDate5 = New SmartDate(dr.GetSmartDate("APR_DATE5"))
        _aprResult1 = dr.GetString("APR_RESULT1").Trim
        _aprResult2 = dr.GetString("APR_RESULT2").Trim
        _aprResult3 = dr.GetString("APR_RESULT3").Trim
        _aprResult4 = dr.GetString("APR_RESULT4").Trim
        _aprResult5 = dr.GetString("APR_RESULT5").Trim
        _aprComment1 = dr.GetString("APR_COMMENT1").Trim
        _aprComment2 = dr.GetString("APR_COMMENT2").Trim
        _aprComment3 = dr.GetString("APR_COMMENT3").Trim
        _aprComment4 = dr.GetString("APR_COMMENT4").Trim
        _aprComment5 = dr.GetString("APR_COMMENT5").Trim
        _notes = dr.GetString("NOTES").Trim
        _updated = New SmartDate(dr.GetSmartDate("UPDATED"))
        _updatedBy = dr.GetString("UPDATED_BY").Trim
        _status = dr.GetString("STATUS").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EAD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@APPRAISAL_NO", _appraisalNo)
                cm.Parameters.AddWithValue("@CODE", _code.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN1", _descriptn1.Trim)
                cm.Parameters.AddWithValue("@RATING", _rating.Trim)
                cm.Parameters.AddWithValue("@SUPERVISOR_RATING", _supervisorRating.Trim)
                cm.Parameters.AddWithValue("@ACTION_BY", _actionBy.Trim)
                cm.Parameters.AddWithValue("@APR_DATE1", _aprDate1.DBValueTime)
                cm.Parameters.AddWithValue("@APR_DATE2", _aprDate2.DBValueTime)
                cm.Parameters.AddWithValue("@APR_DATE3", _aprDate3.DBValueTime)
                cm.Parameters.AddWithValue("@APR_DATE4", _aprDate4.DBValueTime)
                cm.Parameters.AddWithValue("@APR_DATE5", _aprDate5.DBValueTime)
                cm.Parameters.AddWithValue("@APR_RESULT1", _aprResult1.Trim)
                cm.Parameters.AddWithValue("@APR_RESULT2", _aprResult2.Trim)
                cm.Parameters.AddWithValue("@APR_RESULT3", _aprResult3.Trim)
                cm.Parameters.AddWithValue("@APR_RESULT4", _aprResult4.Trim)
                cm.Parameters.AddWithValue("@APR_RESULT5", _aprResult5.Trim)
                cm.Parameters.AddWithValue("@APR_COMMENT1", _aprComment1.Trim)
                cm.Parameters.AddWithValue("@APR_COMMENT2", _aprComment2.Trim)
                cm.Parameters.AddWithValue("@APR_COMMENT3", _aprComment3.Trim)
                cm.Parameters.AddWithValue("@APR_COMMENT4", _aprComment4.Trim)
                cm.Parameters.AddWithValue("@APR_COMMENT5", _aprComment5.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@UPDATED", _updated.DBValueTime)
                cm.Parameters.AddWithValue("@UPDATED_BY", _updatedBy.Trim)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_EAD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EADInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEAD(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEAD(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "Lock", "UnLock", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EAD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EADInfoList.GetEADInfoList
    End Function

#End Region

End Class
End Namespace
