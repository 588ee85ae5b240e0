' Sets up a UI part for TML objects: a shared grid column list, a localized title and a TML-typed
' accessor over the base class's stored object.
Imports velvatix.BO.TM

Namespace TM
Partial Public Class TMLUI
    Inherits UIGenPart

    ''' <summary>
    ''' Shared by every TMLUI instance and filled once by the shared constructor, so changing an
    ''' entry affects all parts.
    ''' </summary>
    Private Shared GridExCol_TML() As GridExCol

    Shared Sub New()
        ' Both amount columns use the finance-amount format with a Sum aggregate, TransDate uses
        ' the date format, and the ten AnalT columns pair with T0 to T9.
        GridExCol_TML = _
            {New GridExCol("SourceAmount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False), _
            New GridExCol("RatioValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False), _
            New GridExCol("Treference", False), _
            New GridExCol("Period", False), _
            New GridExCol("TransDate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date, False), _
            New GridExCol("DueDate", False), _
            New GridExCol("Descriptn", False), _
            New GridExCol("AccntCode", False), _
            New GridExCol("Debit", False), _
            New GridExCol("Credit", False), _
            New GridExCol("AnalT0", "T0", True), _
            New GridExCol("AnalT1", "T1", True), _
            New GridExCol("AnalT2", "T2", True), _
            New GridExCol("AnalT3", "T3", True), _
            New GridExCol("AnalT4", "T4", True), _
            New GridExCol("AnalT5", "T5", True), _
            New GridExCol("AnalT6", "T6", True), _
            New GridExCol("AnalT7", "T7", True), _
            New GridExCol("AnalT8", "T8", True), _
            New GridExCol("AnalT9", "T9", True)}
    End Sub

    Public Overrides ReadOnly Property PartTitle() As [String]
        Get
            ' The English phrase serves as the resource key for the localized title.
            Return velvatix.Helper.SatResourceProxy.ResStr("Transfer Target")
        End Get
    End Property

    Private Property _TML() As TML
        Get
            ' Reads and writes use the inherited _obj field, so this property and base-class code
            ' see the same object.
            Return Me._obj
        End Get
        Set(ByVal value As TML)
            Me._obj = value
        End Set
    End Property

End Class
End Namespace
