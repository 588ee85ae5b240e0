Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Grid screen for picking disposable assets in the current ledger and opening the disposal dialog
''' for the checked rows.
''' </summary>
Public Class DIUI
    Inherits UISheetDGV

    ''' <summary>The ledger the assets are listed from: "A" the asset records, another the assets of that budget ledger.</summary>
    Private _LDG As String
    ''' <summary>The assets the list is narrowed to; Nothing lists them all.</summary>
    Private _assetIds As List(Of String)

    ''' <summary>
    ''' Lists the assets of the current ledger, narrowed to those the id names (codes apart by
    ''' commas) where it names any.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        SecurityKey = GetType(DI).ToString
        _LDG = velvatix.Helper.Context.velvatixContext.CurrentLDG
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _assetIds = args.ID.Split(","c).Select(Function(code) code.Trim).ToList
        End If
    End Sub

#Region "OVERRIDE"
    Public Overrides Function GetIdValue() As Object
        Return "DisposeAssets"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Dispose Asset")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("DIUI")
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "DisposeAssets"
        End Get
    End Property
#End Region
#Region "UI"
    ''' <summary>
    ''' Shared with the depreciation screen, so any change to these columns shows on both. The three
    ''' base amounts are summed in the finance-amount format; the other amounts are hidden by
    ''' default and use the business-value format. Both net columns are tinted yellow.
    ''' </summary>
    Public Shared ReadOnly GridExCol_DI As GridExCol() = New GridExCol() {New GridExCol("AssetCode"), _
                                        New GridExCol("LookUp"), _
                                        New GridExCol("Description"), _
                                        New GridExCol("LiveStatus"), _
                                        New GridExCol("StartPerd"), _
                                        New GridExCol("EndPerd"), _
                                        New GridExCol("LastPerd"),
                                        New GridExCol("BaseGross", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum), _
                                        New GridExCol("BaseDep", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum), _
                                        New GridExCol("BaseNet", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum) With {._ColorBG = Color.LightYellow}, _
                                        New GridExCol("OtherGros", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum) With {._hide = True}, _
                                        New GridExCol("OtherDep", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum) With {._hide = True}, _
                                        New GridExCol("OtherNet", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum) With {._hide = True, ._ColorBG = Color.LightYellow}, _
                                        New GridExCol("AnalF0"), _
                                        New GridExCol("AnalF1"), _
                                        New GridExCol("AnalF2"), _
                                        New GridExCol("AnalF3"), _
                                        New GridExCol("AnalF4"), _
                                        New GridExCol("AnalF5"), _
                                        New GridExCol("AnalF6"), _
                                        New GridExCol("AnalF7"), _
                                        New GridExCol("AnalF8"), _
                                        New GridExCol("AnalF9")}

    Private Sub DIUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        '--Laod the grid layout info from 3 levels, ensure user will seem the same layout from last time
        Try
            Me.GridEX1.LoadLayout(Me.IsolatedFileName)
            Me.GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
        Catch ex As Exception
            Try
                ' If the saved layout cannot be loaded, the grid is rebuilt from GridExCol_DI; a
                ' failure here is only logged so the screen still opens.
                Me.GridEX1.SetGridGlobalProperties()
                Me.GridEX1.ArrangeMyColumnsWithLayout(DIUI.GridExCol_DI)
                Localize(Me.GridEX1)
                Me.GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try

        '--Set CurrentCell to a valid cell to avoid exception thrown out in DIUI
        '--when user click on the UISheetDgv and then click on UIViewNavigationBar
        Me.GridEX1.SetFirstCurrentCell

        Me._specButtons.btnQuery.Visible = False
        LoadcmdButtons()
    End Sub
    Private Sub LoadcmdButtons()
        Try
            ' The command name must match the Case in RouteCommand.
            Me.ActionBar1.Cmds = New String() {"Dispose"}
            Me.ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
    End Sub
#End Region
#Region "CONTROLLER"
    Public Overrides Sub RefreshUIPart()
        ' A ledger of "H" is kept; any other ledger is replaced with the current one.
        If Not Me._LDG.Equals(velvatix.Helper.Context.velvatixContext.CurrentLDG) AndAlso Not Me._LDG.Equals("H") Then Me._LDG = velvatix.Helper.Context.velvatixContext.CurrentLDG

        '--Re-load the BO data into _List
        If Me._LDG.Equals("A") Then
            ' Only assets that can still be disposed are listed; the asset record cache is cleared
            ' in both branches.
            ARInfoList.InvalidateCache()
            Me._List = ARInfoList.GetDisposableList(Me._assetIds)
        Else
            ARInfoList.InvalidateCache()
            ABInfoList.InvalidateCache()
            Me._List = ABInfoList.GetDisposableListByLedgerCode(Me._LDG, Me._assetIds)
        End If

        '--Bind Namecard to what we have in _List now
        Me.BindBO()

        '--Set CurrentCell to avoid exception thrown out
        '--when user click on the UISheetDgv and then click on UIViewNavigationBar
        Me.GridEX1.SetFirstCurrentCell

        Me.UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Dispose"
                    '--Get all selected BOs from the grid
                    Dim assetCodeList As New List(Of String)

                    For Each dr As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
                        ' Any row whose data is an IAssetInfo is accepted, whichever list it came
                        ' from.
                        If dr IsNot Nothing AndAlso DGVExtension.DataRow(dr) IsNot Nothing _
                            AndAlso TypeOf DGVExtension.DataRow(dr) Is IAssetInfo Then

                            assetCodeList.Add(DirectCast(DGVExtension.DataRow(dr), IAssetInfo).Code)
                        End If
                    Next dr

                    If assetCodeList.Count = 0 Then
                        Me.SendMsg("Please select asset(s) you want to dispose")
                        Exit Select
                    End If

                    ' The disposal template depends on the ledger shown in the grid.
                    Dim diTemplate As DI = DI.GetDITemplate(_LDG)

                    Using frm As New DisposeAsset(diTemplate, assetCodeList)
                        ' The disposal itself is done in DialogClosed, wired here before the
                        ' dialog is shown.
                        AddHandler frm.FormClosing, AddressOf Me.DialogClosed
                        frm.ShowDialog()
                    End Using

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A DisposeAsset dialog closed with OK disposes of its assets into a new journal, which the
    ''' journal screen opens to post; one closed any other way does nothing.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is DisposeAsset Then
                Dim dia As DisposeAsset = DirectCast(Sender, DisposeAsset)
                If dia.DialogResult <> DialogResult.OK Then Exit Sub

                Me.Cursor = Cursors.WaitCursor
                Dim newJI As velvatix.BO.LA.JI = velvatix.BO.LA.JI.NewSystemGeneratedJI("DISPO")
                Dim msg As String = String.Empty
                ' Assets that can not be disposed of are told in msg; the others are still
                ' disposed of.
                dia._disposalProfile.DisposeAssets(dia.GetSelectedAssets(), newJI, msg)
                If Not String.IsNullOrEmpty(msg) Then ConfirmDialog.ShowError(msg)
                Me.Cursor = Cursors.Arrow

                If newJI.Count = 0 Then
                    Me.SendMsg(SatResourceProxy.ResStr("No transaction generated"))
                Else
                    ' The assets are disposed of when the journal is posted: the list is read
                    ' again when the journal's window closes.
                    Me.SendCmd(New velvatixCmdArgs("JI", New velvatix.UI.LA.JIWrapper With {._JI = newJI, ._Source = velvatix.BO.LA.JISource.Dispose_Assets}), AddressOf Me.RefreshUICallBack)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
