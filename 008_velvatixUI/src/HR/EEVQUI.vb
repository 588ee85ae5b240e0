' Shows a grid of employee event entries and carries out create, amend, delete, lock and export
' actions on them. RefreshUIPart fetches the list from the first available source (parameter
' dictionary, query definition, employee code, or an empty list), binds it, and then
' DecorateColLabel renames and shows the generic value, date and description columns when every
' row has the same event type. RouteCommand starts each action. Delete, lock and multi-template
' export open a dialog first, and DialogClosed does the actual work once that dialog closes, then
' refreshes the grid. Grid layouts are saved and loaded under one per-query key for system queries
' and under IsolatedFileName for everything else.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports Gizmox.WebGUI.Forms

Imports FlexCel.XlsAdapter
Imports FlexCel.Core


Namespace HR
''' <summary>
''' Grid screen for employee events, built on UISheetDGV, which supplies _List, _dic, _qd,
''' _emplCode, _theLayout and the command and dialog plumbing used here.
''' </summary>
Public Class EEVQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column specification used for the default layout. The ten EvValue columns share the
    ''' "#,###.##" number format. EvValue, EvDate and EvDesc start hidden; DecorateColLabel shows
    ''' them only when the current event type gives them a name.
    ''' </summary>
    Private Shared GridExCol_EEVQ As ListViewExtension.GridExCol() = {
        New ListViewExtension.GridExCol("LineNo", False),
        New ListViewExtension.GridExCol("EventType", False),
        New ListViewExtension.GridExCol("EmplCode", False),
        New ListViewExtension.GridExCol("EmplName", False),
        New ListViewExtension.GridExCol("EventDate", False),
        New ListViewExtension.GridExCol("Descriptn", False),
        New ListViewExtension.GridExCol("EvValue0", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue1", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue2", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue3", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue4", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue5", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue6", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue7", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue8", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvValue9", String.Empty, "#,###.##", AggregateFunction.None, False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDate1", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDate2", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDate3", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDate4", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDate5", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDesc1", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDesc2", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDesc3", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDesc4", False) With {._hide = True},
        New ListViewExtension.GridExCol("EvDesc5", False) With {._hide = True},
        New ListViewExtension.GridExCol("NcEv0", False),
        New ListViewExtension.GridExCol("NcEv1", False),
        New ListViewExtension.GridExCol("NcEv2", False),
        New ListViewExtension.GridExCol("NcEv3", False),
        New ListViewExtension.GridExCol("NcEv4", False),
        New ListViewExtension.GridExCol("NcEv5", False),
        New ListViewExtension.GridExCol("NcEv6", False),
        New ListViewExtension.GridExCol("NcEv7", False),
        New ListViewExtension.GridExCol("NcEv8", False),
        New ListViewExtension.GridExCol("NcEv9", False),
        New ListViewExtension.GridExCol("LockedBy", False),
        New ListViewExtension.GridExCol("Notes", False)}

    ''' <summary>
    ''' Event type whose labels were last applied to the columns. When a refresh returns the same
    ''' single type again, DecorateColLabel exits early instead of repeating all the column updates.
    ''' </summary>
    Private oldType As String

    Public Overrides ReadOnly Property Image() As Global.Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EEV", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EEVQ")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' An employee code takes precedence over the query description. With _emplCode = "E01"
            ' the result is the localized "EmplCode" label, a colon, then "E01".
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' The layout name taken from the parameter dictionary in RefreshUIPart also names the
            ' layout file, with "EEVQ" as the fallback.
            Return StrUtilities.Nz(_theLayout, "EEVQ")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' Fixed identity string, the same for every instance of this screen.
        Return "EEVQUI"
    End Function

    Private Sub EEVQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The saved layout is tried first. If loading or decorating it throws, the grid is rebuilt
        ' from GridExCol_EEVQ (global properties, column arrangement, localization) and decorated
        ' again. Errors from that rebuild are only logged, so the screen still opens.
        Try
            LoadLayout()
            Me.GridEX1.DecorateMeWithLayout(GridExCol_EEVQ)
        Catch ex As Exception
            Try
                Me.GridEX1.SetGridGlobalProperties()
                Me.GridEX1.ArrangeMyColumnsWithLayout(GridExCol_EEVQ)
                Me.GridEX1.Localize()
                Me.GridEX1.DecorateMeWithLayout(GridExCol_EEVQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try
        SetFirstCurrentCell(Me.GridEX1)
        ' The inherited query button is hidden on this screen.
        Me._specButtons.btnQuery.Visible = False
    End Sub
    ''' <summary>
    ''' Applies event-type labels only when the list holds exactly one distinct EventType. An empty
    ''' list gives zero labels and mixed types give two or more, and in both cases the columns keep
    ''' whatever state they had. For example, rows of types A, A, A reduce to ["A"], so type A's
    ''' definition drives the headers.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim lst As EEVInfoList = CType(Me._List, EEVInfoList)
            Dim labels As List(Of String) = (From t In lst Select t.EventType).Distinct.ToList
            If labels.Count = 1 Then
                Dim _lbl As String = labels(0)
                If _lbl = oldType Then Return
                oldType = _lbl
                ' Any exception raised while looking up or applying the type definition lands in
                ' the catch below and is logged, not shown to the user.
                Dim evtInfo As EVTInfo = EVTInfoList.GetEVTInfo(_lbl)

                ' Each value, date and description column is visible only when the event type
                ' gives it a name, and that name becomes its header. An empty name hides the
                ' column even if it was shown for an earlier type.
                Dim _vsb As Boolean
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue0)
                Me.GridEX1.Columns("EvValue0").Visible = _vsb
                Me.GridEX1.Columns("EvValue0").HeaderText = evtInfo.NameEvValue0
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue1)
                Me.GridEX1.Columns("EvValue1").Visible = _vsb
                Me.GridEX1.Columns("EvValue1").HeaderText = evtInfo.NameEvValue1
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue2)
                Me.GridEX1.Columns("EvValue2").Visible = _vsb
                Me.GridEX1.Columns("EvValue2").HeaderText = evtInfo.NameEvValue2
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue3)
                Me.GridEX1.Columns("EvValue3").Visible = _vsb
                Me.GridEX1.Columns("EvValue3").HeaderText = evtInfo.NameEvValue3
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue4)
                Me.GridEX1.Columns("EvValue4").Visible = _vsb
                Me.GridEX1.Columns("EvValue4").HeaderText = evtInfo.NameEvValue4
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue5)
                Me.GridEX1.Columns("EvValue5").Visible = _vsb
                Me.GridEX1.Columns("EvValue5").HeaderText = evtInfo.NameEvValue5
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue6)
                Me.GridEX1.Columns("EvValue6").Visible = _vsb
                Me.GridEX1.Columns("EvValue6").HeaderText = evtInfo.NameEvValue6
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue7)
                Me.GridEX1.Columns("EvValue7").Visible = _vsb
                Me.GridEX1.Columns("EvValue7").HeaderText = evtInfo.NameEvValue7
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue8)
                Me.GridEX1.Columns("EvValue8").Visible = _vsb
                Me.GridEX1.Columns("EvValue8").HeaderText = evtInfo.NameEvValue8
                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvValue9)
                Me.GridEX1.Columns("EvValue9").Visible = _vsb
                Me.GridEX1.Columns("EvValue9").HeaderText = evtInfo.NameEvValue9

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDate1)
                Me.GridEX1.Columns("EvDate1").Visible = _vsb
                Me.GridEX1.Columns("EvDate1").HeaderText = evtInfo.NameEvDate1

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDesc1)
                Me.GridEX1.Columns("EvDesc1").Visible = _vsb
                Me.GridEX1.Columns("EvDesc1").HeaderText = evtInfo.NameEvDesc1

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDate2)
                Me.GridEX1.Columns("EvDate2").Visible = _vsb
                Me.GridEX1.Columns("EvDate2").HeaderText = evtInfo.NameEvDate2

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDesc2)
                Me.GridEX1.Columns("EvDesc2").Visible = _vsb
                Me.GridEX1.Columns("EvDesc2").HeaderText = evtInfo.NameEvDesc2

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDate3)
                Me.GridEX1.Columns("EvDate3").Visible = _vsb
                Me.GridEX1.Columns("EvDate3").HeaderText = evtInfo.NameEvDate3

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDesc3)
                Me.GridEX1.Columns("EvDesc3").Visible = _vsb
                Me.GridEX1.Columns("EvDesc3").HeaderText = evtInfo.NameEvDesc3

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDate4)
                Me.GridEX1.Columns("EvDate4").Visible = _vsb
                Me.GridEX1.Columns("EvDate4").HeaderText = evtInfo.NameEvDate4

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDesc4)
                Me.GridEX1.Columns("EvDesc4").Visible = _vsb
                Me.GridEX1.Columns("EvDesc4").HeaderText = evtInfo.NameEvDesc4

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDate5)
                Me.GridEX1.Columns("EvDate5").Visible = _vsb
                Me.GridEX1.Columns("EvDate5").HeaderText = evtInfo.NameEvDate5

                _vsb = Not String.IsNullOrEmpty(evtInfo.NameEvDesc5)
                Me.GridEX1.Columns("EvDesc5").Visible = _vsb
                Me.GridEX1.Columns("EvDesc5").HeaderText = evtInfo.NameEvDesc5

                ' Analysis columns are only ever switched on, never off, and only if they are
                ' currently hidden. A column already visible, whether from the saved layout or an
                ' earlier type, keeps its existing header. New headers come from the category
                ' description of the analysis code.
                If Not Me.GridEX1.Columns("NcEv0").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis0) Then
                    Me.GridEX1.Columns("NcEv0").Visible = True
                    Me.GridEX1.Columns("NcEv0").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis0)
                End If
                If Not Me.GridEX1.Columns("NcEv1").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis1) Then
                    Me.GridEX1.Columns("NcEv1").Visible = True
                    Me.GridEX1.Columns("NcEv1").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis1)
                End If
                If Not Me.GridEX1.Columns("NcEv2").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis2) Then
                    Me.GridEX1.Columns("NcEv2").Visible = True
                    Me.GridEX1.Columns("NcEv2").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis2)
                End If
                If Not Me.GridEX1.Columns("NcEv3").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis3) Then
                    Me.GridEX1.Columns("NcEv3").Visible = True
                    Me.GridEX1.Columns("NcEv3").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis3)
                End If
                If Not Me.GridEX1.Columns("NcEv4").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis4) Then
                    Me.GridEX1.Columns("NcEv4").Visible = True
                    Me.GridEX1.Columns("NcEv4").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis4)
                End If
                If Not Me.GridEX1.Columns("NcEv5").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis5) Then
                    Me.GridEX1.Columns("NcEv5").Visible = True
                    Me.GridEX1.Columns("NcEv5").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis5)
                End If
                If Not Me.GridEX1.Columns("NcEv6").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis6) Then
                    Me.GridEX1.Columns("NcEv6").Visible = True
                    Me.GridEX1.Columns("NcEv6").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis6)
                End If
                If Not Me.GridEX1.Columns("NcEv7").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis7) Then
                    Me.GridEX1.Columns("NcEv7").Visible = True
                    Me.GridEX1.Columns("NcEv7").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis7)
                End If
                If Not Me.GridEX1.Columns("NcEv8").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis8) Then
                    Me.GridEX1.Columns("NcEv8").Visible = True
                    Me.GridEX1.Columns("NcEv8").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis8)
                End If
                If Not Me.GridEX1.Columns("NcEv9").Visible AndAlso Not String.IsNullOrEmpty(evtInfo.EvAnalysis9) Then
                    Me.GridEX1.Columns("NcEv9").Visible = True
                    Me.GridEX1.Columns("NcEv9").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis9)
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
       
    End Sub


    Public Overrides Sub RefreshUIPart()
        ' The cache is invalidated before fetching so that edits made through the dialogs show up
        ' in the refreshed list.
        Me.Cursor = Cursors.WaitCursor
        EEVInfoList.InvalidateCache()
        ' Source priority: dictionary, then query definition, then employee code, then an empty
        ' list. When both _dic and _qd are set, _qd is ignored here.
        If _dic IsNot Nothing Then
            _List = EEVInfoList.GetEEVInfoListByDic(_dic)
            If _dic.ContainsKey("layout") Then
                ' The "layout" entry changes _theLayout and therefore IsolatedFileName, which
                ' LoadLayout, SaveLayout and ResetLayout use when the query is not a system one.
                _theLayout = _dic("layout")
            End If
        ElseIf _qd IsNot Nothing Then
            _List = EEVInfoList.GetEEVInfoListByQD(_qd)
        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            _List = EEVInfoList.GetEEVInfoListByEmpl(_emplCode)
        Else
            _List = EEVInfoList.EmptyEEVInfoList
        End If

        ' Binding must happen before DecorateColLabel, which reads _List and the bound grid's
        ' columns.
        BindBO()
        SetFirstCurrentCell(Me.GridEX1)
        Me.UIReset()
        DecorateColLabel()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the bound EEVInfo of the current row. When there is no current row, or it has no
    ''' bound object, BusinessRuleStop is called with the message; the Nothing return is reached
    ''' only if that call returns.
    ''' </summary>
    Private Function GetCurrentEEVInfo() As BO.HR.EEVInfo
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(Me.GridEX1.CurrentRow), BO.HR.EEVInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Collects the bound EEVInfo objects of checked rows, skipping rows whose bound object is
    ''' missing or of another type. When nothing qualifies, the current row is used instead, so an
    ''' action on one row works without ticking any checkbox.
    ''' </summary>
    Private Function GetSelectedEEVEntries() As List(Of BO.HR.EEVInfo)
        Dim res As New List(Of BO.HR.EEVInfo)
        For Each row As DataGridViewRow In Me.GridEX1.GetCheckedRows()
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(row) Is BO.HR.EEVInfo Then
                res.Add(CType(DGVExtension.DataRow(row), BO.HR.EEVInfo))
            End If
        Next
        If res.Count = 0 Then res.Add(GetCurrentEEVInfo)
        Return res
    End Function
    Private Sub FlexcelOuput(ByVal cmd As String)
        ' Templates are the RDInfo entries whose LayoutType is "EEV". With none, the built-in
        ' "EEVQ" template is used. With exactly one, its Code is used directly. With several, a
        ' ValueSelector named "FlexcelSelectTemplate" is opened with cmd attached, and the user's
        ' pick returns through DialogClosed.
        Dim lsTemplates = (From inf In RDInfoList.GetRDInfoList Where inf.LayoutType = "EEV").ToList

        If lsTemplates.Count = 0 Then
            FlexcelOuput_Asked(cmd, "EEVQ")
        ElseIf lsTemplates.Count = 1 Then
            Dim _tmp As String = lsTemplates(0).Code
            FlexcelOuput_Asked(cmd, _tmp)
        Else
            ValueSelector.SelectValue(lsTemplates, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
    End Sub
    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Cursors.WaitCursor
        ' An empty template code stops the export with a message and restores the cursor.
        If String.IsNullOrEmpty(_template) Then
            Me.SendMsg(SatResourceProxy.ResStr("Event template is not defined"))
            Me.Cursor = Cursors.Arrow
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The export always covers the whole loaded list, not just the checked rows.
        Dim dsLst As List(Of DataTable) = DirectCast(_List, EEVInfoList).GetDataset

        Me.FlexcelOuput_WithData(dsLst, cmd, _template, Nothing)
        Me.Cursor = Cursors.Arrow
        Return
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Any exception from a command is caught below and passed to SendMsg, and the cursor is
        ' reset afterwards.
        Me.Cursor = Cursors.Arrow

        Try
            Select Case cmd
                Case "Create"
                    Dim ei As BO.HR.EEVInfo = Nothing
                    ' The current row is checked here rather than relying on GetCurrentEEVInfo, so
                    ' Create still works with no row selected; the new event is then simply not
                    ' tied to an employee.
                    If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
                        ei = GetCurrentEEVInfo()
                    End If

                    Dim _related As New Dictionary(Of String, String)
                    ' The new event is prefilled with the employee code of the current row, and
                    ' that code is also passed in the related data. The "window" and "mode" = "i"
                    ' entries are passed to the editor, and RefreshUICallBack reloads the grid
                    ' afterwards.
                    Dim evt As BO.HR.EEV = BO.HR.EEV.NewEEV(0)
                    If ei IsNot Nothing Then
                        evt.EmplCode = ei.EmplCode
                        _related.Add("EmplCode", ei.EmplCode)
                    End If
                    _related.Add("window", CInt(WindowParam.Current))
                    _related.Add("mode", "i")
                    Me.SendCmd(New velvatixCmdArgs("EEV", evt) With {._RelatedData = _related}, AddressOf RefreshUICallBack)
                Case "Amend"
                    ' Amend needs a current row. The full EEV is loaded by LineNo, and
                    ' CheckStatusBeforeEditing runs before the editor opens.
                    Dim evt As BO.HR.EEV = BO.HR.EEV.GetEEV(GetCurrentEEVInfo.LineNo)
                    evt.CheckStatusBeforeEditing()

                    Me.Dialog("EEV", evt, AddressOf RefreshUICallBack)
                Case "Delete"
                    Dim ls As List(Of BO.HR.EEVInfo) = GetSelectedEEVEntries()
                    ' Locked entries are filtered out, so only unlocked ones reach the
                    ' confirmation. The dialog is named after cmd ("Delete"), and DialogClosed
                    ' matches on that name to perform the deletion.
                    Dim confirmLst As List(Of BO.HR.EEVInfo) = (From t In ls Where Not t.isLocked Select t).ToList
                    If confirmLst.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, confirmLst, Me, SatResourceProxy.ResStr("Delete selected events?"))
                    Else
                        ' Reached when every selected entry is locked.
                        Me.SendMsg("Cannot delete any entry from your selection")
                    End If

                Case "Lock"
                    Dim lst As List(Of BO.HR.EEVInfo) = GetSelectedEEVEntries()
                    ' Only unlocked entries are offered for locking. When all selected entries are
                    ' already locked, no dialog opens and no message is shown.
                    Dim oLst As List(Of BO.HR.EEVInfo) = (From t In lst Where Not t.isLocked Select t).ToList
                    Dim msg As String = String.Empty
                    If oLst.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, oLst, Me, SatResourceProxy.ResStr("Lock selected events ?"))
                    End If
                Case "Report", "Excel"
                    ' "Report" and "Excel" share one path; cmd is passed through so the output
                    ' step knows which was requested.
                    Me.FlexcelOuput(cmd)

                Case "cmnSaveLayout"
                    SaveLayout()

                Case "cmnResetLayout"
                    ResetLayout()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#Region "Grid Layout"
    ''' <summary>
    ''' System queries (DAG "SYSTM") store their layout under "EEVQ_" plus the query id, giving each
    ''' shared query its own layout; all other cases use IsolatedFileName. SaveLayout and
    ''' ResetLayout apply the same key rule, so the three must stay in step.
    ''' </summary>
    Private Sub LoadLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            Me.GridEX1.LoadLayout("EEVQ_" & _qd.QdId)
        Else
            Me.GridEX1.LoadLayout(Me.IsolatedFileName)
        End If
    End Sub
    Private Sub SaveLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            Me.GridEX1.SaveLayout("EEVQ_" & _qd.QdId)
        Else
            Me.GridEX1.SaveLayout(Me.IsolatedFileName)
        End If
    End Sub
    Private Sub ResetLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            Me.GridEX1.ResetLayout("EEVQ_" & _qd.QdId)
        Else
            Me.GridEX1.ResetLayout(Me.IsolatedFileName)
        End If
    End Sub

#End Region
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Dispatches on the dialog that closed: the template selector, the Delete or Lock
        ' confirmation, or anything else, which goes to the base class.
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                ' Only an OK result is handled. A cancelled ValueSelector matches none of the
                ' branches, so neither the export nor the base handler runs.
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vs.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = vs.Code
                        ' The command ("Report" or "Excel") attached in FlexcelOuput comes back
                        ' here, and the export continues with the chosen template code.
                        Dim cmd As String = vs.GetAttachedDataAsString
                        Me.FlexcelOuput_Asked(cmd, _template)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cfDlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cfDlg.Name = "Delete" Then
                    If cfDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Deletes each confirmed entry by LineNo and writes an audit log entry for
                        ' it. If one deletion throws, the outer catch reports the error and skips
                        ' the refresh, while entries already deleted stay deleted.
                        Dim ls As List(Of BO.HR.EEVInfo) = CType(cfDlg.GetAttachedData(), List(Of BO.HR.EEVInfo))
                        Me.Cursor = Cursors.WaitCursor
                        For Each ei As BO.HR.EEVInfo In ls
                            BO.HR.EEV.DeleteEEV(CInt(ei.LineNo))
                            ALOG.Log(ei, "Delete", "", Nothing)
                        Next

                        Me.RefreshUIPart()
                        ' The reported count is the number of confirmed entries, for example "'3'
                        ' entries has been deleted" after deleting three.
                        Me.SendMsg(SatResourceProxy.ResStr("'{0}' entries has been deleted"), ls.Count)
                    End If
                    Me.Cursor = Cursors.Arrow

                ElseIf cfDlg.Name = "Lock" Then
                    If cfDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Each lock runs in its own try, so one failure does not stop the rest.
                        ' Outcomes are collected into one message shown after the refresh. For
                        ' example, three entries where the second fails give two "Locked events"
                        ' lines and one "Cannot lock" line carrying the exception text.
                        Dim ls As List(Of BO.HR.EEVInfo) = CType(cfDlg.GetAttachedData(), List(Of BO.HR.EEVInfo))
                        Dim msg As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        For Each ei As BO.HR.EEVInfo In ls
                            Try
                                ei.Lock()
                                msg &= String.Format(SatResourceProxy.ResStr("Locked events {0} of {1} .{2}"), ei.LineNo, ei.EmplCode, Environment.NewLine)
                            Catch ex As Exception
                                msg &= String.Format(SatResourceProxy.ResStr("Cannot lock event entry {0}: {2}.{1}"), ei.LineNo, Environment.NewLine, ex.Message)

                            End Try

                        Next
                        Me.Cursor = Cursors.Arrow
                        Me.RefreshUIPart()
                        Me.SendMsg(msg)
                    End If
                Else
                    ' ConfirmDialogs with any other name are left to the base class.
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub
End Class
End Namespace
