Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' The profile of a depreciation run, as the Calculate Depreciation dialog fills it: the date and
''' period of the journal, its description, the run's option, and the balance-sheet and P&L
''' depreciation accounts (BSAC, PLAC) for an asset that names none of its own. The dialog keeps
''' DepnOption, BSAC and PLAC in the entity's repository as "CDTemplate", where GetCDTemplate
''' reads them back; the date, period and description are entered again each run.
''' </summary>
<Serializable()> _
Public Class CD
    Inherits BusinessBase(Of CD)

    Friend Const TemplateKey As String = "CDTemplate"

    Private _transDate As String = String.Empty
    Private _depnPeriod As String = String.Empty
    Private _depnOption As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _bsac As String = String.Empty
    Private _plac As String = String.Empty

    Public Property TransDate() As String
        Get
            Return _transDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Equals(value) Then
                _transDate = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property DepnPeriod() As String
        Get
            Return _depnPeriod
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _depnPeriod.Equals(value) Then
                _depnPeriod = value
                PropertyHasChanged("DepnPeriod")
            End If
        End Set
    End Property

    Public Property DepnOption() As String
        Get
            Return _depnOption
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _depnOption.Equals(value) Then
                _depnOption = value
                PropertyHasChanged("DepnOption")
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

    Public Property BSAC() As String
        Get
            Return _bsac
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bsac.Equals(value) Then
                _bsac = value
                PropertyHasChanged("BSAC")
            End If
        End Set
    End Property

    Public Property PLAC() As String
        Get
            Return _plac
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _plac.Equals(value) Then
                _plac = value
                PropertyHasChanged("PLAC")
            End If
        End Set
    End Property


    Protected Overrides Function GetIdValue() As Object
        Return TemplateKey
    End Function

    ''' <summary>A run needs the journal's date and the period it depreciates.</summary>
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("TransDate", velvatixRegex.EntryDate))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "DepnPeriod")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("DepnPeriod", velvatixRegex.Period))
    End Sub

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>A new profile with the option and accounts of the last run kept as "CDTemplate"; rules checked.</summary>
    Public Shared Function GetCDTemplate() As CD
        Dim item As New CD
        Dim template As XElement = ReadTemplate(TemplateKey)
        If template IsNot Nothing Then
            item._depnOption = TemplateValue(template, "DepnOption")
            item._bsac = TemplateValue(template, "BSAC")
            item._plac = TemplateValue(template, "PLAC")
        End If
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Adds to the journal the depreciation of each asset for the run's period (DepnPeriod): what
    ''' its plan has up to then less what it has booked (see CDPlan), in the ledger the journal is
    ''' for (ji.LDG: the asset records in ledger A, the assets of that budget ledger in others).
    ''' The asset's P&L account (PlAc, else PLAC) is debited and its balance-sheet account (BsAc,
    ''' else BSAC) credited, the credit with the asset, asset indicator D and the sub code; an asset
    ''' with analysis lines (AA) is split by their factors, each part with its T codes. The lines
    ''' take the run's date and description, and as reference the next of the ledger's depreciation
    ''' sequence (LD.CdSequence) when it names one. An asset that can not be depreciated, or has
    ''' no accounts, is told in msg, a line an asset, and the others go on.
    ''' </summary>
    Public Sub CalculateDepn(ByVal assetIds As List(Of String), ByVal ji As LA.JI, ByRef msg As String)
        If Not IsValid Then ExceptionThower.BusinessRuleStop(BrokenRulesCollection.ToString)
        Dim period As SmartPeriod = SmartPeriod.StringToPeriod(_depnPeriod)
        Dim sequence As String = LA.LDInfo.GetLDInfo().CdSequence
        Dim reference As String = String.Empty
        Dim notes As New Text.StringBuilder(If(msg, String.Empty))
        For Each code As String In assetIds
            Dim asset As IAssetInfo = AssetOf(If(code, String.Empty).Trim, ji.LDG)
            If asset Is Nothing OrElse Not asset.Depreciable Then
                notes.AppendLine(String.Format(SatResourceProxy.ResStr("Asset {0} is not depreciated"), code))
                Continue For
            End If
            Dim plAccount As String = If(asset.PlAc.Length > 0, asset.PlAc, _plac)
            Dim bsAccount As String = If(asset.BsAc.Length > 0, asset.BsAc, _bsac)
            If plAccount.Length = 0 OrElse bsAccount.Length = 0 Then
                notes.AppendLine(String.Format(SatResourceProxy.ResStr("Asset {0} has no depreciation account"), code))
                Continue For
            End If
            Dim due As Decimal = CDPlan.DueBy(asset, period)
            If due = 0 Then Continue For
            If reference.Length = 0 AndAlso sequence.Length > 0 Then reference = LA.SN.TakeReference(sequence, ji.LDG)
            Dim shares As List(Of AAInfo) = AAInfoList.GetAAInfoList().Where(Function(share) share.AssetCode = asset.Code).ToList
            Dim total As Decimal = shares.Sum(Function(share) share.Factor)
            Dim left As Decimal = due
            For i As Integer = 0 To Math.Max(shares.Count, 1) - 1
                Dim share As AAInfo = If(shares.Count = 0, Nothing, shares(i))
                Dim amount As Decimal = If(share Is Nothing OrElse i = shares.Count - 1, left, Math.Round(due * share.Factor / total, 2, MidpointRounding.AwayFromZero))
                left -= amount
                AddLine(ji, plAccount, "D", amount, period, reference, share, Nothing)
                AddLine(ji, bsAccount, "C", amount, period, reference, share, asset.Code)
            Next
        Next
        msg = notes.ToString
    End Sub

    ''' <summary>The asset as the ledger holds it: the asset record in ledger A, else the asset of that budget ledger; Nothing when it has none.</summary>
    Private Shared Function AssetOf(ByVal code As String, ByVal ledger As String) As IAssetInfo
        If ledger = "A" Then
            Dim record As ARInfo = Nothing
            If ARInfoList.ContainsCode(code, record) Then Return record
            Return Nothing
        End If
        Return ABInfoList.GetABInfoListByLedgerCode(ledger, New List(Of String) From {code}).FirstOrDefault
    End Function

    Private Sub AddLine(ByVal ji As LA.JI, ByVal account As String, ByVal side As String, ByVal amount As Decimal, ByVal period As SmartPeriod,
                        ByVal reference As String, ByVal share As AAInfo, ByVal assetCode As String)
        Dim line As LA.JILine = ji.AddNew()
        line.AccntCode = account
        line.D_C = side
        line.Amount = amount
        line.Period = period.Text
        line.TransDate = _transDate
        line.Treference = reference
        line.Descriptn = _descriptn
        If assetCode IsNot Nothing Then
            line.AssetCode = assetCode
            line.AssetInd = "D"
            If share IsNot Nothing Then line.AssetSub = share.AssetSubCode
        End If
        If share IsNot Nothing Then
            For t As Integer = 0 To 9
                CallByName(line, "AnalT" & t, CallType.Let, CallByName(share, "AnalT" & t, CallType.Get))
            Next
        End If
    End Sub

    ''' <summary>The template kept under key in the entity's repository (as the dialogs save it); Nothing when none is.</summary>
    Friend Shared Function ReadTemplate(ByVal key As String) As XElement
        Dim xml As String = New RFMSCRepository().LoadFromRepository(key)
        If String.IsNullOrEmpty(xml) Then Return Nothing
        Return XElement.Parse(xml)
    End Function

    Friend Shared Function TemplateValue(ByVal template As XElement, ByVal name As String) As String
        Dim element As XElement = template.Element(name)
        Return If(element Is Nothing, String.Empty, element.Value.Trim)
    End Function
End Class
End Namespace
