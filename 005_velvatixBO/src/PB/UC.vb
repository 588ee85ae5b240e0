Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' A unit conversion: a quantity in unit ConvertFrom, multiplied ("*") or divided ("/") by Factor, is the quantity in unit ConvertTo.
''' </summary>
<Serializable()> _
Public Class UC
    Inherits BusinessBase(Of UC)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _convertFrom As String = String.Empty
    Private _convertTo As String = String.Empty
    Private _convertOperator As String = String.Empty
    Private _factor As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property ConvertFrom() As String
        Get
            Return _convertFrom
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property ConvertTo() As String
        Get
            Return _convertTo
        End Get
    End Property

    Public Property ConvertOperator() As String
        Get
            Return _convertOperator
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convertOperator.Equals(value) Then
                _convertOperator = value
                PropertyHasChanged("ConvertOperator")
            End If
        End Set
    End Property

    Public Property Factor() As Decimal
        Get
            Return _factor
        End Get
        Set(ByVal value As Decimal)
            If _factor <> value Then
                _factor = value
                PropertyHasChanged("Factor")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _convertFrom, _convertTo)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ConvertFrom")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ConvertFrom", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ConvertTo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ConvertTo", 10))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("ConvertOperator", "^[*/]$"))
        ValidationRules.AddRule(AddressOf TwoUnits, "ConvertTo")
        ValidationRules.AddRule(AddressOf FactorPositive, "Factor")
    End Sub

    ''' <summary>A unit converts into another unit, never into itself.</summary>
    Private Shared Function TwoUnits(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As UC = CType(target, UC)
        If item._convertTo.Length > 0 AndAlso item._convertTo.Equals(item._convertFrom, StringComparison.OrdinalIgnoreCase) Then
            e.Description = SatResourceProxy.ResStr("A unit can not be converted into itself")
            Return False
        End If
        Return True
    End Function

    ''' <summary>Quantities are multiplied or divided by the factor, so it is above zero.</summary>
    Private Shared Function FactorPositive(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CType(target, UC)._factor > 0 Then Return True
        e.Description = SatResourceProxy.ResStr("The conversion factor must be greater than zero")
        Return False
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty UC, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankUC() As UC
        Dim item As New UC
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewUC(ByVal convertFrom As String, ByVal convertTo As String) As UC
        If KeyDuplicated(convertFrom, convertTo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("UC"), String.Format("{0}:{1}", convertFrom, convertTo))
        End If
        Return DataPortal.Create(Of UC)(New Criteria(convertFrom, convertTo))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As UC
        Return NewUC(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetUC(ByVal convertFrom As String, ByVal convertTo As String) As UC
        Return DataPortal.Fetch(Of UC)(New Criteria(convertFrom, convertTo))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As UC
        Return GetUC(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    Public Shared Sub DeleteUC(ByVal convertFrom As String, ByVal convertTo As String)
        DataPortal.Delete(New Criteria(convertFrom, convertTo))
        UCInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As UC
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("UC")))
        ApplyEdit()
        Save = MyBase.Save()
        UCInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneUC(ByVal convertFrom As String, ByVal convertTo As String) As UC
        If KeyDuplicated(convertFrom, convertTo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("UC"), String.Format("{0}:{1}", convertFrom, convertTo))
        End If
        Dim copy As UC = Clone()
        copy._convertFrom = If(convertFrom, String.Empty).Trim
        copy._convertTo = If(convertTo, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached UCInfoList.</summary>
    Public Shared Function Exists(ByVal convertFrom As String, ByVal convertTo As String) As Boolean
        Return UCInfoList.ContainsCode(convertFrom, convertTo)
    End Function

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return Exists(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal convertFrom As String, ByVal convertTo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PB_UC WHERE DTB=@DTB AND CONVERT_FROM=@CONVERT_FROM AND CONVERT_TO=@CONVERT_TO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CONVERT_FROM", If(convertFrom, String.Empty).Trim)
                cm.Parameters.AddWithValue("@CONVERT_TO", If(convertTo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>The "ConvertFrom:ConvertTo" key as the transfer-in dialog builds it.</summary>
    Private Shared Function SplitKey(ByVal ID As String) As String()
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        Return New String() {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function
#End Region

#Region " IGenPartObject "
    ''' <summary>The new key is written "a:b", as GetBO takes it.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneUC(SplitKey(newId)(0), SplitKey(newId)(1))
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(UC).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "UC"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return UCInfoList.GetUCInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ConvertFrom As String
        Public ConvertTo As String
        Public Sub New(ByVal convertFrom As String, ByVal convertTo As String)
            Me.ConvertFrom = convertFrom
            Me.ConvertTo = convertTo
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _convertFrom = If(criteria.ConvertFrom, String.Empty).Trim
        _convertTo = If(criteria.ConvertTo, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_UC WHERE DTB=@DTB AND CONVERT_FROM=@CONVERT_FROM AND CONVERT_TO=@CONVERT_TO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONVERT_FROM", If(criteria.ConvertFrom, String.Empty).Trim)
                cm.Parameters.AddWithValue("@CONVERT_TO", If(criteria.ConvertTo, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _convertFrom = dr.GetString("CONVERT_FROM").Trim
                        _convertTo = dr.GetString("CONVERT_TO").Trim
                        _convertOperator = dr.GetString("CONVERT_OPERATOR").Trim
                        _factor = dr.GetDecimal("FACTOR")
                        MarkOld()
                    Else
                        _convertFrom = If(criteria.ConvertFrom, String.Empty).Trim
                        _convertTo = If(criteria.ConvertTo, String.Empty).Trim
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_UC_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONVERT_FROM", _convertFrom.Trim)
                cm.Parameters.AddWithValue("@CONVERT_TO", _convertTo.Trim)
                cm.Parameters.AddWithValue("@CONVERT_OPERATOR", _convertOperator.Trim)
                cm.Parameters.AddWithValue("@FACTOR", _factor)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_convertFrom, _convertTo))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PB_UC WHERE DTB=@DTB AND CONVERT_FROM=@CONVERT_FROM AND CONVERT_TO=@CONVERT_TO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONVERT_FROM", If(criteria.ConvertFrom, String.Empty).Trim)
                cm.Parameters.AddWithValue("@CONVERT_TO", If(criteria.ConvertTo, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
