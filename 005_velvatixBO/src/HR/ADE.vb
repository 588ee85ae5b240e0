Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An expense line of an employee advance (ADH): the document, the amount in its currency and
''' converted, and its accounts and analysis.
''' </summary>
<Serializable()> _
Public Class ADE
    Inherits BusinessBase(Of ADE)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _advNo As String = String.Empty
    Private _expDate As SmartDate
    Private _expDoc As String = String.Empty
    Private _purposeOfExp As String = String.Empty
    Private _txnAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _amount As Decimal
    Private _memoAmt As Decimal
    Private _budgetCode As String = String.Empty
    Private _drAccnt As String = String.Empty
    Private _crAccnt As String = String.Empty
    Private _ncAd0 As String = String.Empty
    Private _ncAd1 As String = String.Empty
    Private _ncAd2 As String = String.Empty
    Private _ncAd3 As String = String.Empty
    Private _ncAd4 As String = String.Empty
    Private _ncAd5 As String = String.Empty
    Private _ncAd6 As String = String.Empty
    Private _ncAd7 As String = String.Empty
    Private _ncAd8 As String = String.Empty
    Private _ncAd9 As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property AdvNo() As String
        Get
            Return _advNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _advNo.Equals(value) Then
                _advNo = value
                PropertyHasChanged("AdvNo")
            End If
        End Set
    End Property

    Public Property ExpDate() As String
        Get
            Return _expDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expDate.Text.Equals(value) Then
                _expDate.Text = value
                PropertyHasChanged("ExpDate")
            End If
        End Set
    End Property

    Public Property ExpDoc() As String
        Get
            Return _expDoc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expDoc.Equals(value) Then
                _expDoc = value
                PropertyHasChanged("ExpDoc")
            End If
        End Set
    End Property

    Public Property PurposeOfExp() As String
        Get
            Return _purposeOfExp
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purposeOfExp.Equals(value) Then
                _purposeOfExp = value
                PropertyHasChanged("PurposeOfExp")
            End If
        End Set
    End Property

    Public Property TxnAmount() As Decimal
        Get
            Return _txnAmount
        End Get
        Set(ByVal value As Decimal)
            If _txnAmount <> value Then
                _txnAmount = value
                PropertyHasChanged("TxnAmount")
                ConvertAmount()
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
                ConvertAmount()
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property MemoAmt() As Decimal
        Get
            Return _memoAmt
        End Get
        Set(ByVal value As Decimal)
            If _memoAmt <> value Then
                _memoAmt = value
                PropertyHasChanged("MemoAmt")
            End If
        End Set
    End Property

    Public Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _budgetCode.Equals(value) Then
                _budgetCode = value
                PropertyHasChanged("BudgetCode")
            End If
        End Set
    End Property

    Public Property DrAccnt() As String
        Get
            Return _drAccnt
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _drAccnt.Equals(value) Then
                _drAccnt = value
                PropertyHasChanged("DrAccnt")
            End If
        End Set
    End Property

    Public Property CrAccnt() As String
        Get
            Return _crAccnt
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _crAccnt.Equals(value) Then
                _crAccnt = value
                PropertyHasChanged("CrAccnt")
            End If
        End Set
    End Property

    Public Property NcAd0() As String
        Get
            Return _ncAd0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd0.Equals(value) Then
                _ncAd0 = value
                PropertyHasChanged("NcAd0")
            End If
        End Set
    End Property

    Public Property NcAd1() As String
        Get
            Return _ncAd1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd1.Equals(value) Then
                _ncAd1 = value
                PropertyHasChanged("NcAd1")
            End If
        End Set
    End Property

    Public Property NcAd2() As String
        Get
            Return _ncAd2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd2.Equals(value) Then
                _ncAd2 = value
                PropertyHasChanged("NcAd2")
            End If
        End Set
    End Property

    Public Property NcAd3() As String
        Get
            Return _ncAd3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd3.Equals(value) Then
                _ncAd3 = value
                PropertyHasChanged("NcAd3")
            End If
        End Set
    End Property

    Public Property NcAd4() As String
        Get
            Return _ncAd4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd4.Equals(value) Then
                _ncAd4 = value
                PropertyHasChanged("NcAd4")
            End If
        End Set
    End Property

    Public Property NcAd5() As String
        Get
            Return _ncAd5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd5.Equals(value) Then
                _ncAd5 = value
                PropertyHasChanged("NcAd5")
            End If
        End Set
    End Property

    Public Property NcAd6() As String
        Get
            Return _ncAd6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd6.Equals(value) Then
                _ncAd6 = value
                PropertyHasChanged("NcAd6")
            End If
        End Set
    End Property

    Public Property NcAd7() As String
        Get
            Return _ncAd7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd7.Equals(value) Then
                _ncAd7 = value
                PropertyHasChanged("NcAd7")
            End If
        End Set
    End Property

    Public Property NcAd8() As String
        Get
            Return _ncAd8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd8.Equals(value) Then
                _ncAd8 = value
                PropertyHasChanged("NcAd8")
            End If
        End Set
    End Property

    Public Property NcAd9() As String
        Get
            Return _ncAd9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncAd9.Equals(value) Then
                _ncAd9 = value
                PropertyHasChanged("NcAd9")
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
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AdvNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AdvNo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExpDoc", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PurposeOfExp", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ConvCode", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BudgetCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DrAccnt", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CrAccnt", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcAd9", 15))
    End Sub

#End Region

#Region " Business Methods "

    ''' <summary>With a conversion rate, the amount is the transaction amount converted, to the cent.</summary>
    Private Sub ConvertAmount()
        If _convRate <> 0 Then Amount = Math.Round(_txnAmount * _convRate, 2)
    End Sub

    ''' <summary>The advance the line belongs to.</summary>
    Public Function GetADHInfo() As ADHInfo
        Return ADHInfoList.GetADHInfo(_advNo)
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankADE() As ADE
        Dim item As New ADE
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewADE(ByVal lineNo As String) As ADE
        Return DataPortal.Create(Of ADE)(New Criteria(0))
    End Function

    Public Shared Function GetADE(ByVal lineNo As Integer) As ADE
        Return DataPortal.Fetch(Of ADE)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteADE(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ADEInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As ADE
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ADE")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ADEInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneADE(ByVal lineNo As String) As ADE
        Dim copy As ADE = MyBase.Clone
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
                cm.CommandText = "SELECT * FROM velvatix_ADE WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ADE"), criteria._lineNo)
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
        _advNo = dr.GetString("ADV_NO").Trim
        _expDate = New SmartDate(dr.GetSmartDate("EXP_DATE"))
        _expDoc = dr.GetString("EXP_DOC").Trim
        _purposeOfExp = dr.GetString("PURPOSE_OF_EXP").Trim
        _txnAmount = CDec(If(IsDBNull(dr("TXN_AMOUNT")), 0D, dr("TXN_AMOUNT")))
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = CDec(If(IsDBNull(dr("CONV_RATE")), 0D, dr("CONV_RATE")))
        _amount = CDec(If(IsDBNull(dr("AMOUNT")), 0D, dr("AMOUNT")))
        _memoAmt = CDec(If(IsDBNull(dr("MEMO_AMT")), 0D, dr("MEMO_AMT")))
        _budgetCode = dr.GetString("BUDGET_CODE").Trim
        _drAccnt = dr.GetString("DR_ACCNT").Trim
        _crAccnt = dr.GetString("CR_ACCNT").Trim
        _ncAd0 = dr.GetString("NC_AD0").Trim
        _ncAd1 = dr.GetString("NC_AD1").Trim
        _ncAd2 = dr.GetString("NC_AD2").Trim
        _ncAd3 = dr.GetString("NC_AD3").Trim
        _ncAd4 = dr.GetString("NC_AD4").Trim
        _ncAd5 = dr.GetString("NC_AD5").Trim
        _ncAd6 = dr.GetString("NC_AD6").Trim
        _ncAd7 = dr.GetString("NC_AD7").Trim
        _ncAd8 = dr.GetString("NC_AD8").Trim
        _ncAd9 = dr.GetString("NC_AD9").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ADE_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@ADV_NO", _advNo.Trim)
                cm.Parameters.AddWithValue("@EXP_DATE", _expDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXP_DOC", _expDoc.Trim)
                cm.Parameters.AddWithValue("@PURPOSE_OF_EXP", _purposeOfExp.Trim)
                cm.Parameters.AddWithValue("@TXN_AMOUNT", _txnAmount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@MEMO_AMT", _memoAmt)
                cm.Parameters.AddWithValue("@BUDGET_CODE", _budgetCode.Trim)
                cm.Parameters.AddWithValue("@DR_ACCNT", _drAccnt.Trim)
                cm.Parameters.AddWithValue("@CR_ACCNT", _crAccnt.Trim)
                cm.Parameters.AddWithValue("@NC_AD0", _ncAd0.Trim)
                cm.Parameters.AddWithValue("@NC_AD1", _ncAd1.Trim)
                cm.Parameters.AddWithValue("@NC_AD2", _ncAd2.Trim)
                cm.Parameters.AddWithValue("@NC_AD3", _ncAd3.Trim)
                cm.Parameters.AddWithValue("@NC_AD4", _ncAd4.Trim)
                cm.Parameters.AddWithValue("@NC_AD5", _ncAd5.Trim)
                cm.Parameters.AddWithValue("@NC_AD6", _ncAd6.Trim)
                cm.Parameters.AddWithValue("@NC_AD7", _ncAd7.Trim)
                cm.Parameters.AddWithValue("@NC_AD8", _ncAd8.Trim)
                cm.Parameters.AddWithValue("@NC_AD9", _ncAd9.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_ADE WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ADEInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneADE(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetADE(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ADE"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ADEInfoList.GetADEInfoList
    End Function

#End Region

End Class
End Namespace
