' Lists the HR events that a chosen posting profile has not yet posted, and lets the user preview,
' process or export them. The load handler picks the first profile code and restores the grid
' layout. RefreshUIPart then loads the events for that profile's event type, drops those whose
' LineNo is already keyed for the profile's processors, binds the rest and relabels the value
' columns. Query, Run and template choices open dialogs. DialogClosed resumes them by updating the
' shared _ephCode and refreshing, or by running every processor over the confirmed events and
' marking the ones each processor handled.
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports velvatix.BO
Imports velvatix.BO.TM
Imports System.Data.SqlClient
Imports velvatix.UI.JIT.CaseStudy
Imports Csla.Data
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports System.Drawing

Namespace HR
Partial Public Class EPHQUI
    Inherits UISheetDGV

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            ' The icon comes from the resource key "EPH", the same key the title text uses.
            Return velvatixRes.ResImg("EPH")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EPH")

        End Get
    End Property

    ''' <summary>
    ''' Adds the profile code to the title text, so code "P1" gives the "EPH" resource text followed
    ''' by ":P1"; an empty code yields an empty string.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If Not String.IsNullOrEmpty(_ephCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EPH"), _ephCode)
            End If
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' A fixed string, so every instance of this screen reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "EPHQUI"
    End Function

    ''' <summary>The posting profile whose pending events the screen lists.</summary>
    Private _ephCode As String = String.Empty

    ''' <summary>The event type the columns were last labelled for.</summary>
    Private oldType As String

    ''' <summary>
    ''' Lists the events that the first posting profile has yet to post; Query picks another.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on form load: sets up the action bar, takes the first profile code, then restores the
    ''' saved grid layout or falls back to a default column setup.
    ''' </summary>
    Private Sub EEVQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call DecorateActionBar()

            ' The profile list is fetched twice here; with no profiles _ephCode stays empty, and
            ' RefreshUIPart will look up that empty code.
            If velvatix.BO.HR.EPHInfoList.GetEPHInfoList.Count > 0 Then
                _ephCode = velvatix.BO.HR.EPHInfoList.GetEPHInfoList.Item(0).EphCode
            End If

            ' Restores the layout saved under IsolatedFileName, then applies the column set that
            ' EEVQUI defines for its own grid.
            DGVExtension.LoadLayout(Me.GridEX1, Me.IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, velvatix.UI.HR.EEVQUI.GridExCol_EEVQ)
        Catch ex As Exception
            ' If the saved layout could not be used, the grid is rebuilt from global properties
            ' and the same column set, then localized; a failure here is only logged.
            Try
                DGVExtension.SetGridGlobalProperties(Me.GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, velvatix.UI.HR.EEVQUI.GridExCol_EEVQ)
                Dim ctrl As Control = GridEX1
                Localize(ctrl)
                ' Localize takes a Control, so the grid is passed through a Control variable and
                ' cast back afterwards.
                Me.GridEX1 = DirectCast(ctrl, DataGridView)
                DGVExtension.DecorateMeWithLayout(GridEX1, velvatix.UI.HR.EEVQUI.GridExCol_EEVQ)
            Catch exx As Exception
                TextLogger.Log(exx)
            End Try
        End Try
        ' These steps run whether or not the layout loaded, so the Query button is always shown.
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        CType(Me._specButtons.btnQuery, Control).Visible = True
    End Sub

    Private Sub DecorateActionBar()
        ' The order of this array sets the order of the buttons that MakeupMyButtons builds.
        Me.ActionBar1.Cmds = New String() {"Run", "Preview", "Seperator", "Document"}
        Me.ActionBar1.MakeupMyButtons()
    End Sub

    ''' <summary>
    ''' Relabels the EvValue, EvDate, EvDesc and NcEv columns from the event type definition, but
    ''' only when every row in _List has the same event type; with no rows or mixed types the
    ''' headers stay as they were.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            ' _List must already hold an EEVInfoList, which RefreshUIPart assigns just before
            ' calling this.
            Dim lst As velvatix.BO.HR.EEVInfoList = DirectCast(_List, velvatix.BO.HR.EEVInfoList)
            Dim lstTmp As List(Of String) = lst.Select(Function(t As EEVInfo)
                                                           Return t.EventType
                                                       End Function).Distinct.ToList
            If lstTmp.Count = 1 Then
                Dim evt As String = lstTmp(0)
                ' Caches the last labelled type, so rows of type X followed by another refresh of
                ' type X skip all the column work.
                If evt = oldType Then
                    Return
                Else
                    oldType = evt
                End If
                Dim evtInfo As EVTInfo = EVTInfoList.GetEVTInfo(evt)
                ' A column shows only when its name in the definition is non-empty; its header
                ' text is set to that name either way.
                GridEX1.Columns.Item("EvValue0").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue0)
                GridEX1.Columns.Item("EvValue0").HeaderText = evtInfo.NameEvValue0
                GridEX1.Columns.Item("EvValue1").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue1)
                GridEX1.Columns.Item("EvValue1").HeaderText = evtInfo.NameEvValue1
                GridEX1.Columns.Item("EvValue2").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue2)
                GridEX1.Columns.Item("EvValue2").HeaderText = evtInfo.NameEvValue2
                GridEX1.Columns.Item("EvValue3").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue3)
                GridEX1.Columns.Item("EvValue3").HeaderText = evtInfo.NameEvValue3
                GridEX1.Columns.Item("EvValue4").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue4)
                GridEX1.Columns.Item("EvValue4").HeaderText = evtInfo.NameEvValue4
                GridEX1.Columns.Item("EvValue5").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue5)
                GridEX1.Columns.Item("EvValue5").HeaderText = evtInfo.NameEvValue5
                GridEX1.Columns.Item("EvValue6").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue6)
                GridEX1.Columns.Item("EvValue6").HeaderText = evtInfo.NameEvValue6
                GridEX1.Columns.Item("EvValue7").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue7)
                GridEX1.Columns.Item("EvValue7").HeaderText = evtInfo.NameEvValue7
                GridEX1.Columns.Item("EvValue8").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue8)
                GridEX1.Columns.Item("EvValue8").HeaderText = evtInfo.NameEvValue8
                GridEX1.Columns.Item("EvValue9").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvValue9)
                GridEX1.Columns.Item("EvValue9").HeaderText = evtInfo.NameEvValue9
                GridEX1.Columns.Item("EvDate1").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDate1)
                GridEX1.Columns.Item("EvDate1").HeaderText = evtInfo.NameEvDate1
                GridEX1.Columns.Item("EvDesc1").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDesc1)
                GridEX1.Columns.Item("EvDesc1").HeaderText = evtInfo.NameEvDesc1
                GridEX1.Columns.Item("EvDate2").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDate2)
                GridEX1.Columns.Item("EvDate2").HeaderText = evtInfo.NameEvDate2
                GridEX1.Columns.Item("EvDesc2").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDesc2)
                GridEX1.Columns.Item("EvDesc2").HeaderText = evtInfo.NameEvDesc2
                GridEX1.Columns.Item("EvDate3").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDate3)
                GridEX1.Columns.Item("EvDate3").HeaderText = evtInfo.NameEvDate3
                GridEX1.Columns.Item("EvDesc3").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDesc3)
                GridEX1.Columns.Item("EvDesc3").HeaderText = evtInfo.NameEvDesc3
                GridEX1.Columns.Item("EvDate4").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDate4)
                GridEX1.Columns.Item("EvDate4").HeaderText = evtInfo.NameEvDate4
                GridEX1.Columns.Item("EvDesc4").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDesc4)
                GridEX1.Columns.Item("EvDesc4").HeaderText = evtInfo.NameEvDesc4
                GridEX1.Columns.Item("EvDate5").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDate5)
                GridEX1.Columns.Item("EvDate5").HeaderText = evtInfo.NameEvDate5
                GridEX1.Columns.Item("EvDesc5").Visible = Not String.IsNullOrEmpty(evtInfo.NameEvDesc5)
                GridEX1.Columns.Item("EvDesc5").HeaderText = evtInfo.NameEvDesc5

                ' Each NcEv column is hidden first and shown again, with a fresh header, only when
                ' the event type names an analysis for it.
                GridEX1.Columns.Item("NcEv0").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis0) Then
                    GridEX1.Columns.Item("NcEv0").Visible = True
                    GridEX1.Columns.Item("NcEv0").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis0)
                End If
                GridEX1.Columns.Item("NcEv1").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis1) Then
                    GridEX1.Columns.Item("NcEv1").Visible = True
                    GridEX1.Columns.Item("NcEv1").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis1)
                End If
                GridEX1.Columns.Item("NcEv2").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis2) Then
                    GridEX1.Columns.Item("NcEv2").Visible = True
                    GridEX1.Columns.Item("NcEv2").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis2)
                End If
                GridEX1.Columns.Item("NcEv3").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis3) Then
                    GridEX1.Columns.Item("NcEv3").Visible = True
                    GridEX1.Columns.Item("NcEv3").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis3)
                End If
                GridEX1.Columns.Item("NcEv4").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis4) Then
                    GridEX1.Columns.Item("NcEv4").Visible = True
                    GridEX1.Columns.Item("NcEv4").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis4)
                End If
                GridEX1.Columns.Item("NcEv5").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis5) Then
                    GridEX1.Columns.Item("NcEv5").Visible = True
                    GridEX1.Columns.Item("NcEv5").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis5)
                End If
                GridEX1.Columns.Item("NcEv6").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis6) Then
                    GridEX1.Columns.Item("NcEv6").Visible = True
                    GridEX1.Columns.Item("NcEv6").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis6)
                End If
                GridEX1.Columns.Item("NcEv7").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis7) Then
                    GridEX1.Columns.Item("NcEv7").Visible = True
                    GridEX1.Columns.Item("NcEv7").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis7)
                End If
                GridEX1.Columns.Item("NcEv8").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis8) Then
                    GridEX1.Columns.Item("NcEv8").Visible = True
                    GridEX1.Columns.Item("NcEv8").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis8)
                End If
                GridEX1.Columns.Item("NcEv9").Visible = False
                If Not String.IsNullOrEmpty(evtInfo.EvAnalysis9) Then
                    GridEX1.Columns.Item("NcEv9").Visible = True
                    GridEX1.Columns.Item("NcEv9").HeaderText = CATEGORYInfoList.GetDescription(evtInfo.EvAnalysis9)
                End If
            End If
        Catch ex As Exception
            ' Errors such as a missing column name are logged, and the remaining columns keep
            ' their previous state.
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the current profile code: builds the filter, removes events already
    ''' keyed, binds the result and relabels the columns.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        ' When the code equals this marker string, the Query selector opens instead of loading any
        ' data.
        If _ephCode = "_#EPH#_" Then
            RouteCommand("Query")
            Return
        End If
        ' The key is removed before Add so that a repeated refresh does not fail on a duplicate
        ' key; the dictionary is created on first use.
        If _dic IsNot Nothing Then
            If _dic.ContainsKey("Event_Type") Then
                _dic.Remove("Event_Type")
            End If
        Else
            _dic = New Dictionary(Of String, String)
        End If
        _dic.Add("Event_Type", EPHInfoList.GetEPHInfo(_ephCode).EventType)

        ' Each processor id is wrapped in single quotes, so processors A and B give "'A'" and
        ' "'B'" for the key lookup.
        Dim ephs As String() = (From eph In EPHInfoList.GetEventProcessors(_ephCode)
                                Select String.Format("'{0}'", eph.EphId)).ToArray

        Dim dicKey As Dictionary(Of String, Integer) = TMKInfoList.GetTMKKeys(ephs)
        Dim lst As New List(Of EEVInfo)()
        Dim eevi As velvatix.BO.HR.EEVInfoList = EEVInfoList.GetEEVInfoListByDic(_dic)
        For Each itm In eevi
            ' An event whose LineNo is present in the key dictionary is skipped; only events
            ' without a key are shown.
            If dicKey.ContainsKey(itm.LineNo) Then
            Else
                lst.Add(itm)
            End If
        Next
        ' _List is replaced before binding, and DecorateColLabel runs after the binding because it
        ' reads the new _List.
        _List = EEVInfoList.BuildList(lst)
        Me.BindBO()
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)
        UIReset()
        DecorateColLabel()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the data object of the current grid row. Without a bound current row it calls
    ''' BusinessRuleStop with a message, and it returns Nothing only if that call comes back.
    ''' </summary>
    Private Function GetCurrentEEVInfo() As EEVInfo
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(Me.GridEX1.CurrentRow)
        End If
        ExceptionThower.BusinessRuleStop("Please select a row to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects the checked rows that are bound to EEVInfo objects. When none are checked it falls
    ''' back to the current row, so Run acts on the highlighted row alone.
    ''' </summary>
    Private Function GetSelectedEEVEntries() As List(Of EEVInfo)
        Dim eevis As New List(Of EEVInfo)
        For Each drw As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If drw IsNot Nothing AndAlso DGVExtension.DataRow(drw) IsNot Nothing AndAlso TypeOf DGVExtension.DataRow(drw) Is EEVInfo Then
                eevis.Add(DirectCast(DGVExtension.DataRow(drw), EEVInfo))
            End If
        Next
        If eevis.Count = 0 Then
            eevis.Add(Me.GetCurrentEEVInfo)
        End If
        Return eevis
    End Function
    ''' <summary>
    ''' Picks the output template among layouts of type "EEV". With none the built-in "EEVQ" is
    ''' used, and with one its Code is used. With several, a selector named "FlexcelSelectTemplate"
    ''' opens with cmd attached, and DialogClosed finishes the job.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim lst As List(Of RDInfo) = (From rdi As RDInfo In RDInfoList.GetRDInfoList()
                                      Where rdi.LayoutType = "EEV").ToList()
        If lst.Count = 0 Then
            FlexcelOuput_Asked(cmd, "EEVQ")
            Return
        End If
        If lst.Count = 1 Then
            Dim _template As String = lst(0).Code
            FlexcelOuput_Asked(cmd, _template)
        Else
            UI.ValueSelector.SelectValue(lst, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd)
        End If
    End Sub

    ''' <summary>
    ''' Produces the output for cmd from the data set of the bound list, using _template.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        Me.Cursor = Cursors.WaitCursor
        ' An empty template stops here with a message and restores the cursor.
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Event template is not defined"))
            Me.Cursor = Cursors.Arrow
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Assumes RefreshUIPart has already put an EEVInfoList in _List.
        Dim lst As List(Of DataTable) = CType(Me._List, EEVInfoList).GetDataset()
        'Select the file template
        If cmd = "Print" OrElse cmd = "Report" Then
            ' Print and Report hand the data to the "DGUI" command, Excel opens the created file,
            ' and Word sends the file for download.
            SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = _template, .Data = lst})
        ElseIf cmd = "Excel" Then
            'Render the output 
            Dim outputFile As String = FlexelReporter.CreateReport(lst, _template)
            ' The message fills {0} with the template code, so template "T1" reports T1.xls.
            Process_Start(outputFile)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)

        ElseIf cmd = "Word" Then
            'Transformation 
            Dim sFile As String = RtfReporter.CreateReport(lst, _template)
            DownloadGateway.Start(sFile, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "IRouteCommand"

    ''' <summary>
    ''' Handles the screen's own commands. Cases that end with Exit Try skip the base handler, and
    ''' any other command falls through to MyBase.RouteCommand.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Query"
                    ' Only profiles whose EphSub is empty are offered. The choice comes back
                    ' through DialogClosed under the name "Query".
                    Dim lst As List(Of EPHInfo) = (From ephi As EPHInfo In EPHInfoList.GetEPHInfoList()
                                                   Where ephi.EphSub = String.Empty).ToList()
                    UI.ValueSelector.SelectValue(lst, Me, SatResourceProxy.ResStr("Select event processor"), cmd)
                    Exit Try
                Case "Preview"
                    ' Preview transforms the current event with the profile's processors, but the
                    ' Exit Try inside the loop means only the first processor's result is shown.
                    Dim evi As EEVInfo = Me.GetCurrentEEVInfo
                    Dim eph As List(Of EPHInfo) = EPHInfoList.GetEventProcessors(_ephCode)
                    For Each ite As EPHInfo In eph
                        Dim dt As DataTable = ite.Transform(evi)
                        Using frm As New PreviewList(dt, "EPHQ_PREVIEW", "")
                            frm.ShowDialog()
                        End Using
                        Exit Try
                    Next
                    Exit Try
                Case "Run"
                    ' The events are attached to the confirm dialog, and the actual processing
                    ' happens in DialogClosed when the dialog named "Run" returns OK.
                    Dim eevis As List(Of EEVInfo) = Me.GetSelectedEEVEntries
                    If eevis.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, eevis, Me, SatResourceProxy.ResStr("Process selected events ?"))
                    End If
                    Exit Try
                ' FlexcelOuput_Asked acts on "Report", "Print", "Excel" and "Word" only.
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                    Exit Try
            End Select
            MyBase.RouteCommand(cmd)
        Catch ex As Exception
            ' Any exception from a command, including the no-row stop, is shown as a message
            ' instead of being raised.
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "IDialogClose"

    ''' <summary>
    ''' Resumes the flows started by the selectors and the confirm dialog. Senders that are not
    ''' handled here are passed to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then
            Return
        End If
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)
                ' A ValueSelector that did not return OK falls through and is ignored; it is not
                ' passed to the base class.
                If vs.DialogResult = DialogResult.OK Then
                    If vs.Name = "FlexcelSelectTemplate" Then
                        ' The selector's Code is the chosen template, and its attached data is the
                        ' command saved by FlexcelOuput.
                        Dim _template As String = vs.Code
                        Dim cmd As String = vs.GetAttachedDataAsString()
                        Me.FlexcelOuput_Asked(cmd, _template)
                    ElseIf vs.Name = "Run" Then
                        ' This branch reads ReturnID rather than Code and ignores an empty result,
                        ' leaving the current profile in place.
                        Dim code As String = vs.ReturnID
                        If String.IsNullOrEmpty(code) Then
                            Return
                        End If
                        _ephCode = code
                        RefreshUIPart()
                    ElseIf vs.Name = "Query" Then
                        ' Switching the profile and refreshing reloads the list for the newly
                        ' chosen code.
                        _ephCode = vs.Code
                        RefreshUIPart()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            ElseIf (TypeOf Sender Is ConfirmDialog) Then
                Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)

                If cd.Name = "Run" Then
                    If cd.DialogResult = DialogResult.OK Then
                        Dim eevis As List(Of EEVInfo) = CType(cd.GetAttachedData(), List(Of EEVInfo))
                        'Handle the processing list
                        Dim sResult As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        ' Each processor of the profile runs over the whole selection in turn. For
                        ' events 10, 11 and 12, where 11 throws, done holds 10 and 12, and the
                        ' result text records the failure for 11.
                        For Each eph As EPHInfo In EPHInfoList.GetEventProcessors(_ephCode)
                            Dim done As New List(Of String)
                            For Each itm In eevis

                                Try
                                    eph.Process(itm)
                                    ' LineNo is added only after Process returns, so a failed
                                    ' event is never marked for that processor.
                                    done.Add(itm.LineNo)
                                    sResult &= String.Format(SatResourceProxy.ResStr("Processed events {0} of {1} .{2}"), itm.LineNo, itm.EmplCode, Environment.NewLine)
                                Catch ex As Exception
                                    sResult &= String.Format(SatResourceProxy.ResStr("Cannot process event entry {0}: {2}.{1}"), itm.LineNo, Environment.NewLine, ex.Message)
                                End Try
                            Next
                            ' Marking and commit happen once per processor, after all selected
                            ' events have gone through it; only the events it processed are marked.
                            velvatix.BO.TM.TMK.MarkKeysAsInterfaced(eph.EphId, done, eph.TargetObj.Leaf)
                            velvatix.BO.TM.TMK.CommitMarking(eph.EphId, eph.TargetObj.Leaf)

                        Next

                        ' The list is reloaded after the marking, and the whole result text is
                        ' shown in one message once all processors have run.
                        Me.RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                        Me.SendMsg(sResult)

                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
                Return
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors raised outside the per-event Try, such as from marking or committing, stop
            ' the remaining work and are shown as a message.
            Me.SendMsg(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
