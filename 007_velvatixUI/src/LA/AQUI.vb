Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace LA
''' <summary>
''' Account inquiry (AQ): the ledger lines of one account, the id as the chart of accounts' AQ
''' command sends it, shown and worked on as the ledger inquiry shows its lines.
''' </summary>
Public Class AQUI
    Inherits UISheetDGV

    Public Shared GridExCol_AQ As GridExCol() = {
        New GridExCol("Treference", False),
        New GridExCol("JrnalNo", False),
        New GridExCol("Period", False),
        New GridExCol("TransDate", String.Empty, velvatixContext.FormatStr_Date, False),
        New GridExCol("DueDate", False),
        New GridExCol("AccntCode", "CA", False),
        New GridExCol("Descriptn", False),
        New GridExCol("Debit", String.Empty, velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
        New GridExCol("Credit", String.Empty, velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
        New GridExCol("Allocation", False),
        New GridExCol("ConvCode", False) With {._hide = True},
        New GridExCol("OtherAmt", String.Empty, velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False) With {._hide = True}}

    ''' <summary>The account whose lines are shown.</summary>
    Protected _accntCode As String = String.Empty

    Public Sub New(ByVal args As velvatixCmdArgs)
        _List = LQList.EmptyLQList()
        If args IsNot Nothing Then _accntCode = args.ID.Trim
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "AQUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Account Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("imgAQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return GetIdValue().ToString
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Dim info As CAInfo = Nothing
            If CAInfoList.ContainsCode(_accntCode, info) Then Return String.Format("{0} {1}", _accntCode, info.AccntName)
            Return _accntCode
        End Get
    End Property

    Private Sub AQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        DGVExtension.Decor_AQ(GridEX1)
        DGVExtension.HookLedgerDGVFormat(GridEX1)
    End Sub

    ''' <summary>The lines shown: those of the account.</summary>
    Protected Overridable Function GetLines() As LQList
        Return LQList.GetByDic(New Dictionary(Of String, String) From {{"AccntCode", _accntCode}})
    End Function

    Public Overrides Sub RefreshUIPart()
        _List = GetLines()
        CType(_List, LQList).EnableDAG()
        BindBO()
        DGVExtension.SetFirstCurrentCell(GridEX1)
        UIReset()
    End Sub
End Class
End Namespace
