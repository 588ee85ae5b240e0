' Gives a UI part its title, typed access to the object it shows, and a shared grid column layout.
' The title comes from a resource lookup, and the typed property reads and writes the untyped _obj
' storage. The column array sums SourceAmount and RatioValue and shows the ten analysis columns
' under the captions T0 to T9.
Imports Csla

Imports velvatix.BO
Imports velvatix.BO.TM

Namespace TM
Partial Public Class TMLUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' The English text "Transfer Target" is the key passed to ResStr, so the title shown
            ' is whatever string SatResourceProxy returns for that key.
            Return velvatix.Helper.SatResourceProxy.ResStr("Transfer Target")
        End Get
    End Property

    ''' <summary>
    ''' Private typed view of _obj with no storage of its own, so assigning it replaces the object
    ''' every user of _obj sees.
    ''' </summary>
    Private Property _TML As velvatix.BO.TM.TML
        Get
            ' Nothing in _obj gives Nothing, and an object that is not a TML makes CType throw
            ' InvalidCastException.
            Return CType(_obj, velvatix.BO.TM.TML)
        End Get
        Set(value As velvatix.BO.TM.TML)
            ' The value is stored untyped in _obj, so code that reads _obj gets this same TML
            ' instance.
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Shared, so the formats from velvatixContext are read once, when the class is first used, and
    ''' every instance shares them. Only SourceAmount and RatioValue get a Sum aggregate.
    ''' </summary>
    Private Shared GridExCol_TML() As ListViewExtension.GridExCol = _
        { _
            New ListViewExtension.GridExCol("SourceAmount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), UI.AggregateFunction.Sum, False), _
            New ListViewExtension.GridExCol("RatioValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), UI.AggregateFunction.Sum, False), _
            New ListViewExtension.GridExCol("Treference", False), _
            New ListViewExtension.GridExCol("Period", False), _
            New ListViewExtension.GridExCol("TransDate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date(), False), _
            New ListViewExtension.GridExCol("DueDate", False), _
            New ListViewExtension.GridExCol("Descriptn", False), _
            New ListViewExtension.GridExCol("AccntCode", False), _
            New ListViewExtension.GridExCol("Debit", False), _
            New ListViewExtension.GridExCol("Credit", False), _
            New ListViewExtension.GridExCol("AnalT0", "T0", True), _
            New ListViewExtension.GridExCol("AnalT1", "T1", True), _
            New ListViewExtension.GridExCol("AnalT2", "T2", True), _
            New ListViewExtension.GridExCol("AnalT3", "T3", True), _
            New ListViewExtension.GridExCol("AnalT4", "T4", True), _
            New ListViewExtension.GridExCol("AnalT5", "T5", True), _
            New ListViewExtension.GridExCol("AnalT6", "T6", True), _
            New ListViewExtension.GridExCol("AnalT7", "T7", True), _
            New ListViewExtension.GridExCol("AnalT8", "T8", True), _
            New ListViewExtension.GridExCol("AnalT9", "T9", True) _
        }

End Class
End Namespace
