Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A certificate held by an employee, by its number.
''' </summary>
<Serializable()> _
Public Class CER
    Inherits BusinessBase(Of CER)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _cerNo As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _cerType As String = String.Empty
    Private _issuedBy As String = String.Empty
    Private _issuedDate As SmartDate
    Private _expiryDate As SmartDate
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _extDesc6 As String = String.Empty
    Private _extDesc7 As String = String.Empty
    Private _extDesc8 As String = String.Empty
    Private _extDesc9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property CerNo() As String
        Get
            Return _cerNo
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

    Public Property CerType() As String
        Get
            Return _cerType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerType.Equals(value) Then
                _cerType = value
                PropertyHasChanged("CerType")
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

    Public Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc0.Equals(value) Then
                _extDesc0 = value
                PropertyHasChanged("ExtDesc0")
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

    Public Property ExtDesc6() As String
        Get
            Return _extDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc6.Equals(value) Then
                _extDesc6 = value
                PropertyHasChanged("ExtDesc6")
            End If
        End Set
    End Property

    Public Property ExtDesc7() As String
        Get
            Return _extDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc7.Equals(value) Then
                _extDesc7 = value
                PropertyHasChanged("ExtDesc7")
            End If
        End Set
    End Property

    Public Property ExtDesc8() As String
        Get
            Return _extDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc8.Equals(value) Then
                _extDesc8 = value
                PropertyHasChanged("ExtDesc8")
            End If
        End Set
    End Property

    Public Property ExtDesc9() As String
        Get
            Return _extDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc9.Equals(value) Then
                _extDesc9 = value
                PropertyHasChanged("ExtDesc9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _cerNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CerNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CerNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CerType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IssuedBy", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc0", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc5", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc6", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc7", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc8", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc9", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankCER() As CER
        Dim item As New CER
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewCER(ByVal cerNo As String) As CER
        If KeyDuplicated(cerNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("CER"), cerNo)
        End If
        Return DataPortal.Create(Of CER)(New Criteria(cerNo))
    End Function

    Public Shared Function GetCER(ByVal cerNo As String) As CER
        Return DataPortal.Fetch(Of CER)(New Criteria(cerNo))
    End Function

    Public Shared Sub DeleteCER(ByVal cerNo As String)
        DataPortal.Delete(New Criteria(cerNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return CERInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal cerNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CER_NO", If(cerNo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As CER
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CER")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CERInfoList.InvalidateCache()
    End Function

    Public Function CloneCER(ByVal newId As String) As CER
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("CER"), newId)
        End If
        Dim copy As CER = MyBase.Clone
        copy._cerNo = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _cerNo As String
        Public Sub New(ByVal cerNo As String)
            _cerNo = If(cerNo, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _cerNo = criteria._cerNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", criteria._cerNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("CER"), criteria._cerNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _cerNo = dr.GetString("CER_NO").Trim
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _cerType = dr.GetString("CER_TYPE").Trim
        _issuedBy = dr.GetString("ISSUED_BY").Trim
        _issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
        _expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
        _extDesc0 = dr.GetString("EXT_DESC0").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDesc5 = dr.GetString("EXT_DESC5").Trim
        _extDesc6 = dr.GetString("EXT_DESC6").Trim
        _extDesc7 = dr.GetString("EXT_DESC7").Trim
        _extDesc8 = dr.GetString("EXT_DESC8").Trim
        _extDesc9 = dr.GetString("EXT_DESC9").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CER_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", _cerNo.Trim)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@CER_TYPE", _cerType.Trim)
                cm.Parameters.AddWithValue("@ISSUED_BY", _issuedBy.Trim)
                cm.Parameters.AddWithValue("@ISSUED_DATE", _issuedDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC5", _extDesc5.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC6", _extDesc6.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC7", _extDesc7.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC8", _extDesc8.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC9", _extDesc9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_cerNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_CER WHERE DTB=@DTB AND CER_NO=@CER_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CER_NO", criteria._cerNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        CERInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneCER(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCER(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CER"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CERInfoList.GetCERInfoList
    End Function

#End Region

End Class
End Namespace
