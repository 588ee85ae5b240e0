Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' One period of a depreciation plan (CDPlan): what the period carries, the plan's running total
''' and the depreciation booked by then, in the base and the other amount.
''' </summary>
<Serializable()> _
Public Class CDPlanLine
    Inherits ReadOnlyBase(Of CDPlanLine)

    Private ReadOnly _period As SmartPeriod
    Private ReadOnly _factor As Decimal
    Private ReadOnly _planAmount As Decimal
    Private ReadOnly _planAmountCummulative As Decimal
    Private ReadOnly _actualAmountCummulative As Decimal
    Private ReadOnly _planOtherAmt As Decimal
    Private ReadOnly _planOtherAmtCummulative As Decimal
    Private ReadOnly _actualOtherAmtCummulative As Decimal

    Friend Sub New(ByVal period As SmartPeriod, ByVal factor As Decimal, ByVal planAmount As Decimal, ByVal planAmountCummulative As Decimal, ByVal actualAmountCummulative As Decimal,
                   ByVal planOtherAmt As Decimal, ByVal planOtherAmtCummulative As Decimal, ByVal actualOtherAmtCummulative As Decimal)
        _period = period
        _factor = factor
        _planAmount = planAmount
        _planAmountCummulative = planAmountCummulative
        _actualAmountCummulative = actualAmountCummulative
        _planOtherAmt = planOtherAmt
        _planOtherAmtCummulative = planOtherAmtCummulative
        _actualOtherAmtCummulative = actualOtherAmtCummulative
    End Sub

    Public ReadOnly Property Year() As Integer
        Get
            Return _period.Year
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period.Text
        End Get
    End Property

    ''' <summary>The share of a full period's depreciation the period carries (the first may carry less).</summary>
    Public ReadOnly Property Factor() As Decimal
        Get
            Return _factor
        End Get
    End Property

    Public ReadOnly Property PlanAmount() As Decimal
        Get
            Return _planAmount
        End Get
    End Property

    Public ReadOnly Property PlanAmountCummulative() As Decimal
        Get
            Return _planAmountCummulative
        End Get
    End Property

    Public ReadOnly Property ActualAmountCummulative() As Decimal
        Get
            Return _actualAmountCummulative
        End Get
    End Property

    Public ReadOnly Property PlanOtherAmt() As Decimal
        Get
            Return _planOtherAmt
        End Get
    End Property

    Public ReadOnly Property PlanOtherAmtCummulative() As Decimal
        Get
            Return _planOtherAmtCummulative
        End Get
    End Property

    Public ReadOnly Property ActualOtherAmtCummulative() As Decimal
        Get
            Return _actualOtherAmtCummulative
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _period.toSunPeriod
    End Function
End Class
End Namespace
