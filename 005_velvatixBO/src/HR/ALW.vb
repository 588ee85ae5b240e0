Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An allowance of a labour contract (ELC): its code, the dates it applies from and to, and its values.
''' </summary>
<Serializable()> _
Public Class ALW
    Inherits BusinessBase(Of ALW)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _ctrNo As String = String.Empty
    Private _allowanceCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookup As String = String.Empty
    Private _applyDate As SmartDate
    Private _submitDate As SmartDate
    Private _expiryDate As SmartDate
    Private _alwValue1 As Decimal
    Private _alwValue2 As Decimal
    Private _alwValue3 As Decimal
    Private _alwValue4 As Decimal
    Private _alwValue5 As Decimal
    Private _suspend As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property AllowanceCode() As String
        Get
            Return _allowanceCode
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

    Public Property ApplyDate() As String
        Get
            Return _applyDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _applyDate.Text.Equals(value) Then
                _applyDate.Text = value
                PropertyHasChanged("ApplyDate")
            End If
        End Set
    End Property

    Public Property SubmitDate() As String
        Get
            Return _submitDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _submitDate.Text.Equals(value) Then
                _submitDate.Text = value
                PropertyHasChanged("SubmitDate")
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

    Public Property AlwValue1() As Decimal
        Get
            Return _alwValue1
        End Get
        Set(ByVal value As Decimal)
            If _alwValue1 <> value Then
                _alwValue1 = value
                PropertyHasChanged("AlwValue1")
            End If
        End Set
    End Property

    Public Property AlwValue2() As Decimal
        Get
            Return _alwValue2
        End Get
        Set(ByVal value As Decimal)
            If _alwValue2 <> value Then
                _alwValue2 = value
                PropertyHasChanged("AlwValue2")
            End If
        End Set
    End Property

    Public Property AlwValue3() As Decimal
        Get
            Return _alwValue3
        End Get
        Set(ByVal value As Decimal)
            If _alwValue3 <> value Then
                _alwValue3 = value
                PropertyHasChanged("AlwValue3")
            End If
        End Set
    End Property

    Public Property AlwValue4() As Decimal
        Get
            Return _alwValue4
        End Get
        Set(ByVal value As Decimal)
            If _alwValue4 <> value Then
                _alwValue4 = value
                PropertyHasChanged("AlwValue4")
            End If
        End Set
    End Property

    Public Property AlwValue5() As Decimal
        Get
            Return _alwValue5
        End Get
        Set(ByVal value As Decimal)
            If _alwValue5 <> value Then
                _alwValue5 = value
                PropertyHasChanged("AlwValue5")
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
        Return String.Format("{0}:{1}", _ctrNo, _allowanceCode)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CtrNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AllowanceCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CtrNo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AllowanceCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Lookup", 50))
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

    Public Shared Function BlankALW() As ALW
        Dim item As New ALW
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewALW(ByVal ctrNo As String, ByVal allowanceCode As String) As ALW
        If KeyDuplicated(ctrNo, allowanceCode) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ALW"), ctrNo & ":" & allowanceCode)
        End If
        Return DataPortal.Create(Of ALW)(New Criteria(ctrNo, allowanceCode))
    End Function

    Public Shared Function GetALW(ByVal ctrNo As String, ByVal allowanceCode As String) As ALW
        Return DataPortal.Fetch(Of ALW)(New Criteria(ctrNo, allowanceCode))
    End Function

    Public Shared Sub DeleteALW(ByVal ctrNo As String, ByVal allowanceCode As String)
        DataPortal.Delete(New Criteria(ctrNo, allowanceCode))
    End Sub

    Private Shared Function SplitId(ByVal id As String) As String()
        Dim parts As String() = If(id, String.Empty).Split(":"c)
        Return {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal ctrNo As String, ByVal allowanceCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_ALW WHERE DTB=@DTB AND CTR_NO=@CTR_NO AND ALLOWANCE_CODE=@ALLOWANCE_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CTR_NO", If(ctrNo, String.Empty).Trim)
                cm.Parameters.AddWithValue("@ALLOWANCE_CODE", If(allowanceCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As ALW
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ALW")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ALWInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The new id is the copy's key as "CtrNo:AllowanceCode".
    ''' </summary>
    Public Function CloneALW(ByVal newId As String) As ALW
        Dim parts As String() = SplitId(newId)
        If KeyDuplicated(parts(0), parts(1)) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ALW"), newId)
        End If
        Dim copy As ALW = MyBase.Clone
        copy._ctrNo = parts(0)
        copy._allowanceCode = parts(1)
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _ctrNo As String
        Public _allowanceCode As String
        Public Sub New(ByVal ctrNo As String, ByVal allowanceCode As String)
            _ctrNo = If(ctrNo, String.Empty).Trim
            _allowanceCode = If(allowanceCode, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ctrNo = criteria._ctrNo
        _allowanceCode = criteria._allowanceCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_ALW WHERE DTB=@DTB AND CTR_NO=@CTR_NO AND ALLOWANCE_CODE=@ALLOWANCE_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", criteria._ctrNo)
                cm.Parameters.AddWithValue("@ALLOWANCE_CODE", criteria._allowanceCode)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ALW"), criteria._ctrNo & ":" & criteria._allowanceCode)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _ctrNo = dr.GetString("CTR_NO").Trim
        _allowanceCode = dr.GetString("ALLOWANCE_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _applyDate = New SmartDate(dr.GetSmartDate("APPLY_DATE"))
        _submitDate = New SmartDate(dr.GetSmartDate("SUBMIT_DATE"))
        _expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
        _alwValue1 = CDec(If(IsDBNull(dr("ALW_VALUE1")), 0D, dr("ALW_VALUE1")))
        _alwValue2 = CDec(If(IsDBNull(dr("ALW_VALUE2")), 0D, dr("ALW_VALUE2")))
        _alwValue3 = CDec(If(IsDBNull(dr("ALW_VALUE3")), 0D, dr("ALW_VALUE3")))
        _alwValue4 = CDec(If(IsDBNull(dr("ALW_VALUE4")), 0D, dr("ALW_VALUE4")))
        _alwValue5 = CDec(If(IsDBNull(dr("ALW_VALUE5")), 0D, dr("ALW_VALUE5")))
        _suspend = dr.GetString("SUSPEND").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ALW_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", _ctrNo.Trim)
                cm.Parameters.AddWithValue("@ALLOWANCE_CODE", _allowanceCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@APPLY_DATE", _applyDate.DBValueTime)
                cm.Parameters.AddWithValue("@SUBMIT_DATE", _submitDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValueTime)
                cm.Parameters.AddWithValue("@ALW_VALUE1", _alwValue1)
                cm.Parameters.AddWithValue("@ALW_VALUE2", _alwValue2)
                cm.Parameters.AddWithValue("@ALW_VALUE3", _alwValue3)
                cm.Parameters.AddWithValue("@ALW_VALUE4", _alwValue4)
                cm.Parameters.AddWithValue("@ALW_VALUE5", _alwValue5)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ctrNo, _allowanceCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_ALW WHERE DTB=@DTB AND CTR_NO=@CTR_NO AND ALLOWANCE_CODE=@ALLOWANCE_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", criteria._ctrNo)
                cm.Parameters.AddWithValue("@ALLOWANCE_CODE", criteria._allowanceCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ALWInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneALW(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = SplitId(id)
        Return GetALW(parts(0), parts(1))
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ALW"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ALWInfoList.GetALWInfoList
    End Function

#End Region

End Class
End Namespace
