Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A line of a journal being entered (J.Lines). Its rules: a live account, a reference, a period
''' and a date, a side (D or C), a defined journal type and currency, and the analysis T0 to T9
''' its account asks for, each a live code of its dimension. An other amount with a rate gives the
''' base amount, and a report rate the report amount.
''' </summary>
<Serializable()> _
Public Class JLine
    Inherits LedgerLine(Of JLine)

    <NonSerialized()> Friend _lines As JLines
    Private _prompt As String = String.Empty
    Private _referenceLine As Integer
    Private _convOperator As String = "*"
    Private _esr As ESR

    ''' <summary>Set while a line is entered without its journal type's preset.</summary>
    Public _SuppressPreset As Boolean

    ''' <summary>The hint of the preset the line was made from; "&lt;" or "&gt;" starts a description.</summary>
    Public ReadOnly Property Prompt() As String
        Get
            Return _prompt
        End Get
    End Property

    ''' <summary>The number of the preset line this line was made from (0: none).</summary>
    Public ReadOnly Property ReferenceLine() As Integer
        Get
            Return _referenceLine
        End Get
    End Property

    Friend Sub SetPreset(ByVal prompt As String, ByVal referenceLine As Integer)
        _prompt = If(prompt, String.Empty)
        _referenceLine = referenceLine
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _jrnalLine
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntCode")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "AccntCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Treference")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Treference", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Period")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("D_C", "^[DC]$"))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JrnalType")
        ValidationRules.AddRule(AddressOf JDInfoList.ContainsCode, "JrnalType")
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "ConvCode")
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisTOfLine, New AnalRuleArg("AnalT" & i, "T" & i))
            ValidationRules.AddDependantProperty("AccntCode", "AnalT" & i)
        Next
    End Sub

    ''' <summary>
    ''' An analysis the account asks for must be given; a given one must be a live code.
    ''' </summary>
    Private Shared Function AnalysisTOfLine(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim line As JLine = CType(target, JLine)
        Dim tCode As String = CType(e, AnalRuleArg).AnalysisCategory
        If String.IsNullOrEmpty(CStr(CallByName(line, e.PropertyName, CallType.Get)).Trim) Then
            If Not line.AccntInfo.RequiresT(tCode) Then Return True
            e.Description = String.Format(SatResourceProxy.ResStr("Account {0} needs analysis {1}"), line.AccntCode, NDInfoList.GetDescription(tCode))
            Return False
        End If
        Return AnalysisCodeOrEmpty(target, e)
    End Function

#End Region

#Region " Factory Methods "

    Protected Sub New()
    End Sub

    Friend Shared Function NewJLine() As JLine
        Return New JLine
    End Function

    ''' <summary>A line of the journal, numbered after its last line.</summary>
    Friend Shared Function NewJLine(ByVal owner As JLines, ByVal lineNo As Integer) As JLine
        Dim line As JLine = NewJLine()
        line._lines = owner
        line._jrnalLine = lineNo
        Return line
    End Function

    Friend Sub Renumber(ByVal lineNo As Integer)
        _jrnalLine = lineNo
    End Sub

    ''' <summary>
    ''' A copy of the line, added to its journal as its last line.
    ''' </summary>
    Public Function CloneLine() As JLine
        Dim copy As JLine = Clone()
        copy._lines = _lines
        If _lines IsNot Nothing Then
            copy._jrnalLine = _lines.NextLineNo
            _lines.Add(copy)
        End If
        Return copy
    End Function

#End Region

#Region " Journal entry "

    ''' <summary>
    ''' Whether the line asks for an analysis, named "T0" to "T9": its journal type or its account
    ''' asks for it.
    ''' </summary>
    Public Function NeedT(ByVal tCode As String) As Boolean
        Return JrnalTypeInfo.NeedT(tCode) OrElse AccntInfo.RequiresT(tCode)
    End Function

    ''' <summary>
    ''' Takes the currency of the account: its code, the rate of the line's day (daily rates, when
    ''' the currency uses them) or else of its period, and the base amount of an other amount at
    ''' that rate.
    ''' </summary>
    Public Sub SetConvByAccountCode()
        Dim convCode As String = AccntInfo.ConvCode
        If String.IsNullOrEmpty(convCode) Then Return
        Me.ConvCode = convCode
        SetRateOfCurrency()
    End Sub

    ''' <summary>Takes the rate of the line's currency, as SetConvByAccountCode does.</summary>
    Friend Sub SetRateOfCurrency()
        Dim convCode As String = _convCode
        If String.IsNullOrEmpty(convCode) Then Return
        Dim currency As CNInfo = CNInfoList.GetCNInfo(convCode)
        Dim rate As Decimal
        Dim rateOperator As String = "*"
        Dim daily As DCInfo = Nothing
        If currency.UseDaily Then daily = DCInfoList.FindRate(convCode, _transDate.Date, _accntCode, currency.DayLimit)
        If daily IsNot Nothing Then
            rate = daily.Rate : rateOperator = daily.[Operator]
        Else
            Dim monthly As CVInfo = CVInfoList.FindRate(convCode, _period, _accntCode)
            If monthly Is Nothing Then Return
            rate = monthly.Rate : rateOperator = monthly.[Operator]
        End If
        _convOperator = rateOperator
        ConvRate = rate
        OnAmountChanged("ConvRate")
    End Sub

    ''' <summary>
    ''' A changed other amount or rate gives the base amount (other amount times the rate, or divided
    ''' by it when the rate's operator is "/"); a changed base amount or report rate gives the report
    ''' amount. Amounts are rounded to the entity's decimal places.
    ''' </summary>
    Protected Overrides Sub OnAmountChanged(ByVal propertyName As String)
        Select Case propertyName
            Case "OtherAmt", "ConvRate"
                If _convCode.Length > 0 AndAlso _convRate > 0 AndAlso _otherAmt <> 0 Then
                    Amount = Math.Round(If(_convOperator = "/", _otherAmt / _convRate, _otherAmt * _convRate), Context.velvatixContext.DecimalPlaces)
                End If
            Case "Amount", "ReportRate"
                If _reportRate > 0 Then ReportAmt = Math.Round(_amount * _reportRate, Context.velvatixContext.DecimalPlaces)
        End Select
    End Sub

    ''' <summary>Gives every line of the journal with the old reference the new one.</summary>
    Public Sub SetNewTreference(ByVal newReference As String)
        Treference = newReference
    End Sub

    ''' <summary>The reference documents of the line are attached under: its transaction reference.</summary>
    Public Function Get_DOL_Reference() As String
        Return _treference
    End Function

    ''' <summary>The transaction type documents of ledger lines are attached under.</summary>
    Public Function Get_TransType() As String
        Return Database.LDG
    End Function

#End Region

#Region " Extended description "

    ''' <summary>The template of the line's extended description: its account's, else its journal type's.</summary>
    Public Function GetMyESRTemplateCode() As String
        Return StrUtilities.Nz(AccntInfo.EsrTemplate, JrnalTypeInfo.ExtendedDescTemplate)
    End Function

    ''' <summary>The extended description of the line; a blank one until one is assigned.</summary>
    Public Function GetMyESR() As ESR
        If _esr Is Nothing Then Return ESR.BlankESR
        Return _esr
    End Function

    Public Sub AssignESR(ByVal description As ESR)
        _esr = description
        MarkDirty()
    End Sub

    ''' <summary>
    ''' The line asks for its extended description: it follows a template that exists and has none
    ''' yet.
    ''' </summary>
    Public Function NeedESR() As Boolean
        Dim template As String = GetMyESRTemplateCode()
        If String.IsNullOrEmpty(template) OrElse Not SDDInfoList.ContainsCode(template) Then Return False
        Return _esr Is Nothing OrElse _esr.IsEmpty
    End Function

    ''' <summary>The texts to keep for the line once posted; Nothing when it has none.</summary>
    Friend Overridable Function EsrForPosting() As ESR
        If _esr Is Nothing OrElse _esr.IsEmpty Then Return Nothing
        Return _esr
    End Function

#End Region

End Class
End Namespace
