' Lists the assets of the current ledger in a grid so the user can check rows and calculate their
' depreciation, preview one asset's depreciation plan, recalculate asset values or open the asset
' record. Load restores the saved grid layout with the column set that DIUI shares and builds the
' action bar. RefreshUIPart reloads the list, narrowed to the ids given at construction.
' RouteCommand reads the checked rows or the current row and either acts, opens a dialog or sends
' a command on. Depreciation is calculated only in DialogClosed, once the DepreciateAsset dialog
' closes with OK, and any journal it builds is sent on with the JI command.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.UI.LA

Namespace FA
Public Class CDUI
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
        SecurityKey = GetType(velvatix.BO.FA.CD).ToString
        _LDG = velvatix.Helper.Context.velvatixContext.CurrentLDG
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            ' Each comma-separated piece is trimmed, so "A01, A02" gives A01 and A02, while "A01,"
            ' also keeps an empty code.
            _assetIds = args.ID.Split(","c).Select(Function(code) code.Trim).ToList
        End If
    End Sub

#Region "OVERRIDE"
    Public Overrides Function GetIdValue() As Object
        Return "CalculateDepreciation"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Calculate Depreciation")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("CalculateDepn")
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' Names the saved grid layout that Load reads.
            Return "CalculateDepreciation"
        End Get
    End Property
#End Region
#Region "UI"
    Private Sub CDUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        '--Laod the grid layout info from 3 levels, ensure user will seem the same layout from last time
        Try
            ' The stored layout is tried first; if it or the decoration throws, the layout is
            ' rebuilt from scratch with global properties, arranged columns, localized headers and
            ' decoration.
            Me.GridEX1.LoadLayout(Me.IsolatedFileName)
            Me.GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
        Catch ex As Exception
            Try
                Me.GridEX1.SetGridGlobalProperties()
                Me.GridEX1.ArrangeMyColumnsWithLayout(DIUI.GridExCol_DI)
                Localize(Me.GridEX1)
                Me.GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
            Catch ex2 As Exception
                ' A failed rebuild is only logged, so the screen still opens.
                TextLogger.Log(ex2)
            End Try
        End Try

        '--Set CurrentCell to a valid cell to avoid exception thrown out in DIUI
        '--when user click on the UISheetDgv and then click on UIViewNavigationBar
        Me.GridEX1.SetFirstCurrentCell

        ' The query button is hidden because the list comes only from RefreshUIPart.
        Me._specButtons.btnQuery.Visible = False
        LoadcmdButtons()
    End Sub
    Private Sub LoadcmdButtons()
        Try
            ' The "|" entries sit between command names; each other name is a case in
            ' RouteCommand.
            Me.ActionBar1.Cmds = New String() {"CalculateDepn", "PreviewDepnPlan", "|", "UpdateValue", "|", "AR"}
            Me.ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
    End Sub
#End Region
#Region "CONTROLLER"
    Public Overrides Sub RefreshUIPart()
        ' Once the ledger is "H" it is kept; any other value follows the context's current ledger
        ' on every refresh.
        If Not Me._LDG.Equals("H") Then Me._LDG = velvatix.Helper.Context.velvatixContext.CurrentLDG

        '--Re-load the BO data into _List
        ARInfoList.InvalidateCache()
        ' Ledger "A" lists the asset records; any other ledger lists the assets of that budget
        ' ledger by its code. The asset-record cache is cleared in both cases, the budget-ledger
        ' cache only in the second.
        If Me._LDG.Equals("A") Then
            Me._List = ARInfoList.GetARInfoList(Me._assetIds)
        Else
            ABInfoList.InvalidateCache()
            Me._List = ABInfoList.GetABInfoListByLedgerCode(Me._LDG, Me._assetIds)
        End If

        '--Bind Namecard to what we have in _List now
        Me.BindBO()

        '--Set CurrentCell to avoid exception thrown out
        '--when user click on the UISheetDgv and then click on UIViewNavigationBar
        Me.GridEX1.SetFirstCurrentCell

        Me.UIReset()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the grid's current row, not the checked rows, and returns its code only when the bound
    ''' object is an IAssetInfo; otherwise it returns an empty string.
    ''' </summary>
    Private Function GetCurrentAssetCode() As String
        Dim code As String = String.Empty

        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            With Me.GridEX1.CurrentRow
                If TypeOf .DataRow() Is IAssetInfo Then
                    code = DirectCast(.DataRow(), IAssetInfo).Code
                End If
            End With
        End If

        Return code
    End Function

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.Arrow

        Try
            Select Case cmd
                Case "AR"
                    Dim AssetCode As String = Me.GetCurrentAssetCode
                    ' The code is sent as it is, empty when no asset row is current.
                    Me.SendCmd("ARUI", AssetCode)

                Case "PreviewDepnPlan"
                    Dim code As String = Me.GetCurrentAssetCode()
                    If Not String.IsNullOrEmpty(code) Then
                        ' The plan is built for the current row's asset and shown in a modal list
                        ' that is disposed when it closes.
                        Dim p As CDPlan = CDPlan.GetCDPlan(code)

                        Using aList As New ListSelector With {.IconID = "FACD",
                                                              .ListTitle = String.Format(SatResourceProxy.ResStr("Asset Depreciation Plan for {0}"), code),
                                                              .LayoutCode = "FACD_PLAN",
                                                              ._theList = p,
                                                              .GridExCol_Layout = SQUI.GridExCol_CDPlan,
                                                              ._refreshDelegate = AddressOf CDPlan.InvalidateAssetReference}
                            aList.ShowDialog()
                        End Using
                    Else
                        Me.SendMsg(SatResourceProxy.ResStr("Please select the asset you want to view its depn. plan"))
                    End If

                Case "UpdateValue"
                    '--Get all selected BOs from the grid
                    Dim assetCodeList As New List(Of String)

                    ' Only checked rows bound to ARInfo or ABInfo count; codes are wrapped in
                    ' single quotes, so A01 is passed as 'A01'.
                    For Each dr As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
                        If dr IsNot Nothing AndAlso DGVExtension.DataRow(dr) IsNot Nothing _
                            Then
                            If TypeOf DGVExtension.DataRow(dr) Is ARInfo Then
                                assetCodeList.Add(String.Format("'{0}'", DirectCast(DGVExtension.DataRow(dr), ARInfo).AssetCode))
                            ElseIf TypeOf DGVExtension.DataRow(dr) Is ABInfo Then
                                assetCodeList.Add(String.Format("'{0}'", DirectCast(DGVExtension.DataRow(dr), ABInfo).AssetCode))
                            End If
                        End If
                    Next dr

                    If assetCodeList.Count = 0 Then
                        Me.SendMsg(SatResourceProxy.ResStr("Please select asset(s) you want to recalculate value"))
                        Exit Select
                    End If

                    DI.UpdateAssetRecord(assetCodeList)
                    ' The count reported is the number of codes sent, and the list is then
                    ' reloaded so the new values show.
                    Me.SendMsg(SatResourceProxy.ResStr("Values of {0} assets is recalculated"), assetCodeList.Count)
                    Me.RefreshUIPart()

                Case "CalculateDepn"
                    '--Get all selected BOs from the grid
                    Dim assetCodeList As New List(Of String)

                    ' Unlike UpdateValue, the codes here are passed bare, without quotes.
                    For Each dr As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
                        If dr IsNot Nothing AndAlso DGVExtension.DataRow(dr) IsNot Nothing _
                            Then
                            If TypeOf DGVExtension.DataRow(dr) Is ARInfo Then
                                assetCodeList.Add(DirectCast(DGVExtension.DataRow(dr), ARInfo).AssetCode)
                            ElseIf TypeOf DGVExtension.DataRow(dr) Is ABInfo Then
                                assetCodeList.Add(DirectCast(DGVExtension.DataRow(dr), ABInfo).AssetCode)
                            End If
                        End If
                    Next dr

                    If assetCodeList.Count = 0 Then
                        Me.SendMsg(SatResourceProxy.ResStr("Please select asset(s) you want to calculate depreciation"))
                        Exit Select
                    End If

                    ' A fresh depreciation template goes to the dialog with the checked codes. The
                    ' handler is attached before ShowDialog, so DialogClosed does the calculation
                    ' when the dialog closes.
                    Dim cdp As velvatix.BO.FA.CD = velvatix.BO.FA.CD.GetCDTemplate()
                    Using frm As New DepreciateAsset(cdp, assetCodeList)
                        AddHandler frm.FormClosing, AddressOf Me.DialogClosed
                        frm.ShowDialog()
                    End Using

                Case Else
                    ' Any other command goes to the base screen.
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            ' An exception from any command is reported as a message instead of leaving this
            ' method, and the cursor is reset either way.
            Me.SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        ' Only a DepreciateAsset dialog is handled here; any other sender goes to the base class.
        If Sender Is Nothing Then Exit Sub

        Try

            If TypeOf Sender Is DepreciateAsset Then
                Dim dia As DepreciateAsset = DirectCast(Sender, DepreciateAsset)

                ' A DepreciateAsset dialog closed with any result but OK does nothing.
                If dia.DialogResult = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The log is flushed before and after the calculation, which brackets the
                    ' entries it writes.
                    TextLogger.Flush()

                    ' The assets are read back from the dialog's selection, not from the grid.
                    Dim assetIdList As List(Of String) = dia.GetSelectedAssets()

                    Dim cdProfile As velvatix.BO.FA.CD = dia._cdProfile

                    '--Get Ji ready to accept newly created ACLines
                    Dim newJI As JI = JI.NewSystemGeneratedJI("DPRCN")

                    Dim msg As String = String.Empty
                    ' The calculation adds lines to the new journal and reports problems through
                    ' msg. The error is shown, yet whatever lines were created are still handled
                    ' below.
                    cdProfile.CalculateDepn(assetIdList, newJI, msg)

                    If Not String.IsNullOrEmpty(msg) Then
                        ConfirmDialog.ShowError(msg)
                    End If

                    TextLogger.Flush()
                    Me.Cursor = Cursors.Arrow

                    ' An empty journal only gets a message; otherwise it is sent to JI, marked as
                    ' coming from depreciation. The list is not reloaded here.
                    If newJI.Count = 0 Then
                        Me.SendMsg(SatResourceProxy.ResStr("No transaction generated"))
                    Else
                        Me.SendCmd("JI", New JIWrapper With {._JI = newJI, ._Source = JISource.Calculate_Depreciation})
                    End If

                    Exit Sub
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
