Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' The depreciation plan of an asset: one line a period from its start period (StartPerd) on.
''' What is depreciated is the gross value (BaseGross), less the final value (BasePostFinVal) when
''' the current ledger excludes final values (LD.ExcludeFinalValue) or the asset keeps its own
''' (FvOver). The first period carries the share of its days the asset was active (BaseDays1stPd of
''' BaseActiveDays), every later one a full period; where the ledger extends the depreciation for
''' the rest of the first period, one period after EndPerd carries that rest. By method (BaseMeth):
''' S, straight line: an equal amount a full period over the life up to EndPerd, or, with no end
''' period, BasePerc percent of the depreciable amount a year; D, declining balance: BasePerc
''' percent a year of what is left of the gross value; B, declining balance that turns to straight
''' line once that gives more over the rest of the life; T, ratio table: each period of the life
''' carries its ratio (the ledger's ratio table, LD.RatioCode: Ratio1 the first period) of the
''' ratios over the life, which runs to EndPerd or, with none, to the last ratio given. The last
''' period takes what is left; amounts are rounded to cents, halves up. Other methods (M, entered
''' by hand) have no plan. The depreciation booked is that of the asset's lines of the ledger
''' with asset indicator D, a credit adding to it.
''' </summary>
<Serializable()> _
Public Class CDPlan
    Inherits ReadOnlyListBase(Of CDPlan, CDPlanLine)

    ''' <summary>An open-ended plan stops after this many periods.</summary>
    Private Const MaxPeriods As Integer = 1200

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>The plan of the asset record; empty when the code is not on file or it has no plan.</summary>
    Public Shared Function GetCDPlan(ByVal assetCode As String) As CDPlan
        Return PlanOf(ARInfoList.GetARInfo(assetCode))
    End Function

    ''' <summary>The refresh of the plan's list: the asset records are read again.</summary>
    Public Shared Sub InvalidateAssetReference()
        ARInfoList.InvalidateCache()
        ABInfoList.InvalidateCache()
    End Sub

    Friend Shared Function PlanOf(ByVal asset As IAssetInfo) As CDPlan
        Dim plan As New CDPlan
        plan.RaiseListChangedEvents = False
        plan.IsReadOnly = False
        Dim period As SmartPeriod = SmartPeriod.StringToPeriod(asset.StartPerd)
        Dim bookedLines As List(Of LA.LQ) = Booked(asset.Code)
        Dim otherShare As Decimal = If(asset.BaseGross = 0, 0D, asset.OtherGros / asset.BaseGross)
        Dim total, otherTotal As Decimal
        For Each entry As Decimal() In Schedule(asset)
            total += entry(1)
            Dim other As Decimal = Math.Round(entry(1) * otherShare, 2, MidpointRounding.AwayFromZero)
            otherTotal += other
            Dim byThen As List(Of LA.LQ) = bookedLines.Where(Function(line) SmartPeriod.StringToPeriod(line.Period) <= period).ToList
            plan.Add(New CDPlanLine(period, entry(0), entry(1), total, -byThen.Sum(Function(line) line.SAmount), other, otherTotal, -byThen.Sum(Function(line) line.SOtherAmt)))
            period = period + 1
        Next
        plan.IsReadOnly = True
        plan.RaiseListChangedEvents = True
        Return plan
    End Function

    ''' <summary>The depreciation of the asset booked in the current ledger: its lines with asset indicator D.</summary>
    Friend Shared Function Booked(ByVal assetCode As String) As List(Of LA.LQ)
        If String.IsNullOrEmpty(assetCode) Then Return New List(Of LA.LQ)
        Return LA.LQList.GetByAsset(assetCode).Where(Function(line) line.AssetInd.Trim.ToUpper = "D").ToList
    End Function

    ''' <summary>
    ''' The depreciation the asset has had: what the ledger has booked for it (as UpdateValue sets
    ''' BaseDep from it), or, with nothing booked, the record's BaseDep.
    ''' </summary>
    Friend Shared Function Depreciated(ByVal assetCode As String, ByVal baseDep As Decimal) As Decimal
        Dim bookedLines As List(Of LA.LQ) = Booked(assetCode)
        Return If(bookedLines.Count = 0, baseDep, -bookedLines.Sum(Function(line) line.SAmount))
    End Function

    ''' <summary>
    ''' The plan's depreciation up to the period given, less what the asset has had already
    ''' (Depreciated): what a depreciation run for that period books. Never below zero.
    ''' </summary>
    Friend Shared Function DueBy(ByVal asset As IAssetInfo, ByVal period As SmartPeriod) As Decimal
        Dim planned As Decimal = PlanOf(asset).Where(Function(line) SmartPeriod.StringToPeriod(line.Period) <= period).Sum(Function(line) line.PlanAmount)
        Return Math.Max(0D, planned - Depreciated(asset.Code, asset.BaseDep))
    End Function

    ''' <summary>The (factor, amount) of each period of the plan, from the start period on.</summary>
    Private Shared Function Schedule(ByVal asset As IAssetInfo) As List(Of Decimal())
        Dim result As New List(Of Decimal())
        Dim method As String = asset.BaseMeth.Trim.ToUpper
        Dim start As SmartPeriod = SmartPeriod.StringToPeriod(asset.StartPerd)
        If start.IsEmpty OrElse Not Calculated(method) Then Return result
        Dim ledger As LA.LDInfo = LA.LDInfo.GetLDInfo()
        Dim depreciable As Decimal = asset.BaseGross - If(ledger.ExcludeFinalValue OrElse asset.FvOver, asset.BasePostFinVal, 0D)
        Dim endPerd As SmartPeriod = SmartPeriod.StringToPeriod(asset.EndPerd)
        Dim life As Integer = If(endPerd.IsEmpty, 0, endPerd - start)
        Dim rate As Decimal = asset.BasePerc / 100D / LA.LDInfo.MaxNumOfPeriod
        Dim first As Decimal = 1D
        If method <> "T" AndAlso asset.BaseDays1stPd > 0 AndAlso asset.BaseActiveDays > 0 Then first = Math.Min(1D, CDec(asset.BaseDays1stPd) / asset.BaseActiveDays)
        ' An open life (no end period) runs at the rate until all is depreciated.
        Dim open As Boolean = method <> "T" AndAlso life <= 0
        Dim factors As New List(Of Decimal)
        If method = "T" Then
            factors = Ratios(ledger.RatioCode, life)
        ElseIf Not open Then
            factors.Add(first)
            factors.AddRange(Enumerable.Repeat(1D, life - 1))
            If ledger.ExtendDepnPeriodForRemainingOfTheFirstPeriod AndAlso first < 1 Then factors.Add(1D - first)
        End If
        If depreciable <= 0 OrElse (Not open AndAlso factors.Sum() <= 0) OrElse ((open OrElse method = "D" OrElse method = "B") AndAlso rate <= 0) Then Return result

        Dim done As Decimal = 0D
        Dim count As Integer = If(open, MaxPeriods, factors.Count)
        For i As Integer = 1 To count
            Dim factor As Decimal = If(open, If(i = 1, first, 1D), factors(i - 1))
            Dim declining As Decimal = (asset.BaseGross - done) * rate * factor
            Dim straight As Decimal = If(open, depreciable * rate * factor, (depreciable - done) * factor / factors.Skip(i - 1).Sum())
            Dim amount As Decimal
            Select Case method
                Case "S", "T" : amount = straight
                Case "D" : amount = declining
                Case Else : amount = If(open, declining, Math.Max(declining, straight))
            End Select
            amount = Math.Min(Math.Round(amount, 2, MidpointRounding.AwayFromZero), depreciable - done)
            If Not open AndAlso i = count Then amount = depreciable - done
            If open AndAlso amount <= 0 Then Exit For
            done += amount
            result.Add(New Decimal() {factor, amount})
        Next
        Return result
    End Function

    ''' <summary>
    ''' The ratios of the table for the periods of a life: life periods (at most the table's 60), or,
    ''' for no life, up to the last ratio given. No table, no ratios.
    ''' </summary>
    Private Shared Function Ratios(ByVal ratioCode As String, ByVal life As Integer) As List(Of Decimal)
        Dim result As New List(Of Decimal)
        Dim table As SRInfo = Nothing
        If Not SRInfoList.ContainsCode(ratioCode, table) Then Return result
        For i As Integer = 1 To 60
            result.Add(CDec(CallByName(table, "Ratio" & i, CallType.Get)))
        Next
        If life > 0 Then Return result.Take(life).ToList
        Dim last As Integer = result.FindLastIndex(Function(ratio) ratio <> 0)
        Return result.Take(last + 1).ToList
    End Function

    Private Shared Function Calculated(ByVal method As String) As Boolean
        Return method = "S" OrElse method = "D" OrElse method = "B" OrElse method = "T"
    End Function

    ''' <summary>
    ''' An asset is depreciated while it is not disposed (Disposed "Y"), its status stops nothing
    ''' (S suspended, D disposed) and its method has a plan (S, D, B or T).
    ''' </summary>
    Friend Shared Function IsDepreciable(ByVal status As String, ByVal disposed As String, ByVal method As String) As Boolean
        Return Disposable(status, disposed) AndAlso status <> "S" AndAlso Calculated(If(method, String.Empty).Trim.ToUpper)
    End Function

    ''' <summary>An asset may be disposed of until it is: Disposed "Y" or status D.</summary>
    Friend Shared Function Disposable(ByVal status As String, ByVal disposed As String) As Boolean
        Return Not (disposed.Equals("Y", StringComparison.OrdinalIgnoreCase) OrElse status.Equals("D", StringComparison.OrdinalIgnoreCase))
    End Function

    Friend Shared Function LiveStatus(ByVal status As String, ByVal disposed As String) As String
        If Not Disposable(status, disposed) Then Return SatResourceProxy.ResStr("Disposed")
        If status.Equals("S", StringComparison.OrdinalIgnoreCase) Then Return SatResourceProxy.ResStr("Suspended")
        Return SatResourceProxy.ResStr("Live")
    End Function
End Class
End Namespace
