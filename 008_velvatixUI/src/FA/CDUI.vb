' Lists the current ledger's assets in a checkable grid so the user can calculate depreciation,
' preview one asset's depreciation plan, recalculate asset values, or open the asset record. The
' grid reuses the column set defined in DIUI.GridExCol_DI. RefreshUIPart reloads the rows from
' ARInfoList when the ledger is "A" and from ABInfoList for any other ledger. Calculating
' depreciation takes two steps. RouteCommand opens a DepreciateAsset dialog with the checked
' codes, and DialogClosed, hooked to that dialog's FormClosing, runs the calculation and passes
' the resulting journal on once the user confirms with OK.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.FA

Namespace FA
Public Class CDUI
    Inherits velvatix.UI.UISheetDGV

#Region "Root"
    Public Overrides Function GetIdValue() As Object
        Return "CalculateDepreciation"
    End Function
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return ResStr("Calculate Depreciation")
        End Get
    End Property
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("CalculateDepn")
        End Get
    End Property
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "CalculateDepreciation"
        End Get
    End Property
    Private Sub CDUI_Load(sender As Object, e As EventArgs)

        Try
            ' The saved layout stored under IsolatedFileName is tried first; any exception from
            ' loading or decorating drops to the fallback below, which builds the columns from
            ' DIUI.GridExCol_DI instead.
            Me.GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
        Catch ex As Exception
            Try
                ' The fallback applies global grid settings, orders the columns from the shared
                ' definition, localizes the headers and then decorates. A failure here is only
                ' logged, so the sheet still opens with whatever grid state exists.
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(DIUI.GridExCol_DI)
                velvatix.UI.Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(DIUI.GridExCol_DI)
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
            ' Each name other than "|" has its own case in RouteCommand below.
            ActionBar1.Cmds = {"CalculateDepn","PreviewDepnPlan", "|", "UpdateValue", "|", "AR"}
            ActionBar1.MakeupMyButtons()

        Catch ex As Exception
            SendMsg(ex.Message)
        End Try

    End Sub

    Public Overrides Sub RefreshUIPart()
        ' _LDG is left alone when it is "H"; otherwise it follows the ledger currently chosen in
        ' the context, so a refresh picks up a ledger switch.
        If Not _LDG.Equals("H") Then _LDG = Context.velvatixContext.CurrentLDG
        ' The AR cache is cleared on every refresh and the AB cache only on the AB path, so
        ' whichever list is used is read fresh. _assetIds is passed through to either lookup.
        ARInfoList.InvalidateCache
        If _LDG.Equals("A") Then
            _List = ARInfoList.GetARInfoList(_assetIds)
        Else
            ABInfoList.InvalidateCache
            _List = ABInfoList.GetABInfoListByLedgerCode(_LDG, _assetIds)
        End If

        Me.BindBO()
        Me.GridEX1.SetFirstCurrentCell
        Me.UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Command"
    ''' <summary>
    ''' Returns the code of the grid's current row, or an empty string when there is no current row,
    ''' no bound object, or the bound object is not an IAssetInfo.
    ''' </summary>
    Private Function GetCurrentAssetCode() As String
        Dim _code As String = String.Empty
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso Me.GridEX1.CurrentRow.DataRow IsNot Nothing Then
            With Me.GridEX1.CurrentRow
                If TypeOf .datarow Is IAssetInfo Then
                    _code = CType(.datarow, IAssetInfo).Code
                End If

            End With
        End If
        Return _code

    End Function
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "AR"
                    ' The code may be empty here; it is sent to "ARUI" without a check.
                    Dim _code = GetCurrentAssetCode()
                    SendCmd("ARUI", _code)
                Case "PreviewDepnPlan"
                    Dim _code = GetCurrentAssetCode()
                    If Not String.IsNullOrEmpty(_code) Then
                        Dim _cdpla As BO.FA.CDPlan = BO.FA.CDPlan.GetCDPlan(_code)
                        ' The plan is shown in a modal selector laid out with
                        ' SQUI.GridExCol_CDPlan under layout code "FACD_PLAN". Using disposes the
                        ' selector once ShowDialog returns.
                        Using _CDPlanList As New ListSelector
                            _CDPlanList.IconID = "FACD"
                            _CDPlanList.ListTitle = String.Format(ResStr("Asset Depreciation Plan for {0}"), _code)
                            _CDPlanList.LayoutCode = "FACD_PLAN"
                            _CDPlanList._theList = _cdpla
                            _CDPlanList.GridExCol_Layout = SQUI.GridExCol_CDPlan
                            _CDPlanList._refreshDelegate = AddressOf BO.FA.CDPlan.InvalidateAssetReference
                            _CDPlanList.ShowDialog()
                        End Using
                    Else
                        SendMsg(ResStr("Please select the asset you want to view its depn. plan"))
                    End If
                Case "UpdateValue"
                    ' Checked rows bound to ARInfo or ABInfo contribute their AssetCode wrapped in
                    ' single quotes, so A01 becomes 'A01'; rows bound to any other type are
                    ' skipped. This quoted form goes to DI.UpdateAssetRecord, unlike the bare
                    ' codes collected in the CalculateDepn case.
                    Dim _codes As New List(Of String)
                    For Each _row As DataGridViewRow In GridEX1.GetCheckedRows
                        If _row IsNot Nothing AndAlso _row.DataRow IsNot Nothing Then
                            If TypeOf _row.DataRow Is BO.FA.ARInfo Then
                                Dim fa As BO.FA.ARInfo = _row.DataRow
                                _codes.Add(String.Format("'{0}'", fa.AssetCode))
                            ElseIf TypeOf _row.DataRow Is BO.FA.ABInfo Then
                                Dim fa As BO.FA.ABInfo = _row.DataRow
                                _codes.Add(String.Format("'{0}'", fa.AssetCode))
                            End If
                        End If
                    Next
                    If _codes.Count = 0 Then
                        SendMsg(ResStr("Please select asset(s) you want to recalculate value"))
                        ' Exit Sub skips the cursor reset at the end of the method, but the cursor
                        ' was already set to Arrow on entry.
                        Exit Sub
                    End If
                    BO.FA.DI.UpdateAssetRecord(_codes)
                    SendMsg(ResStr("Values of {0} assets is recalculated"), _codes.Count)
                    ' Reloads the grid so the recalculated values appear.
                    RefreshUIPart()
                Case "CalculateDepn"
                    Dim _codes As New List(Of String)
                    For Each _row As DataGridViewRow In GridEX1.GetCheckedRows
                        If _row IsNot Nothing AndAlso _row.DataRow IsNot Nothing Then
                            If TypeOf _row.DataRow Is BO.FA.ARInfo Then
                                Dim fa As BO.FA.ARInfo = _row.DataRow
                                _codes.Add(fa.AssetCode)
                            ElseIf TypeOf _row.DataRow Is BO.FA.ABInfo Then
                                Dim fa As BO.FA.ABInfo = _row.DataRow
                                _codes.Add(fa.AssetCode)
                            End If
                        End If
                    Next
                    If _codes.Count = 0 Then
                        SendMsg(ResStr("Please select asset(s) you want to calculate depreciation"))
                        Exit Sub
                    End If
                    ' The calculation profile starts from the CD template. DialogClosed later
                    ' reads both this profile and the selected codes back from the dialog.
                    Dim _cdprofile As BO.FA.CD = BO.FA.CD.GetCDTemplate
                    Using _DepnUI As New DepreciateAsset(_cdprofile, _codes)
                        ' The handler is attached before the modal ShowDialog so that closing this
                        ' dialog reaches DialogClosed, where the calculation actually runs.
                        AddHandler _DepnUI.FormClosing, AddressOf Me.DialogClosed
                        _DepnUI.ShowDialog()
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
    ''' Work happens only for a DepreciateAsset dialog closed with OK; any other DialogResult
    ''' returns with no action, and senders of other types go to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is DepreciateAsset Then
                Dim _DepUI As DepreciateAsset = Sender
                If DialogResult.OK = _DepUI.DialogResult Then
                    Me.Cursor = Cursors.WaitCursor
                    TextLogger.Flush
                    'User confirm to depreciate asset
                    Dim _codes = _DepUI.GetSelectedAssets
                    Dim _CD As BO.FA.CD = _DepUI._cdProfile
                    ' A new system-generated journal tagged "DPRCN" collects the entries.
                    ' CalculateDepn fills it and may set _excmsg.
                    Dim _JI As BO.LA.JI = BO.LA.JI.NewSystemGeneratedJI("DPRCN")
                    Dim _excmsg As String = String.Empty
                    _CD.CalculateDepn(_codes, _JI, _excmsg)
                    If Not String.IsNullOrEmpty(_excmsg) Then
                        ' An error message does not stop the flow: any entries already added to
                        ' the journal are still checked and passed on below.
                        ConfirmDialog.ShowError(_excmsg)
                    End If
                    TextLogger.Flush
                    Me.Cursor = Cursors.Arrow
                    ' An empty journal produces only a message; otherwise the journal goes to the
                    ' "JI" part, wrapped with Calculate_Depreciation as its source.
                    If _JI.Count = 0 Then
                        SendMsg(ResStr("No transaction generated"))
                    Else
                        SendCmd("JI", New LA.JIWrapper With {._JI = _JI, ._Source = LA.JISource.Calculate_Depreciation})
                    End If
                Else
                    'User not confirm
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            SendMsg(ex)
            Exit Sub
        End Try
    End Sub


#End Region

End Class
End Namespace
