Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' The profile of a disposal of assets, as the Dispose Asset dialog fills it: the journal's date
''' and reference, the periods disposed of, the suspense and P&L disposal accounts and the T
''' analysis codes of the journal. The dialog keeps the accounts and analysis codes in the
''' entity's repository as "DITemplate", where GetDITemplate reads them back.
''' </summary>
<Serializable()> _
Public Class DI
    Inherits BusinessBase(Of DI)

    Friend Const TemplateKey As String = "DITemplate"
    Private _ledger As String = String.Empty
    Private _transDate As String = String.Empty
    Private _treference As String = String.Empty
    Private _disposalPeriodFrom As String = String.Empty
    Private _disposalPeriodTo As String = String.Empty
    Private _disposalSuspenseAccount As String = String.Empty
    Private _plDisposalAccount As String = String.Empty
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

    Public Property DisposalPeriodFrom() As String
        Get
            Return _disposalPeriodFrom
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposalPeriodFrom.Equals(value) Then
                _disposalPeriodFrom = value
                PropertyHasChanged("DisposalPeriodFrom")
            End If
        End Set
    End Property

    Public Property DisposalPeriodTo() As String
        Get
            Return _disposalPeriodTo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposalPeriodTo.Equals(value) Then
                _disposalPeriodTo = value
                PropertyHasChanged("DisposalPeriodTo")
            End If
        End Set
    End Property

    Public Property DisposalSuspenseAccount() As String
        Get
            Return _disposalSuspenseAccount
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposalSuspenseAccount.Equals(value) Then
                _disposalSuspenseAccount = value
                PropertyHasChanged("DisposalSuspenseAccount")
            End If
        End Set
    End Property

    Public Property PlDisposalAccount() As String
        Get
            Return _plDisposalAccount
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _plDisposalAccount.Equals(value) Then
                _plDisposalAccount = value
                PropertyHasChanged("PlDisposalAccount")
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


    ''' <summary>The ledger whose assets are disposed of ("A" the asset records, else a budget ledger).</summary>
    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return TemplateKey
    End Function

    ''' <summary>A disposal needs the journal's date and both accounts; the periods, when given, are read as periods in order.</summary>
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("TransDate", velvatixRegex.EntryDate))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "DisposalSuspenseAccount")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PlDisposalAccount")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("DisposalPeriodFrom", velvatixRegex.Period))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("DisposalPeriodTo", velvatixRegex.Period))
        ValidationRules.AddRule(AddressOf PeriodsInOrder, "DisposalPeriodTo")
        ValidationRules.AddDependantProperty("DisposalPeriodFrom", "DisposalPeriodTo")
    End Sub

    Private Shared Function PeriodsInOrder(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As DI = CType(target, DI)
        If Not Text.RegularExpressions.Regex.IsMatch(item._disposalPeriodFrom, velvatixRegex.Period) OrElse Not Text.RegularExpressions.Regex.IsMatch(item._disposalPeriodTo, velvatixRegex.Period) Then Return True
        Dim fromPerd As SmartPeriod = SmartPeriod.StringToPeriod(item._disposalPeriodFrom)
        Dim toPerd As SmartPeriod = SmartPeriod.StringToPeriod(item._disposalPeriodTo)
        If fromPerd.IsEmpty OrElse toPerd.IsEmpty OrElse toPerd >= fromPerd Then Return True
        e.Description = SatResourceProxy.ResStr("The last period disposed of is before the first")
        Return False
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' Works the values of each asset out again from its lines in the current ledger (the codes as
    ''' the screens give them, in single quotes or not): the gross value is what its lines with asset
    ''' indicator I or V add up to, the depreciation what those with D take off, in the base and the
    ''' other amount; the last period and date are those of its latest line. A value with no lines of
    ''' its kind is kept (a gross value entered on the record, say). An asset with no lines at all is
    ''' left as it is. Ledger A holds the asset records (AR), the others their assets (AB).
    ''' </summary>
    Public Shared Sub UpdateAssetRecord(ByVal assetCodes As List(Of String))
        Dim ledger As String = Context.velvatixContext.CurrentLDG
        For Each quoted As String In assetCodes
            Dim code As String = If(quoted, String.Empty).Trim.Trim("'"c)
            Dim lines As List(Of LA.LQ) = LA.LQList.GetByAsset(code).ToList
            If lines.Count = 0 Then Continue For
            Dim asset As Object = If(ledger = "A", CObj(AR.GetAR(code)), AB.GetAB(code, ledger))
            If asset.IsNew Then Continue For
            Dim values As List(Of LA.LQ) = lines.Where(Function(line) "IV".Contains(Indicator(line))).ToList
            Dim depreciation As List(Of LA.LQ) = lines.Where(Function(line) Indicator(line) = "D").ToList
            If values.Count > 0 Then
                asset.BaseGross = values.Sum(Function(line) line.SAmount)
                asset.OtherGros = values.Sum(Function(line) line.SOtherAmt)
            End If
            If depreciation.Count > 0 Then
                asset.BaseDep = -depreciation.Sum(Function(line) line.SAmount)
                asset.OtherDep = -depreciation.Sum(Function(line) line.SOtherAmt)
            End If
            Dim latest As LA.LQ = lines.OrderBy(Function(line) SmartPeriod.StringToPeriod(line.Period).toSunPeriod).ThenBy(Function(line) SmartDate.StringToDate(line.TransDate)).Last
            asset.LastPerd = latest.Period
            asset.LastTrans = latest.TransDate
            If asset.IsDirty Then asset.Save()
        Next
        ARInfoList.InvalidateCache()
        ABInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Adds to the journal the disposal of each asset, in the ledger the journal is for (ji.LDG:
    ''' the asset records in ledger A, the assets of that budget ledger in others): its balance-sheet
    ''' account (BsAc) is credited with its gross value (asset indicator V) and debited with its
    ''' depreciation (D), so that both come to nothing, and the book value left is debited to the
    ''' P&L disposal account; the proceeds booked against the asset to the disposal suspense account
    ''' in the periods from DisposalPeriodFrom to DisposalPeriodTo (all where none is given) are
    ''' moved from it to the P&L disposal account. The depreciation is what the asset has had
    ''' (CDPlan.Depreciated: what the ledger has booked for it, else its BaseDep). The lines take the
    ''' run's date, reference and T codes, in DisposalPeriodTo (else the ledger's current period);
    ''' once the journal is posted, each asset disposed of in it is marked Disposed in that period.
    ''' An asset that can not be disposed of, or has no balance-sheet account, is told in msg, a line
    ''' an asset, and the others go on.
    ''' </summary>
    Public Sub DisposeAssets(ByVal assetIds As List(Of String), ByVal ji As LA.JI, ByRef msg As String)
        If Not IsValid Then ExceptionThower.BusinessRuleStop(BrokenRulesCollection.ToString)
        Dim fromPerd As SmartPeriod = SmartPeriod.StringToPeriod(_disposalPeriodFrom)
        Dim toPerd As SmartPeriod = SmartPeriod.StringToPeriod(_disposalPeriodTo)
        Dim period As SmartPeriod = If(toPerd.IsEmpty, LA.LDInfo.CurrentPeriod, toPerd)
        Dim notes As New Text.StringBuilder(If(msg, String.Empty))
        Dim disposed As New List(Of String)
        For Each id As String In assetIds
            Dim code As String = If(id, String.Empty).Trim
            Dim asset As Object = If(ji.LDG = "A", CObj(AR.GetAR(code)), AB.GetAB(code, ji.LDG))
            If asset.IsNew OrElse Not CDPlan.Disposable(asset.Status, asset.Disposed) Then
                notes.AppendLine(String.Format(SatResourceProxy.ResStr("Asset {0} is not disposed of"), code))
                Continue For
            End If
            Dim bsAccount As String = CStr(asset.BsAc).Trim
            If bsAccount.Length = 0 Then
                notes.AppendLine(String.Format(SatResourceProxy.ResStr("Asset {0} has no balance sheet account"), code))
                Continue For
            End If
            Dim gross As Decimal = asset.BaseGross
            Dim depreciation As Decimal = CDPlan.Depreciated(code, asset.BaseDep)
            AddLine(ji, bsAccount, -gross, period, code, "V")
            AddLine(ji, bsAccount, depreciation, period, code, "D")
            AddLine(ji, _plDisposalAccount, gross - depreciation, period, code, Nothing)
            Dim proceeds As Decimal = -LA.LQList.GetByAsset(code).Where(Function(line) line.AccntCode.Trim = _disposalSuspenseAccount AndAlso InRange(line.Period, fromPerd, toPerd)).Sum(Function(line) line.SAmount)
            AddLine(ji, _disposalSuspenseAccount, proceeds, period, code, String.Empty)
            AddLine(ji, _plDisposalAccount, -proceeds, period, code, Nothing)
            disposed.Add(code)
        Next
        Dim ledger As String = ji.LDG
        ji.WhenPosted(Sub() MarkDisposed(disposed, ledger, period))
        msg = notes.ToString
    End Sub

    ''' <summary>
    ''' A held journal posted: where it is a disposal (journal type DISPO), the assets its lines are
    ''' booked against are marked Disposed in the ledger it is posted to, in the period of its lines.
    ''' </summary>
    Friend Shared Sub HeldJournalPosted(ByVal lines As IList(Of LA.JLine), ByVal ledger As String)
        Dim codes As List(Of String) = lines.Where(Function(line) line.JrnalType.Trim = "DISPO" AndAlso line.AssetCode.Trim.Length > 0).Select(Function(line) line.AssetCode.Trim).Distinct.ToList
        If codes.Count > 0 Then MarkDisposed(codes, ledger, SmartPeriod.StringToPeriod(lines(0).Period))
    End Sub

    ''' <summary>Marks the assets of the ledger Disposed in the period (their disposal journal is posted).</summary>
    Private Shared Sub MarkDisposed(ByVal codes As List(Of String), ByVal ledger As String, ByVal period As SmartPeriod)
        For Each code As String In codes
            Dim asset As Object = If(ledger = "A", CObj(AR.GetAR(code)), AB.GetAB(code, ledger))
            asset.Disposed = "Y"
            asset.DispPerd = period.Text
            asset.Save()
        Next
        ARInfoList.InvalidateCache()
        ABInfoList.InvalidateCache()
    End Sub

    Private Shared Function InRange(ByVal text As String, ByVal fromPerd As SmartPeriod, ByVal toPerd As SmartPeriod) As Boolean
        Dim value As SmartPeriod = SmartPeriod.StringToPeriod(text)
        Return (fromPerd.IsEmpty OrElse value >= fromPerd) AndAlso (toPerd.IsEmpty OrElse value <= toPerd)
    End Function

    ''' <summary>
    ''' A line of the amount (a debit when above nothing, a credit below; none for nothing) told as
    ''' the asset's disposal; it is booked against the asset where an indicator (may be empty) is given.
    ''' </summary>
    Private Sub AddLine(ByVal ji As LA.JI, ByVal account As String, ByVal amount As Decimal, ByVal period As SmartPeriod, ByVal assetCode As String, ByVal indicator As String)
        If amount = 0 Then Return
        Dim line As LA.JILine = ji.AddNew()
        line.AccntCode = account
        line.D_C = If(amount > 0, "D", "C")
        line.Amount = Math.Abs(amount)
        line.Period = period.Text
        line.TransDate = _transDate
        line.Treference = _treference
        line.Descriptn = String.Format(SatResourceProxy.ResStr("Disposal of asset {0}"), assetCode)
        If indicator IsNot Nothing Then
            line.AssetCode = assetCode
            line.AssetInd = indicator
        End If
        For t As Integer = 0 To 9
            CallByName(line, "AnalT" & t, CallType.Let, CallByName(Me, "AnalT" & t, CallType.Get))
        Next
    End Sub

    Private Shared Function Indicator(ByVal line As LA.LQ) As String
        Dim value As String = line.AssetInd.Trim.ToUpper
        Return If(value.Length = 1, value, "-")
    End Function

    ''' <summary>A new profile for ledger ledgerCode with the accounts and analysis codes kept as "DITemplate"; rules checked.</summary>
    Public Shared Function GetDITemplate(ByVal ledgerCode As String) As DI
        Dim item As New DI
        item._ledger = If(ledgerCode, String.Empty).Trim
        Dim template As XElement = CD.ReadTemplate(TemplateKey)
        If template IsNot Nothing Then
            item._plDisposalAccount = CD.TemplateValue(template, "PlDisposalAccount")
            item._disposalSuspenseAccount = CD.TemplateValue(template, "DisposalSuspenseAccount")
            item._analT0 = CD.TemplateValue(template, "AnalT0")
            item._analT1 = CD.TemplateValue(template, "AnalT1")
            item._analT2 = CD.TemplateValue(template, "AnalT2")
            item._analT3 = CD.TemplateValue(template, "AnalT3")
            item._analT4 = CD.TemplateValue(template, "AnalT4")
            item._analT5 = CD.TemplateValue(template, "AnalT5")
            item._analT6 = CD.TemplateValue(template, "AnalT6")
            item._analT7 = CD.TemplateValue(template, "AnalT7")
            item._analT8 = CD.TemplateValue(template, "AnalT8")
            item._analT9 = CD.TemplateValue(template, "AnalT9")
        End If
        item.ValidationRules.CheckRules()
        Return item
    End Function
End Class
End Namespace
