Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' One ledger transaction entered on its own, such as the line that settles the difference of a
''' generated payment or debit: account, journal type, reference, period, date, side, amount and
''' analysis. It becomes a line of a journal (ToLine).
''' </summary>
<Serializable()> _
Public Class SimpleLedgerTrans
    Inherits Csla.BusinessBase(Of SimpleLedgerTrans)

    Private _jrnalType As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _treference As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _period As New SmartPeriod
    Private _transDate As Helper.SmartDate
    Private _dC As String = String.Empty
    Private _amount As Decimal
    Private _analT0 As String = String.Empty
    Private _analT1 As String = String.Empty
    Private _analT2 As String = String.Empty
    Private _analT3 As String = String.Empty
    Private _analT4 As String = String.Empty
    Private _analT5 As String = String.Empty
    Private _analT6 As String = String.Empty
    Private _analT7 As String = String.Empty
    Private _analT8 As String = String.Empty
    Private _analT9 As String = String.Empty

    Public Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _jrnalType.Equals(value) Then
                _jrnalType = value
                PropertyHasChanged("JrnalType")
            End If
        End Set
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property Treference() As String
        Get
            Return _treference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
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

    Public Property Period() As String
        Get
            Return _period.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _period.Text.Equals(value) Then
                _period.Text = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Text.Equals(value) Then
                _transDate.Text = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property D_C() As String
        Get
            Return _dC
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dC.Equals(value) Then
                _dC = value
                PropertyHasChanged("D_C")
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

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT0.Equals(value) Then
                _analT0 = value
                PropertyHasChanged("AnalT0")
            End If
        End Set
    End Property

    Public Property AnalT1() As String
        Get
            Return _analT1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT1.Equals(value) Then
                _analT1 = value
                PropertyHasChanged("AnalT1")
            End If
        End Set
    End Property

    Public Property AnalT2() As String
        Get
            Return _analT2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT2.Equals(value) Then
                _analT2 = value
                PropertyHasChanged("AnalT2")
            End If
        End Set
    End Property

    Public Property AnalT3() As String
        Get
            Return _analT3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT3.Equals(value) Then
                _analT3 = value
                PropertyHasChanged("AnalT3")
            End If
        End Set
    End Property

    Public Property AnalT4() As String
        Get
            Return _analT4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT4.Equals(value) Then
                _analT4 = value
                PropertyHasChanged("AnalT4")
            End If
        End Set
    End Property

    Public Property AnalT5() As String
        Get
            Return _analT5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT5.Equals(value) Then
                _analT5 = value
                PropertyHasChanged("AnalT5")
            End If
        End Set
    End Property

    Public Property AnalT6() As String
        Get
            Return _analT6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT6.Equals(value) Then
                _analT6 = value
                PropertyHasChanged("AnalT6")
            End If
        End Set
    End Property

    Public Property AnalT7() As String
        Get
            Return _analT7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT7.Equals(value) Then
                _analT7 = value
                PropertyHasChanged("AnalT7")
            End If
        End Set
    End Property

    Public Property AnalT8() As String
        Get
            Return _analT8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT8.Equals(value) Then
                _analT8 = value
                PropertyHasChanged("AnalT8")
            End If
        End Set
    End Property

    Public Property AnalT9() As String
        Get
            Return _analT9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT9.Equals(value) Then
                _analT9 = value
                PropertyHasChanged("AnalT9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _treference, _accntCode)
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntCode")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "AccntCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JrnalType")
        ValidationRules.AddRule(AddressOf JDInfoList.ContainsCode, "JrnalType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Treference")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Period")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("D_C", "^[DC]$"))
        ValidationRules.AddRule(AddressOf AmountIsGiven, "Amount")
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalT" & i, "T" & i))
        Next
    End Sub

    Private Shared Function AmountIsGiven(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CType(target, SimpleLedgerTrans)._amount <> 0 Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), SatResourceProxy.ResStr("Amount"))
        Return False
    End Function

    ''' <summary>A new transaction, its rules checked at once.</summary>
    Public Sub New()
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>Adds the transaction to a journal as its last line.</summary>
    Friend Function ToLine(ByVal lines As JLines) As JLine
        Dim line As JLine = lines.AddNew()
        line.JrnalType = _jrnalType
        line.AccntCode = _accntCode
        line.Treference = _treference
        line.Descriptn = _descriptn
        line.Period = _period.Text
        line.TransDate = _transDate.Text
        line.D_C = _dC
        line.Amount = _amount
        For i As Integer = 0 To 9
            CallByName(line, "AnalT" & i, CallType.Let, CallByName(Me, "AnalT" & i, CallType.Get))
        Next
        Return line
    End Function
End Class
End Namespace
