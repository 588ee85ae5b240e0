Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An insurance of an employee, by its registration number: type, issuer, dates and the company's and
''' employee's shares of the premium in percent.
''' </summary>
<Serializable()> _
Public Class INS
    Inherits BusinessBase(Of INS)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _insRegNo As String = String.Empty
    Private _lineNo As Integer
    Private _emplCode As String = String.Empty
    Private _insType As String = String.Empty
    Private _issuedBy As String = String.Empty
    Private _issuedDate As SmartDate
    Private _startDate As SmartDate
    Private _expiryDate As SmartDate
    Private _hospital As String = String.Empty
    Private _comPercent As Decimal
    Private _empPercent As Decimal
    Private _extDate1 As SmartDate
    Private _extDate2 As SmartDate
    Private _extDate3 As SmartDate
    Private _extDate4 As SmartDate
    Private _extDate5 As SmartDate
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _extValue1 As Decimal
    Private _extValue2 As Decimal
    Private _extValue3 As Decimal
    Private _extValue4 As Decimal
    Private _extValue5 As Decimal
    Private _notes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property InsRegNo() As String
        Get
            Return _insRegNo
        End Get
    End Property

    Public Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
        Set(ByVal value As Integer)
            If _lineNo <> value Then
                _lineNo = value
                PropertyHasChanged("LineNo")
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

    Public Property InsType() As String
        Get
            Return _insType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insType.Equals(value) Then
                _insType = value
                PropertyHasChanged("InsType")
            End If
        End Set
    End Property

    Public Property IssuedBy() As String
        Get
            Return _issuedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedBy.Equals(value) Then
                _issuedBy = value
                PropertyHasChanged("IssuedBy")
            End If
        End Set
    End Property

    Public Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedDate.Text.Equals(value) Then
                _issuedDate.Text = value
                PropertyHasChanged("IssuedDate")
            End If
        End Set
    End Property

    Public Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _startDate.Text.Equals(value) Then
                _startDate.Text = value
                PropertyHasChanged("StartDate")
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

    Public Property Hospital() As String
        Get
            Return _hospital
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _hospital.Equals(value) Then
                _hospital = value
                PropertyHasChanged("Hospital")
            End If
        End Set
    End Property

    Public Property ComPercent() As Decimal
        Get
            Return _comPercent
        End Get
        Set(ByVal value As Decimal)
            If _comPercent <> value Then
                _comPercent = value
                PropertyHasChanged("ComPercent")
            End If
        End Set
    End Property

    Public Property EmpPercent() As Decimal
        Get
            Return _empPercent
        End Get
        Set(ByVal value As Decimal)
            If _empPercent <> value Then
                _empPercent = value
                PropertyHasChanged("EmpPercent")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Text.Equals(value) Then
                _extDate3.Text = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Text.Equals(value) Then
                _extDate4.Text = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property ExtDate5() As String
        Get
            Return _extDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate5.Text.Equals(value) Then
                _extDate5.Text = value
                PropertyHasChanged("ExtDate5")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc1.Equals(value) Then
                _extDesc1 = value
                PropertyHasChanged("ExtDesc1")
            End If
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc2.Equals(value) Then
                _extDesc2 = value
                PropertyHasChanged("ExtDesc2")
            End If
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc3.Equals(value) Then
                _extDesc3 = value
                PropertyHasChanged("ExtDesc3")
            End If
        End Set
    End Property

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
            End If
        End Set
    End Property

    Public Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc5.Equals(value) Then
                _extDesc5 = value
                PropertyHasChanged("ExtDesc5")
            End If
        End Set
    End Property

    Public Property ExtValue1() As Decimal
        Get
            Return _extValue1
        End Get
        Set(ByVal value As Decimal)
            If _extValue1 <> value Then
                _extValue1 = value
                PropertyHasChanged("ExtValue1")
            End If
        End Set
    End Property

    Public Property ExtValue2() As Decimal
        Get
            Return _extValue2
        End Get
        Set(ByVal value As Decimal)
            If _extValue2 <> value Then
                _extValue2 = value
                PropertyHasChanged("ExtValue2")
            End If
        End Set
    End Property

    Public Property ExtValue3() As Decimal
        Get
            Return _extValue3
        End Get
        Set(ByVal value As Decimal)
            If _extValue3 <> value Then
                _extValue3 = value
                PropertyHasChanged("ExtValue3")
            End If
        End Set
    End Property

    Public Property ExtValue4() As Decimal
        Get
            Return _extValue4
        End Get
        Set(ByVal value As Decimal)
            If _extValue4 <> value Then
                _extValue4 = value
                PropertyHasChanged("ExtValue4")
            End If
        End Set
    End Property

    Public Property ExtValue5() As Decimal
        Get
            Return _extValue5
        End Get
        Set(ByVal value As Decimal)
            If _extValue5 <> value Then
                _extValue5 = value
                PropertyHasChanged("ExtValue5")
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
        Return _insRegNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "InsRegNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("InsRegNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("InsType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IssuedBy", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Hospital", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc5", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankINS() As INS
        Dim item As New INS
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewINS(ByVal insRegNo As String) As INS
        If KeyDuplicated(insRegNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("INS"), insRegNo)
        End If
        Return DataPortal.Create(Of INS)(New Criteria(insRegNo))
    End Function

    Public Shared Function GetINS(ByVal insRegNo As String) As INS
        Return DataPortal.Fetch(Of INS)(New Criteria(insRegNo))
    End Function

    Public Shared Sub DeleteINS(ByVal insRegNo As String)
        DataPortal.Delete(New Criteria(insRegNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return INSInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal insRegNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_INS WHERE DTB=@DTB AND INS_REG_NO=@INS_REG_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@INS_REG_NO", If(insRegNo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As INS
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("INS")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        INSInfoList.InvalidateCache()
    End Function

    Public Function CloneINS(ByVal newId As String) As INS
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("INS"), newId)
        End If
        Dim copy As INS = MyBase.Clone
        copy._insRegNo = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _insRegNo As String
        Public Sub New(ByVal insRegNo As String)
            _insRegNo = If(insRegNo, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _insRegNo = criteria._insRegNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_INS WHERE DTB=@DTB AND INS_REG_NO=@INS_REG_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@INS_REG_NO", criteria._insRegNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("INS"), criteria._insRegNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _insRegNo = dr.GetString("INS_REG_NO").Trim
        _lineNo = dr.GetInt32("LINE_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _insType = dr.GetString("INS_TYPE").Trim
        _issuedBy = dr.GetString("ISSUED_BY").Trim
        _issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
        _startDate = New SmartDate(dr.GetSmartDate("START_DATE"))
        _expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
        _hospital = dr.GetString("HOSPITAL").Trim
        _comPercent = CDec(If(IsDBNull(dr("COM_PERCENT")), 0D, dr("COM_PERCENT")))
        _empPercent = CDec(If(IsDBNull(dr("EMP_PERCENT")), 0D, dr("EMP_PERCENT")))
        _extDate1 = New SmartDate(dr.GetSmartDate("EXT_DATE1"))
        _extDate2 = New SmartDate(dr.GetSmartDate("EXT_DATE2"))
        _extDate3 = New SmartDate(dr.GetSmartDate("EXT_DATE3"))
        _extDate4 = New SmartDate(dr.GetSmartDate("EXT_DATE4"))
        _extDate5 = New SmartDate(dr.GetSmartDate("EXT_DATE5"))
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDesc5 = dr.GetString("EXT_DESC5").Trim
        _extValue1 = CDec(If(IsDBNull(dr("EXT_VALUE1")), 0D, dr("EXT_VALUE1")))
        _extValue2 = CDec(If(IsDBNull(dr("EXT_VALUE2")), 0D, dr("EXT_VALUE2")))
        _extValue3 = CDec(If(IsDBNull(dr("EXT_VALUE3")), 0D, dr("EXT_VALUE3")))
        _extValue4 = CDec(If(IsDBNull(dr("EXT_VALUE4")), 0D, dr("EXT_VALUE4")))
        _extValue5 = CDec(If(IsDBNull(dr("EXT_VALUE5")), 0D, dr("EXT_VALUE5")))
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_INS_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@INS_REG_NO", _insRegNo.Trim)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@INS_TYPE", _insType.Trim)
                cm.Parameters.AddWithValue("@ISSUED_BY", _issuedBy.Trim)
                cm.Parameters.AddWithValue("@ISSUED_DATE", _issuedDate.DBValueTime)
                cm.Parameters.AddWithValue("@START_DATE", _startDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValueTime)
                cm.Parameters.AddWithValue("@HOSPITAL", _hospital.Trim)
                cm.Parameters.AddWithValue("@COM_PERCENT", _comPercent)
                cm.Parameters.AddWithValue("@EMP_PERCENT", _empPercent)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE5", _extDate5.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC5", _extDesc5.Trim)
                cm.Parameters.AddWithValue("@EXT_VALUE1", _extValue1)
                cm.Parameters.AddWithValue("@EXT_VALUE2", _extValue2)
                cm.Parameters.AddWithValue("@EXT_VALUE3", _extValue3)
                cm.Parameters.AddWithValue("@EXT_VALUE4", _extValue4)
                cm.Parameters.AddWithValue("@EXT_VALUE5", _extValue5)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_insRegNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_INS WHERE DTB=@DTB AND INS_REG_NO=@INS_REG_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@INS_REG_NO", criteria._insRegNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        INSInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneINS(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetINS(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "INS"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return INSInfoList.GetINSInfoList
    End Function

#End Region

End Class
End Namespace
