Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The generation of a payment (GP) or debit (GD) journal of journal type Code. The lines of the
''' current ledger marked for payment (allocation P) are settled by a line each on their account,
''' on the other side; the payment account takes the amount entered, or else the total settled,
''' in one line (SinglePayment) or in one line a settled account. In other amounts
''' (GenerateByOtherAmt, for a forex difference) the payment is the settled other amounts at the
''' payment's rate, and what that differs in base from the settled lines goes to the gain or the
''' loss account. AmountDifference is what the amount entered differs from the total settled.
''' Posting the journal marks the settled lines allocated (A). The parameters are kept per user.
''' </summary>
<Serializable()> _
Public Class GP
    Inherits Csla.BusinessBase(Of GP)

    Private _code As String = String.Empty
    Private _description As String = String.Empty
    Private _paymentAccnt As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As New SmartPeriod
    Private _transDate As Helper.SmartDate
    Private _amount As Decimal
    Private _singlePayment As String = String.Empty
    Private _forexDifference As String = String.Empty
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _gainAccount As String = String.Empty
    Private _lossAccount As String = String.Empty
    Private _extDesc0 As String = String.Empty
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
    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty
    Private _journal As J
    Private _settledTotal As Decimal
    <NonSerialized()> Private _marked As LQList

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

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _description.Equals(value) Then
                _description = value
                PropertyHasChanged("Description")
            End If
        End Set
    End Property

    Public Property PaymentAccnt() As String
        Get
            Return _paymentAccnt
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _paymentAccnt.Equals(value) Then
                _paymentAccnt = value
                PropertyHasChanged("PaymentAccnt")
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

    Public Property SinglePayment() As Boolean
        Get
            Return _singlePayment = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_singlePayment = "Y") <> value Then
                If value Then _singlePayment = "Y" Else _singlePayment = String.Empty
                PropertyHasChanged("SinglePayment")
            End If
        End Set
    End Property

    Public Property ForexDifference() As Boolean
        Get
            Return _forexDifference = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_forexDifference = "Y") <> value Then
                If value Then _forexDifference = "Y" Else _forexDifference = String.Empty
                PropertyHasChanged("ForexDifference")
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
            End If
        End Set
    End Property

    Public Property GainAccount() As String
        Get
            Return _gainAccount
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gainAccount.Equals(value) Then
                _gainAccount = value
                PropertyHasChanged("GainAccount")
            End If
        End Set
    End Property

    Public Property LossAccount() As String
        Get
            Return _lossAccount
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lossAccount.Equals(value) Then
                _lossAccount = value
                PropertyHasChanged("LossAccount")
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

    Public Property ExtDescriptn1() As String
        Get
            Return _extDescriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn1.Equals(value) Then
                _extDescriptn1 = value
                PropertyHasChanged("ExtDescriptn1")
            End If
        End Set
    End Property

    Public Property ExtDescriptn2() As String
        Get
            Return _extDescriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn2.Equals(value) Then
                _extDescriptn2 = value
                PropertyHasChanged("ExtDescriptn2")
            End If
        End Set
    End Property

    Public Property ExtDescriptn3() As String
        Get
            Return _extDescriptn3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn3.Equals(value) Then
                _extDescriptn3 = value
                PropertyHasChanged("ExtDescriptn3")
            End If
        End Set
    End Property

    Public Property ExtDescriptn4() As String
        Get
            Return _extDescriptn4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn4.Equals(value) Then
                _extDescriptn4 = value
                PropertyHasChanged("ExtDescriptn4")
            End If
        End Set
    End Property

    Public Property ExtDescriptn5() As String
        Get
            Return _extDescriptn5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn5.Equals(value) Then
                _extDescriptn5 = value
                PropertyHasChanged("ExtDescriptn5")
            End If
        End Set
    End Property

    Public Property ExtDescriptn6() As String
        Get
            Return _extDescriptn6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn6.Equals(value) Then
                _extDescriptn6 = value
                PropertyHasChanged("ExtDescriptn6")
            End If
        End Set
    End Property

    ''' <summary>The journal generated; Nothing until a Generate method has run.</summary>
    Public ReadOnly Property Journal() As J
        Get
            Return _journal
        End Get
    End Property

    ''' <summary>The amount entered less the total settled (0 when no amount is entered).</summary>
    Public ReadOnly Property AmountDifference() As Decimal
        Get
            If _amount = 0 Then Return 0D
            Return _amount - Math.Abs(_settledTotal)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf JDInfoList.ContainsCode, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PaymentAccnt")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "PaymentAccnt")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Treference")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Period")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "GainAccount")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "LossAccount")
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "ConvCode")
        For Each name As String In {"GainAccount", "LossAccount", "ConvCode", "ConvRate"}
            ValidationRules.AddRule(AddressOf GivenForForex, name)
            ValidationRules.AddDependantProperty("ForexDifference", name)
        Next
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalT" & i, "T" & i))
        Next
    End Sub

    ''' <summary>A forex difference needs the payment's currency, its rate and the gain and loss accounts.</summary>
    Private Shared Function GivenForForex(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim generation As GP = CType(target, GP)
        If Not generation.ForexDifference Then Return True
        Dim value As Object = CallByName(generation, e.PropertyName, CallType.Get)
        If TypeOf value Is Decimal AndAlso CDec(value) > 0 Then Return True
        If TypeOf value Is String AndAlso CStr(value).Length > 0 Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), SatResourceProxy.ResStr(e.PropertyName))
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _period = LDInfo.CurrentPeriod
        _transDate.Date = Today
        _singlePayment = "Y"
    End Sub

    Public Shared Function NewGP() As GP
        Dim generation As New GP
        generation.ValidationRules.CheckRules()
        Return generation
    End Function

    ''' <summary>Takes the parameters the user stored under the key, where there are any.</summary>
    Public Sub ReadFromRepository(ByVal key As String)
        Dim stored As String = New RFMSCRepository().LoadFromRepository(key & ":" & Context.velvatixContext.CurrentUserCode)
        If String.IsNullOrEmpty(stored) Then Return
        Dim data As XElement = XElement.Parse(stored)
        _code = If(data.@Code, String.Empty)
        _description = If(data.@Description, String.Empty)
        _paymentAccnt = If(data.@PaymentAccnt, String.Empty)
        _period.Text = If(data.@Period, String.Empty)
        _transDate.Text = If(data.@TransDate, String.Empty)
        _singlePayment = If(data.@SinglePayment, String.Empty)
        _forexDifference = If(data.@ForexDifference, String.Empty)
        _convCode = If(data.@ConvCode, String.Empty)
        _convRate = CDec(Val(If(data.@ConvRate, "0")))
        _gainAccount = If(data.@GainAccount, String.Empty)
        _lossAccount = If(data.@LossAccount, String.Empty)
        _extDesc0 = If(data.@ExtDesc0, String.Empty)
        _analT0 = If(data.@AnalT0, String.Empty)
        _analT1 = If(data.@AnalT1, String.Empty)
        _analT2 = If(data.@AnalT2, String.Empty)
        _analT3 = If(data.@AnalT3, String.Empty)
        _analT4 = If(data.@AnalT4, String.Empty)
        _analT5 = If(data.@AnalT5, String.Empty)
        _analT6 = If(data.@AnalT6, String.Empty)
        _analT7 = If(data.@AnalT7, String.Empty)
        _analT8 = If(data.@AnalT8, String.Empty)
        _analT9 = If(data.@AnalT9, String.Empty)
        _extDescriptn1 = If(data.@ExtDescriptn1, String.Empty)
        _extDescriptn2 = If(data.@ExtDescriptn2, String.Empty)
        _extDescriptn3 = If(data.@ExtDescriptn3, String.Empty)
        _extDescriptn4 = If(data.@ExtDescriptn4, String.Empty)
        _extDescriptn5 = If(data.@ExtDescriptn5, String.Empty)
        _extDescriptn6 = If(data.@ExtDescriptn6, String.Empty)
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>Stores the parameters for the user under the key (the reference and amount are left out).</summary>
    Public Sub StoreMeInRepository(ByVal key As String)
        Dim data As XElement = <gp
            Code=<%= _code %>
            Description=<%= _description %>
            PaymentAccnt=<%= _paymentAccnt %>
            Period=<%= _period.Text %>
            TransDate=<%= _transDate.Text %>
            SinglePayment=<%= _singlePayment %>
            ForexDifference=<%= _forexDifference %>
            ConvCode=<%= _convCode %>
            ConvRate=<%= _convRate.ToString(Globalization.CultureInfo.InvariantCulture) %>
            GainAccount=<%= _gainAccount %>
            LossAccount=<%= _lossAccount %>
            ExtDesc0=<%= _extDesc0 %>
            AnalT0=<%= _analT0 %>
            AnalT1=<%= _analT1 %>
            AnalT2=<%= _analT2 %>
            AnalT3=<%= _analT3 %>
            AnalT4=<%= _analT4 %>
            AnalT5=<%= _analT5 %>
            AnalT6=<%= _analT6 %>
            AnalT7=<%= _analT7 %>
            AnalT8=<%= _analT8 %>
            AnalT9=<%= _analT9 %>
            ExtDescriptn1=<%= _extDescriptn1 %>
            ExtDescriptn2=<%= _extDescriptn2 %>
            ExtDescriptn3=<%= _extDescriptn3 %>
            ExtDescriptn4=<%= _extDescriptn4 %>
            ExtDescriptn5=<%= _extDescriptn5 %>
            ExtDescriptn6=<%= _extDescriptn6 %>
                               />
        Call New RFMSCRepository().SaveToRepository(key & ":" & Context.velvatixContext.CurrentUserCode, data.ToString)
    End Sub

#End Region

#Region " Generation "

    ''' <summary>Generates the journal in base amounts; newJournal starts it again, postNow posts it.</summary>
    Public Function GenerateByBaseAmt(ByVal newJournal As Boolean, ByVal postNow As Boolean) As J
        Return Generate(newJournal, postNow, False)
    End Function

    ''' <summary>Generates the journal in other amounts, with the forex difference.</summary>
    Public Function GenerateByOtherAmt(ByVal newJournal As Boolean, ByVal postNow As Boolean) As J
        Return Generate(newJournal, postNow, True)
    End Function

    Private Function Generate(ByVal newJournal As Boolean, ByVal postNow As Boolean, ByVal inOtherAmounts As Boolean) As J
        If Not IsValid Then ExceptionThower.BusinessRuleStop(BrokenRulesCollection.ToString)
        If newJournal OrElse _journal Is Nothing Then
            _journal = J.NewJ()
            _journal.JrnalType = _code
        End If
        _marked = LQList.GetByDic(New Dictionary(Of String, String) From {{"Allocation", "P"}})
        If _marked.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("No transaction is marked for payment"))
        For Each item As LQ In _marked
            Dim settlement As JLine = NewLine(item.AccntCode, If(item.D_C = "D", "C", "D"), item.Amount, StrUtilities.Nz(_description, item.Descriptn))
            settlement.ConvCode = item.ConvCode
            settlement.ConvRate = item.ConvRate
            settlement.OtherAmt = item.OtherAmt
            settlement.Amount = item.Amount
            For i As Integer = 0 To 9
                CallByName(settlement, "AnalT" & i, CallType.Let, CallByName(item, "AnalT" & i, CallType.Get))
            Next
        Next
        Dim settledLines As List(Of JLine) = _journal.Lines.Skip(_journal.Lines.Count - _marked.Count).ToList
        _settledTotal = -settledLines.Sum(Function(l) l.SAmount)
        Dim groups As IEnumerable(Of IGrouping(Of String, JLine)) = settledLines.GroupBy(Function(l) If(SinglePayment, String.Empty, l.AccntCode))
        For Each settled In groups
            Dim total As Decimal = -settled.Sum(Function(l) l.SAmount)
            If _amount <> 0 AndAlso SinglePayment Then total = Math.Sign(_settledTotal) * Math.Abs(_amount)
            Dim payment As JLine = NewLine(_paymentAccnt, If(total >= 0, "D", "C"), Math.Abs(total), _description)
            For i As Integer = 0 To 9
                CallByName(payment, "AnalT" & i, CallType.Let, CallByName(Me, "AnalT" & i, CallType.Get))
            Next
            If inOtherAmounts Then
                Dim otherTotal As Decimal = -settled.Sum(Function(l) l.SOtherAmt)
                payment.ConvCode = _convCode
                payment.ConvRate = _convRate
                payment.OtherAmt = Math.Abs(otherTotal)
                payment.Amount = Math.Round(Math.Abs(otherTotal) * _convRate, Context.velvatixContext.DecimalPlaces)
                Dim difference As Decimal = -(settled.Sum(Function(l) l.SAmount) + payment.SAmount)
                If difference <> 0 Then
                    NewLine(If(difference < 0, _gainAccount, _lossAccount), If(difference < 0, "C", "D"), Math.Abs(difference), _description)
                End If
            End If
            Dim texts As ESR = ESR.BlankESR
            For n As Integer = 1 To 6
                CallByName(texts, "ExtDescriptn" & n, CallType.Let, CallByName(Me, "ExtDescriptn" & n, CallType.Get))
            Next
            If Not texts.IsEmpty Then payment.AssignESR(texts)
        Next
        _journal.RecalculateBalance()
        If postNow Then Post(False)
        Return _journal
    End Function

    Private Function NewLine(ByVal accntCode As String, ByVal side As String, ByVal amount As Decimal, ByVal description As String) As JLine
        Dim line As JLine = _journal.Lines.AddNew()
        line.JrnalType = _code
        line.JrnalSrce = If(String.IsNullOrEmpty(_gainAccount & _lossAccount), Database.GPSource, Database.GPFOREX)
        line.AccntCode = accntCode
        line.D_C = side
        line.Amount = amount
        line.Treference = _treference
        line.Descriptn = description
        line.Period = _period.Text
        line.TransDate = _transDate.Text
        line.ExtDesc0 = _extDesc0
        Return line
    End Function

    ''' <summary>Adds a transaction entered on its own, such as the one settling AmountDifference.</summary>
    Public Sub AddSimpleTrans(ByVal transaction As SimpleLedgerTrans)
        If _journal Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal has no line"))
        transaction.ToLine(_journal.Lines)
        _journal.RecalculateBalance()
    End Sub

    ''' <summary>
    ''' Posts the generated journal, rough or in full, and marks the lines it settles allocated;
    ''' gives the journal number.
    ''' </summary>
    Public Function Post(ByVal rough As Boolean) As Integer
        If _journal Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal has no line"))
        Dim number As Integer = If(rough, _journal.PostRough(), _journal.Post())
        For Each item As LQ In _marked
            item.Allocation = "A"
        Next
        _marked.PostRevision(True)
        Return number
    End Function

#End Region

End Class
End Namespace
