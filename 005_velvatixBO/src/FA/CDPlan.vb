Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' The depreciation plan of an asset: one line a period from its start period (StartPerd) on.
''' What is depreciated is the gross value (BaseGross), less the final value (BasePostFinVal) when
''' the asset keeps it (FvOver). The first period carries the share of its days the asset was
''' active (BaseDays1stPd of BaseActiveDays), every later one a full period. By method (BaseMeth):
''' S, straight line: an equal amount a full period over the life up to EndPerd, or, with no end
''' period, BasePerc percent of the depreciable amount a year; D, declining balance: BasePerc
''' percent a year of what is left of the gross value; B, declining balance that turns to straight
''' line once that gives more over the rest of the life. The end period takes what is left;
''' amounts are rounded to cents, halves up. Other methods (M, entered by hand) have no plan.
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
        Dim booked As SmartPeriod = SmartPeriod.StringToPeriod(asset.LastPerd)
        Dim otherShare As Decimal = If(asset.BaseGross = 0, 0D, asset.OtherGros / asset.BaseGross)
        Dim total, otherTotal As Decimal
        For Each entry As Decimal() In Schedule(asset)
            total += entry(1)
            Dim other As Decimal = Math.Round(entry(1) * otherShare, 2, MidpointRounding.AwayFromZero)
            otherTotal += other
            ' What the ledger has booked is known as a total (BaseDep) at the last period booked.
            Dim isBooked As Boolean = Not booked.IsEmpty AndAlso period >= booked
            plan.Add(New CDPlanLine(period, entry(0), entry(1), total, If(isBooked, asset.BaseDep, 0D), other, otherTotal, If(isBooked, asset.OtherDep, 0D)))
            period = period + 1
        Next
        plan.IsReadOnly = True
        plan.RaiseListChangedEvents = True
        Return plan
    End Function

    ''' <summary>The (factor, amount) of each period of the plan, from the start period on.</summary>
    Private Shared Function Schedule(ByVal asset As IAssetInfo) As List(Of Decimal())
        Dim result As New List(Of Decimal())
        Dim method As String = asset.BaseMeth.Trim.ToUpper
        Dim start As SmartPeriod = SmartPeriod.StringToPeriod(asset.StartPerd)
        If start.IsEmpty OrElse Not Calculated(method) Then Return result
        Dim depreciable As Decimal = asset.BaseGross - If(asset.FvOver, asset.BasePostFinVal, 0D)
        Dim endPerd As SmartPeriod = SmartPeriod.StringToPeriod(asset.EndPerd)
        Dim life As Integer = If(endPerd.IsEmpty, 0, endPerd - start)
        Dim rate As Decimal = asset.BasePerc / 100D / PeriodsPerYear()
        If depreciable <= 0 OrElse (life <= 0 AndAlso rate <= 0) OrElse (method <> "S" AndAlso rate <= 0) Then Return result
        Dim first As Decimal = 1D
        If asset.BaseDays1stPd > 0 AndAlso asset.BaseActiveDays > 0 Then first = Math.Min(1D, CDec(asset.BaseDays1stPd) / asset.BaseActiveDays)

        Dim done As Decimal = 0D
        For i As Integer = 1 To If(life > 0, life, MaxPeriods)
            Dim factor As Decimal = If(i = 1, first, 1D)
            Dim declining As Decimal = (asset.BaseGross - done) * rate * factor
            Dim straight As Decimal = If(life > 0, (depreciable - done) * factor / (factor + life - i), depreciable * rate * factor)
            Dim amount As Decimal
            Select Case method
                Case "S" : amount = straight
                Case "D" : amount = declining
                Case Else : amount = If(life > 0, Math.Max(declining, straight), declining)
            End Select
            amount = Math.Min(Math.Round(amount, 2, MidpointRounding.AwayFromZero), depreciable - done)
            If i = life Then amount = depreciable - done
            If life <= 0 AndAlso amount <= 0 Then Exit For
            done += amount
            result.Add(New Decimal() {factor, amount})
        Next
        Return result
    End Function

    Private Shared Function Calculated(ByVal method As String) As Boolean
        Return method = "S" OrElse method = "D" OrElse method = "B"
    End Function

    ''' <summary>The number of periods a year of the current ledger (client context MNP); 12 when none is set.</summary>
    Private Shared Function PeriodsPerYear() As Integer
        Dim count As Integer = 0
        Integer.TryParse(CStr(If(ApplicationContext.ClientContext("MNP"), String.Empty)), count)
        Return If(count > 0, count, 12)
    End Function

    ''' <summary>
    ''' An asset is depreciated while it is not disposed (Disposed "Y"), its status stops nothing
    ''' (S suspended, D disposed) and its method has a plan (S, D or B).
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
