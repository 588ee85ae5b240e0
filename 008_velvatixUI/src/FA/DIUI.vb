' Lists the current ledger's disposable assets in a checkable grid and starts disposal of the
' checked ones in a DisposeAsset dialog. It also defines GridExCol_DI, the shared column set that
' both this sheet and CDUI use to lay out their grids. RefreshUIPart takes the ARInfoList
' disposable list when the ledger is "A" and the ABInfoList one for any other ledger. RouteCommand
' handles the single "Dispose" action.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.FA

Namespace FA
Public Class DIUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' These shared column definitions are built once, when the type is first used, so the two
    ''' format strings are read from velvatixContext at that moment. The three Base amount columns
    ''' carry a Sum aggregate with the finance-amount format. The three Other columns use the
    ''' business-value format and start hidden, and both net columns get a light yellow background.
    ''' </summary>
    Public Shared GridExCol_DI() As GridExCol = New GridExCol() {New GridExCol("AssetCode", False), _
                                                                New GridExCol("LookUp", False), _
                                                                New GridExCol("Description", False), _
                                                                New GridExCol("LiveStatus", False), _
                                                                New GridExCol("StartPerd", False), _
                                                                New GridExCol("EndPerd", False), _
                                                                New GridExCol("LastPerd", False), _
                                                                New GridExCol("BaseGross", String.Empty, Context.velvatixContext.FormatStr_FinanceAmount, UI.AggregateFunction.Sum, False), _
                                                                New GridExCol("BaseDep", String.Empty, Context.velvatixContext.FormatStr_FinanceAmount, UI.AggregateFunction.Sum, False), _
                                                                New GridExCol("BaseNet", String.Empty, Context.velvatixContext.FormatStr_FinanceAmount, UI.AggregateFunction.Sum, False) With {._ColorBG = Color.LightYellow}, _
                                                                New GridExCol("OtherGros", String.Empty, Context.velvatixContext.FormatStr_BusinessValue, UI.AggregateFunction.Sum, False) With {._hide = True}, _
                                                                New GridExCol("OtherDep", String.Empty, Context.velvatixContext.FormatStr_BusinessValue, UI.AggregateFunction.Sum, False) With {._hide = True}, _
                                                                New GridExCol("OtherNet", String.Empty, Context.velvatixContext.FormatStr_BusinessValue, UI.AggregateFunction.Sum, False) With {._hide = True, ._ColorBG = Color.LightYellow}, _
                                                                New GridExCol("AnalF0", False), _
                                                                New GridExCol("AnalF1", False), _
                                                                New GridExCol("AnalF2", False), _
                                                                New GridExCol("AnalF3", False), _
                                                                New GridExCol("AnalF4", False), _
                                                                New GridExCol("AnalF5", False), _
                                                                New GridExCol("AnalF6", False), _
                                                                New GridExCol("AnalF7", False), _
                                                                New GridExCol("AnalF8", False), _
                                                                New GridExCol("AnalF9", False)}

#Region "Root"
    Public Overrides Function GetIdValue() As Object
        Return "DisposeAssets"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return ResStr("Dispose Asset")
        End Get
       
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("DIUI", False)
        End Get
    End Property
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get

            Return "DisposeAssets"

        End Get
    End Property
    Private Sub DIUI_Load(sender As Object, e As EventArgs)

        Try
            ' The saved layout is tried first. If loading or decorating throws, the grid is
            ' rebuilt from GridExCol_DI below, and a second failure is only logged so the sheet
            ' still opens.
            Me.GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_DI)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_DI)
                velvatix.UI.Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_DI)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell
        _specButtons.btnQuery.Visible = False
        Me.LoadcmdButtons()
    End Sub
    Private Sub LoadcmdButtons()
        'active actionbar
        Try
            ' "Dispose" is the only button, and it matches the one case handled in RouteCommand.
            ActionBar1.Cmds = {"Dispose"}
            ActionBar1.MakeupMyButtons()

        Catch ex As Exception
            SendMsg(ex.Message)
        End Try

    End Sub
    Public Overrides Sub RefreshUIPart()
        ' _LDG follows the context's current ledger unless it already equals it or is "H". For
        ' example, "B" with current ledger "C" becomes "C", while "H" stays "H".
        If Not _LDG.Equals(Context.velvatixContext.CurrentLDG) AndAlso Not _LDG.Equals("H") Then _LDG = Context.velvatixContext.CurrentLDG
        If _LDG.Equals("A") Then
            ' Ledger "A" uses the AR disposable list. Every other ledger clears both the AR and AB
            ' caches and asks ABInfoList for that ledger's disposable assets, with _assetIds
            ' passed to either lookup.
            ARInfoList.InvalidateCache
            _List = ARInfoList.GetDisposableList(_assetIds)
        Else
            ARInfoList.InvalidateCache
            ABInfoList.InvalidateCache
            _List = ABInfoList.GetDisposableListByLedgerCode(_LDG, _assetIds)
        End If

        Me.BindBO()
        Me.GridEX1.SetFirstCurrentCell
        Me.UIReset()
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Command"

    Protected Overrides Sub RouteCommand(cmd As String)

        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Dispose"
                    ' Every checked row bound to an IAssetInfo contributes its Code unquoted, and
                    ' other rows are skipped. If no codes are collected, the user is told and the
                    ' method returns before any dialog opens.
                    Dim _codes As New List(Of String)
                    For Each _row As DataGridViewRow In GridEX1.GetCheckedRows
                        If _row IsNot Nothing AndAlso _row.DataRow IsNot Nothing AndAlso TypeOf _row.DataRow Is IAssetInfo Then
                            _codes.Add(CType(_row.DataRow, IAssetInfo).Code)
                        End If
                    Next
                    If _codes.Count = 0 Then
                        SendMsg("Please select asset(s) you want to dispose")
                        Exit Sub
                    End If

                    ' The disposal profile comes from the template for the sheet's current ledger,
                    ' so the dialog works in the same ledger whose rows are shown.
                    Dim _DIProfile = BO.FA.DI.GetDITemplate(Me._LDG)
                    Using _DisposeUI As New DisposeAsset(_DIProfile, _codes)
                        ' The handler is attached before the modal ShowDialog so that closing the
                        ' dialog reaches DialogClosed; Using disposes the dialog once it returns.
                        AddHandler _DisposeUI.FormClosing, AddressOf Me.DialogClosed
                        _DisposeUI.ShowDialog()
                    End Using
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

#End Region
End Class
End Namespace
