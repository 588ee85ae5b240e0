' Shows EPR entries from BO.HR.EPRList in GridEX1 and lets the user approve, reset, post, delete
' and export them. RefreshUIPart picks the list source from _qd or the employee code and binds it.
' The load handler builds the grid layout, relabels the value columns from HRLAB and then applies
' field authorization. For approve, post, delete and multi-template export, RouteCommand only
' opens a dialog; the dialog's Name and attached data carry the request to DialogClosed, which
' does the work. After a change the list is refetched so the grid shows the stored state.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix
Imports velvatix.BO.CSLA
Imports velvatix.BO
Imports velvatix.BO.Tax
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Relies on the base sheet for _List, _qd, _emplCode, GridEX1, BindBO, SendMsg and the dialog
''' routing. This class adds the EPR-specific loading, column labels and commands.
''' </summary>
Public Class EPRQUI : Inherits UISheetDGV

    Public Overrides ReadOnly Property Image As ResourceHandle
        Get
            ' The image is looked up by the same "EPR" key that PartTitle uses for its resource
            ' text.
            Return velvatixRes.ResImg("EPR", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("EPR")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' An employee code takes precedence over _qd here, which is the reverse of the order
            ' RefreshUIPart uses to choose a data source. If the resource text is X and the code
            ' is E01, the result is "X:E01".
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            End If
            ' With neither filter set the sheet shows no extended description.
            Return String.Empty
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' The id is a constant, so every instance reports the same id whatever filter it was
        ' opened with.
        Return "EPRQUI"
    End Function

    ''' <summary>
    ''' Builds the grid in two tiers. A stored layout is loaded first, and if that or the decoration
    ''' fails, the columns are rebuilt from GridExCol_EPRQ. The remaining steps run whichever tier
    ''' succeeded.
    ''' </summary>
    Private Sub EPRQUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            LoadLayout()
            ' Decoration runs after the layout load so the column definitions are applied on top
            ' of the restored widths and order.
            DecorateMeWithLayout(Me.GridEX1, GridExCol_EPRQ)

        Catch ex As Exception
            ' Fallback path: starts from global grid settings, arranges the columns from the
            ' static definitions, localizes the headers and then decorates. A failure here is only
            ' logged, so the form still opens with whatever grid state was reached.
            Try
                SetGridGlobalProperties(Me.GridEX1)
                ArrangeMyColumnsWithLayout(Me.GridEX1, GridExCol_EPRQ)

                Localization.Localize(Me.GridEX1)

                DecorateMeWithLayout(Me.GridEX1, GridExCol_EPRQ)

            Catch ex1 As Exception
                Helper.TextLogger.Log(ex1)
            End Try
        End Try

        ' Gives the grid a current cell, which GetCurrentEPR depends on when no rows are checked.
        SetFirstCurrentCell(Me.GridEX1)

        ' Queries come from _qd or the employee code set by the caller, so the query button is
        ' hidden on this sheet.
        Me._specButtons.btnQuery.Visible = False
        ' Labels run after the layout steps so a restored layout cannot overwrite the configured
        ' headers.
        DecorateColLabel()

        ' Authorization runs last, so its changes are applied after the label step has made
        ' columns visible.
        UIFieldAuthorizator.Apply(Me.GridEX1)
    End Sub


    ''' <summary>
    ''' Replaces _List with a fresh fetch, rebinds it and resets the UI. Every mutating command
    ''' calls it so the grid reflects stored state.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        ' _qd wins over _emplCode when both are set.
        If _qd IsNot Nothing Then
            Me._List = BO.HR.EPRList.GetByQD(_qd)

        ElseIf Not String.IsNullOrEmpty(_emplCode) Then
            Me._List = BO.HR.EPRList.GetByEmpl(_emplCode)
        Else
            ' With no filter at all, a new list is bound instead of a fetch.
            Me._List = BO.HR.EPRList.NewEPRList
        End If

        Me.BindBO()
        ' The current cell is set again because rebinding replaces the rows.
        SetFirstCurrentCell(Me.GridEX1)
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the configured labels once and, for each non-empty EprValueNN label, names and shows
    ''' the matching SValueNN column. The paired ValueNN column gets the same label prefixed with
    ''' "_:". For example, a label "Bonus" in EprValue01 gives SValue01 the header "Bonus" and makes
    ''' it visible, while Value01 becomes "_:Bonus" and keeps its visibility. Empty labels leave
    ''' both columns as the layout set them.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            ' One label record covers every column, so it is fetched once per call rather than per
            ' column.
            Dim _labelInfo As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL

            If Not String.IsNullOrEmpty(_labelInfo.EprValue01) Then
                Me.GridEX1.Columns("SValue01").HeaderText = _labelInfo.EprValue01
                Me.GridEX1.Columns("SValue01").Visible = True
                Me.GridEX1.Columns("Value01").HeaderText = "_:" & _labelInfo.EprValue01
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue02) Then
                Me.GridEX1.Columns("SValue02").HeaderText = _labelInfo.EprValue02
                Me.GridEX1.Columns("SValue02").Visible = True
                Me.GridEX1.Columns("Value02").HeaderText = "_:" & _labelInfo.EprValue02
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue03) Then
                Me.GridEX1.Columns("SValue03").HeaderText = _labelInfo.EprValue03
                Me.GridEX1.Columns("SValue03").Visible = True
                Me.GridEX1.Columns("Value03").HeaderText = "_:" & _labelInfo.EprValue03
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue04) Then
                Me.GridEX1.Columns("SValue04").HeaderText = _labelInfo.EprValue04
                Me.GridEX1.Columns("SValue04").Visible = True
                Me.GridEX1.Columns("Value04").HeaderText = "_:" & _labelInfo.EprValue04
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue05) Then
                Me.GridEX1.Columns("SValue05").HeaderText = _labelInfo.EprValue05
                Me.GridEX1.Columns("SValue05").Visible = True
                Me.GridEX1.Columns("Value05").HeaderText = "_:" & _labelInfo.EprValue05
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue06) Then
                Me.GridEX1.Columns("SValue06").HeaderText = _labelInfo.EprValue06
                Me.GridEX1.Columns("SValue06").Visible = True
                Me.GridEX1.Columns("Value06").HeaderText = "_:" & _labelInfo.EprValue06
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue07) Then
                Me.GridEX1.Columns("SValue07").HeaderText = _labelInfo.EprValue07
                Me.GridEX1.Columns("SValue07").Visible = True
                Me.GridEX1.Columns("Value07").HeaderText = "_:" & _labelInfo.EprValue07
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue08) Then
                Me.GridEX1.Columns("SValue08").HeaderText = _labelInfo.EprValue08
                Me.GridEX1.Columns("SValue08").Visible = True
                Me.GridEX1.Columns("Value08").HeaderText = "_:" & _labelInfo.EprValue08
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue09) Then
                Me.GridEX1.Columns("SValue09").HeaderText = _labelInfo.EprValue09
                Me.GridEX1.Columns("SValue09").Visible = True
                Me.GridEX1.Columns("Value09").HeaderText = "_:" & _labelInfo.EprValue09
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue10) Then
                Me.GridEX1.Columns("SValue10").HeaderText = _labelInfo.EprValue10
                Me.GridEX1.Columns("SValue10").Visible = True
                Me.GridEX1.Columns("Value10").HeaderText = "_:" & _labelInfo.EprValue10
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue11) Then
                Me.GridEX1.Columns("SValue11").HeaderText = _labelInfo.EprValue11
                Me.GridEX1.Columns("SValue11").Visible = True
                Me.GridEX1.Columns("Value11").HeaderText = "_:" & _labelInfo.EprValue11
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue12) Then
                Me.GridEX1.Columns("SValue12").HeaderText = _labelInfo.EprValue12
                Me.GridEX1.Columns("SValue12").Visible = True
                Me.GridEX1.Columns("Value12").HeaderText = "_:" & _labelInfo.EprValue12
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue13) Then
                Me.GridEX1.Columns("SValue13").HeaderText = _labelInfo.EprValue13
                Me.GridEX1.Columns("SValue13").Visible = True
                Me.GridEX1.Columns("Value13").HeaderText = "_:" & _labelInfo.EprValue13
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue14) Then
                Me.GridEX1.Columns("SValue14").HeaderText = _labelInfo.EprValue14
                Me.GridEX1.Columns("SValue14").Visible = True
                Me.GridEX1.Columns("Value14").HeaderText = "_:" & _labelInfo.EprValue14
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue15) Then
                Me.GridEX1.Columns("SValue15").HeaderText = _labelInfo.EprValue15
                Me.GridEX1.Columns("SValue15").Visible = True
                Me.GridEX1.Columns("Value15").HeaderText = "_:" & _labelInfo.EprValue15
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue16) Then
                Me.GridEX1.Columns("SValue16").HeaderText = _labelInfo.EprValue16
                Me.GridEX1.Columns("SValue16").Visible = True
                Me.GridEX1.Columns("Value16").HeaderText = "_:" & _labelInfo.EprValue16
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue17) Then
                Me.GridEX1.Columns("SValue17").HeaderText = _labelInfo.EprValue17
                Me.GridEX1.Columns("SValue17").Visible = True
                Me.GridEX1.Columns("Value17").HeaderText = "_:" & _labelInfo.EprValue17
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue18) Then
                Me.GridEX1.Columns("SValue18").HeaderText = _labelInfo.EprValue18
                Me.GridEX1.Columns("SValue18").Visible = True
                Me.GridEX1.Columns("Value18").HeaderText = "_:" & _labelInfo.EprValue18
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue19) Then
                Me.GridEX1.Columns("SValue19").HeaderText = _labelInfo.EprValue19
                Me.GridEX1.Columns("SValue19").Visible = True
                Me.GridEX1.Columns("Value19").HeaderText = "_:" & _labelInfo.EprValue19
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue20) Then
                Me.GridEX1.Columns("SValue20").HeaderText = _labelInfo.EprValue20
                Me.GridEX1.Columns("SValue20").Visible = True
                Me.GridEX1.Columns("Value20").HeaderText = "_:" & _labelInfo.EprValue20
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue21) Then
                Me.GridEX1.Columns("SValue21").HeaderText = _labelInfo.EprValue21
                Me.GridEX1.Columns("SValue21").Visible = True
                Me.GridEX1.Columns("Value21").HeaderText = "_:" & _labelInfo.EprValue21
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue22) Then
                Me.GridEX1.Columns("SValue22").HeaderText = _labelInfo.EprValue22
                Me.GridEX1.Columns("SValue22").Visible = True
                Me.GridEX1.Columns("Value22").HeaderText = "_:" & _labelInfo.EprValue22
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue23) Then
                Me.GridEX1.Columns("SValue23").HeaderText = _labelInfo.EprValue23
                Me.GridEX1.Columns("SValue23").Visible = True
                Me.GridEX1.Columns("Value23").HeaderText = "_:" & _labelInfo.EprValue23
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue24) Then
                Me.GridEX1.Columns("SValue24").HeaderText = _labelInfo.EprValue24
                Me.GridEX1.Columns("SValue24").Visible = True
                Me.GridEX1.Columns("Value24").HeaderText = "_:" & _labelInfo.EprValue24
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue25) Then
                Me.GridEX1.Columns("SValue25").HeaderText = _labelInfo.EprValue25
                Me.GridEX1.Columns("SValue25").Visible = True
                Me.GridEX1.Columns("Value25").HeaderText = "_:" & _labelInfo.EprValue25
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue26) Then
                Me.GridEX1.Columns("SValue26").HeaderText = _labelInfo.EprValue26
                Me.GridEX1.Columns("SValue26").Visible = True
                Me.GridEX1.Columns("Value26").HeaderText = "_:" & _labelInfo.EprValue26
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue27) Then
                Me.GridEX1.Columns("SValue27").HeaderText = _labelInfo.EprValue27
                Me.GridEX1.Columns("SValue27").Visible = True
                Me.GridEX1.Columns("Value27").HeaderText = "_:" & _labelInfo.EprValue27
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue28) Then
                Me.GridEX1.Columns("SValue28").HeaderText = _labelInfo.EprValue28
                Me.GridEX1.Columns("SValue28").Visible = True
                Me.GridEX1.Columns("Value28").HeaderText = "_:" & _labelInfo.EprValue28
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue29) Then
                Me.GridEX1.Columns("SValue29").HeaderText = _labelInfo.EprValue29
                Me.GridEX1.Columns("SValue29").Visible = True
                Me.GridEX1.Columns("Value29").HeaderText = "_:" & _labelInfo.EprValue29
            End If

            If Not String.IsNullOrEmpty(_labelInfo.EprValue30) Then
                Me.GridEX1.Columns("SValue30").HeaderText = _labelInfo.EprValue30
                Me.GridEX1.Columns("SValue30").Visible = True
                Me.GridEX1.Columns("Value30").HeaderText = "_:" & _labelInfo.EprValue30
            End If

            ' Date headers are only renamed; unlike the value columns, their visibility is not
            ' changed.
            If Not String.IsNullOrEmpty(_labelInfo.EprExtDate1) Then
                Me.GridEX1.Columns("ExtDate1").HeaderText = _labelInfo.EprExtDate1
            End If
            If Not String.IsNullOrEmpty(_labelInfo.EprExtDate2) Then
                Me.GridEX1.Columns("ExtDate2").HeaderText = _labelInfo.EprExtDate2
            End If
            If Not String.IsNullOrEmpty(_labelInfo.EprExtDate3) Then
                Me.GridEX1.Columns("ExtDate3").HeaderText = _labelInfo.EprExtDate3
            End If
            If Not String.IsNullOrEmpty(_labelInfo.EprExtDate4) Then
                Me.GridEX1.Columns("ExtDate4").HeaderText = _labelInfo.EprExtDate4
            End If
            If Not String.IsNullOrEmpty(_labelInfo.EprExtDate5) Then
                Me.GridEX1.Columns("ExtDate5").HeaderText = _labelInfo.EprExtDate5
            End If


        Catch ex As Exception
            ' One try covers all the steps, so an exception is logged and the headers after that
            ' point keep their earlier text.
            Helper.TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the object bound to the grid's current row. If there is none, a business-rule stop
    ''' is raised with a message. The trailing Return Nothing is reached only if that call returns
    ''' normally.
    ''' </summary>
    Private Function GetCurrentEPR() As BO.HR.EPR
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
            Return DataRow(Me.GridEX1.CurrentRow)
        End If

        ExceptionThower.BusinessRuleStop("Please select a Contract to work with")
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects the checked rows that are bound to an EPR object, skipping unbound or other-typed
    ''' rows. For example, three checked rows of which one is unbound give two entries. With nothing
    ''' checked, the current row is used, so callers get at least one entry or a business-rule stop.
    ''' </summary>
    Private Function GetSelectedEPREntries() As List(Of BO.HR.EPR)
        Dim _emplist As New List(Of BO.HR.EPR)

        For Each row As DataGridViewRow In GetCheckedRows(Me.GridEX1)
            If row IsNot Nothing AndAlso DataRow(row) IsNot Nothing AndAlso TypeOf (DataRow(row)) Is BO.HR.EPR Then
                _emplist.Add(CType(DataRow(row), BO.HR.EPR))
            End If
        Next
        If _emplist.Count = 0 Then
            _emplist.Add(GetCurrentEPR())
        End If

        Return _emplist
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)
        ' Only report definitions whose LayoutType is "EPR" are offered as templates.
        Dim _RDList As List(Of velvatix.BO.RDInfo) = (From _r As RDInfo In RDInfoList.GetRDInfoList Where _r.LayoutType = "EPR").ToList
        ' Zero definitions falls back to the "EPRQ" template code, and one definition is used
        ' directly without asking.
        If _RDList.Count = 0 Then
            FlexcelOuput_Asked(cmd, "EPRQ")
        ElseIf _RDList.Count = 1 Then
            FlexcelOuput_Asked(cmd, _RDList(0).Code)
        Else
            ' With two or more definitions the user picks one. The selector is named
            ' "FlexcelSelectTemplate" and carries cmd, and DialogClosed matches both to call
            ' FlexcelOuput_Asked with the chosen Code.
            ValueSelector.SelectValue(_RDList, Me, Helper.SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
    End Sub

    ''' <summary>
    ''' Produces output from the whole bound list, not just the checked rows, using the given
    ''' template code. "Report" hands the tables to the "DGUI" command with a parameter bag. "Excel"
    ''' builds a file and starts it. "Word" builds an RTF report and sends it through the download
    ''' gateway.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal _template As String)
        ' An empty code stops here with a message, and nothing is generated.
        If String.IsNullOrEmpty(_template) Then
            SendMsg(Helper.SatResourceProxy.ResStr("Timesheet template is not defined"))

        Else
            Me.Cursor = Cursors.WaitCursor
            ' The cast requires _List to be an EPRList, which is what RefreshUIPart binds.
            ' GetDataset turns it into the tables the reporters consume.
            Dim _list As List(Of DataTable) = CType(Me._List, velvatix.BO.HR.EPRList).GetDataset
            If cmd = "Report" Then
                SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = _template, .Data = _list})

            ElseIf cmd = "Excel" Then
                ' The reporter returns the path of the file it created, and that path is what gets
                ' opened.
                Dim _ty2reportxls As String = BO.FlexelReporter.CreateReport(_list, _template, Nothing)
                Process_Start(_ty2reportxls)
                ' The template code fills the {0} placeholders in the message.
                SendMsg(Helper.SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
            ElseIf cmd = "Word" Then
                Dim _ty2reportDoc As String = BO.RtfReporter.CreateReport(_list, _template, Nothing)
                DownloadGateway.Start(_ty2reportDoc, Me)
                SendMsg(Helper.SatResourceProxy.ResStr("Data has been report to the Excel file {0}.doc. Openning {0}.doc ..."), _template)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches toolbar commands. The dialog names set here ("Approve", "Post", "Delete",
    ''' "FlexcelSelectTemplate") must match the names DialogClosed checks, otherwise the dialog
    ''' result falls through to the base handler.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Dim emplcode As String
        Dim notes As String

        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                ' Only entries with an empty PostedBy are sent for approval. If none remain, no
                ' dialog opens and nothing happens.
                Case "Approve"
                    Dim _emplist As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    Dim _toProceed As List(Of BO.HR.EPR) = (From _r As BO.HR.EPR In _emplist Where String.IsNullOrEmpty(_r.PostedBy)).ToList

                    notes = String.Empty
                    If _toProceed.Count > 0 Then
                        Using dlg As New ApprovalDlg(Me)
                            dlg.Name = cmd
                            ' The notes box is pre-filled with a localized default that the user
                            ' can edit. The edited text is passed to Approve for each entry.
                            dlg.NotesTextBox.Text = Helper.SatResourceProxy.ResStr("Locking Salary Record")
                            ' The filtered entries ride on the dialog, and DialogClosed reads them
                            ' back with GetAttachedData.
                            dlg._attachedData = _toProceed

                            ' The FormClosing handler is what performs the approval. Closing
                            ' without OK leaves the entries unchanged.
                            AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                            dlg.ShowDialog()

                        End Using
                    End If

                ' Works on the current row only, ignoring any checked rows. After UnApprove the
                ' list revision is posted and the grid is refetched.
                Case "Reset"
                    Dim _emp As BO.HR.EPR = GetCurrentEPR()
                    _emp.UnApprove()
                    CType(Me._List, BO.HR.EPRList).PostRevision()
                    RefreshUIPart()

                ' Locked entries are dropped before confirming. If every selected entry is locked,
                ' only a message is shown.
                Case "Delete"
                    Dim _emplist As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    Dim _toDelete As List(Of BO.HR.EPR) = (From _r As BO.HR.EPR In _emplist Where Not _r.isLocked).ToList
                    If _toDelete.Count > 0 Then
                        ' The confirm dialog takes the command name "Delete" and the deletable
                        ' entries. DialogClosed deletes them only on OK.
                        ConfirmDialog.Confirm1(cmd, _toDelete, Me, Helper.SatResourceProxy.ResStr("Delete selected payroll entries?"))
                    Else
                        SendMsg(Helper.SatResourceProxy.ResStr("Cannot delete any entry from your selection"))
                    End If

                ' Same filtering and dialog flow as Approve, but with a "Posting Salary" note and
                ' the dialog name "Post".
                Case "Post"
                    Dim _emplist As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    Dim _toProceed As List(Of BO.HR.EPR) = (From _r As BO.HR.EPR In _emplist Where String.IsNullOrEmpty(_r.PostedBy)).ToList
                    emplcode = String.Empty

                    If _toProceed.Count > 0 Then
                        Using dlg As New ApprovalDlg(Me)
                            dlg.Name = cmd
                            dlg.NotesTextBox.Text = Helper.SatResourceProxy.ResStr("Posting Salary")
                            dlg._attachedData = _toProceed

                            AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                            dlg.ShowDialog()
                        End Using

                    End If

                    ' Revision posting and the refresh run after the dialog returns, whether or
                    ' not any entries qualified for posting.
                    CType(Me._List, BO.HR.EPRList).PostRevision()
                    RefreshUIPart()

                ' Only Report and Excel are routed to output here.
                Case "Report", "Excel"
                    FlexcelOuput(cmd)

                Case "cmnSaveLayout"
                    SaveLayout()

                Case "cmnResetLayout"
                    ResetLayout()

                ' Unknown commands go to the base sheet so shared commands keep working.
                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            ' An exception from any branch is shown to the user instead of propagating.
            SendMsg(ex)
        End Try

        ' The cursor is reset to the arrow after every command, including failed ones.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Chooses the layout storage key. When _qd is set and its DAG is "SYSTM", the key is "EPR_"
    ''' followed by QdId (for example "EPR_42"); otherwise the isolated per-sheet file name is used.
    ''' SaveLayout and ResetLayout use the same rule, so a saved layout is found again on load.
    ''' </summary>
    Private Sub LoadLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.LoadLayout(Me.GridEX1, [String].Concat("EPR_", _qd.QdId))
        Else
            DGVExtension.LoadLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rule as LoadLayout, so the saved layout is the one the next load restores.
    ''' </summary>
    Private Sub SaveLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.SaveLayout(Me.GridEX1, [String].Concat("EPR_", _qd.QdId))
        Else
            DGVExtension.SaveLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key rule as LoadLayout and SaveLayout, so the reset affects the layout the
    ''' next load would restore.
    ''' </summary>
    Private Sub ResetLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            DGVExtension.ResetLayout(Me.GridEX1, [String].Concat("EPR_", _qd.QdId))
        Else
            DGVExtension.ResetLayout(Me.GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' Completes the work that RouteCommand and FlexcelOuput started, dispatching on the sender's
    ''' type and then its Name. Unmatched dialogs are passed to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Dim emplcode As String
        Dim msgbox As String
        Dim notes As String

        ' With no sender there is no dialog to read, so nothing happens.
        If Sender Is Nothing Then
            Return
        End If

        Try
            If TypeOf Sender Is ValueSelector Then
                Dim msgbox1 As ValueSelector = CType(Sender, ValueSelector)
                Dim result As DialogResult = msgbox1.DialogResult
                ' Only an OK result is acted on. Any other result from a ValueSelector ends
                ' without calling the base handler.
                Select Case result
                    Case DialogResult.OK
                        If msgbox1.Name = "FlexcelSelectTemplate" Then
                            Dim _Template As String = msgbox1.Code
                            ' The command travels as the selector's attached data, so the template
                            ' choice resumes the original Report or Excel request.
                            Dim _cmd As String = msgbox1.GetAttachedDataAsString
                            FlexcelOuput_Asked(_cmd, _Template)
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                        ' Returns here so that only one handler acts on the selector.
                        Return
                End Select

            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim msgbox1 As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' Delete runs only on OK. In both cases the cursor is reset and the method returns
                ' without calling the base handler.
                If msgbox1.Name = "Delete" Then
                    If msgbox1.DialogResult = DialogResult.OK Then
                        ' The attached list is held as Object, so the loop and the JrnalNo and
                        ' JrnalLine accesses are late-bound.
                        Dim _list As Object = msgbox1.GetAttachedData()
                        Me.Cursor = Cursors.WaitCursor
                        For Each _line As Object In _list
                            ' Each entry is deleted by its journal number and line and then logged
                            ' with the "Delete" action. An exception stops the loop, and the
                            ' entries already deleted stay deleted.
                            BO.HR.EPR.DeleteEPR(_line.JrnalNo, _line.JrnalLine)
                            BO.ALOG.Log(_line, "Delete", "", Nothing)
                        Next
                        ' The count of attached entries fills {0} in the confirmation message.
                        Dim cnt As Object = _list.Count
                        SendMsg(Helper.SatResourceProxy.ResStr("'{0}' entries has been deleted"), cnt)
                        RefreshUIPart()
                    End If

                    Me.Cursor = Cursors.Arrow
                    Return

                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim msgbox1 As ApprovalDlg = CType(Sender, ApprovalDlg)
                ' Approve and Post both run only on OK, each using the note text from the dialog.
                If msgbox1.Name = "Approve" Then
                    If msgbox1.DialogResult = DialogResult.OK Then
                        Dim _list As List(Of BO.HR.EPR) = CType(msgbox1.GetAttachedData(), List(Of BO.HR.EPR))
                        msgbox = String.Empty

                        Me.Cursor = Cursors.WaitCursor
                        For Each _line As BO.HR.EPR In _list
                            ' Each entry has its own try, so one failing entry does not stop the
                            ' rest. For example, with two entries where the second fails, the
                            ' message holds one "approved" line and one "Cannot process" line with
                            ' the error text.
                            Try
                                _line.Approve(msgbox1.NotesTextBox.Text)
                                msgbox = [String].Concat(msgbox, String.Format(velvatix.Helper.SatResourceProxy.ResStr("Payroll entry {0}-{1} has been approved.{2}"), _line.JrnalNo, _line.JrnalLine, Environment.NewLine))
                            Catch ex As Exception
                                msgbox = [String].Concat(msgbox, [String].Format(velvatix.Helper.SatResourceProxy.ResStr("Cannot process payroll entry {0}-{1}: {2}.{3}"), _line.JrnalNo, _line.JrnalLine, ex.Message, Environment.NewLine))
                            End Try
                        Next
                        ' The revision is posted once after the loop, not per entry, and then the
                        ' grid is refetched before the summary is shown.
                        CType(Me._List, BO.HR.EPRList).PostRevision()
                        RefreshUIPart()

                        Me.Cursor = Cursors.Arrow
                        SendMsg(msgbox)
                    End If

                ElseIf msgbox1.Name = "Post" Then
                    If msgbox1.DialogResult = DialogResult.OK Then
                        Dim _list As List(Of BO.HR.EPR) = CType(msgbox1.GetAttachedData(), List(Of BO.HR.EPR))

                        Me.Cursor = Cursors.WaitCursor
                        ' Post has no per-entry try. An exception ends the loop, skips the
                        ' revision and refresh, and is reported by the outer catch.
                        For Each _line As BO.HR.EPR In _list
                            _line.Post(msgbox1.NotesTextBox.Text)
                        Next
                        CType(Me._List, BO.HR.EPRList).PostRevision()
                        RefreshUIPart()

                        Me.Cursor = Cursors.Arrow

                    End If

                Else
                    ' Other approval dialog names are handled by the base sheet.
                    MyBase.DialogClosed(Sender, e)
                End If

            Else
                ' Senders of any other type go straight to the base handler.
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' Exceptions are reported through SendMsg so the closing dialog does not raise them.
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Column definitions used by the fallback layout path and by DecorateMeWithLayout; the names
    ''' must match those used in DecorateColLabel. SBaseSalary and each SValueNN column use the
    ''' "#,###.00" format with a Sum aggregate, and SBaseSalary has a light yellow background. The
    ''' SValueNN columns start hidden until DecorateColLabel shows the labelled ones. The ValueNN
    ''' columns share the format with no aggregate and also start hidden. The analysis columns get
    ''' the short headers Y0 to Y9.
    ''' </summary>
    Private Shared GridExCol_EPRQ() As ListViewExtension.GridExCol = { _
        New ListViewExtension.GridExCol("JrnalNo", False) _
        , New ListViewExtension.GridExCol("EmplCode", False) _
        , New ListViewExtension.GridExCol("FirstName", False) _
        , New ListViewExtension.GridExCol("MidName", False) _
        , New ListViewExtension.GridExCol("LastName", False) _
        , New ListViewExtension.GridExCol("Treference", String.Empty, True) _
        , New ListViewExtension.GridExCol("Period", "Period", True) _
        , New ListViewExtension.GridExCol("TransDate", "Date", True) _
        , New ListViewExtension.GridExCol("Descriptn", String.Empty, True) _
        , New ListViewExtension.GridExCol("SBaseSalary", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._ColorBG = Color.LightYellow} _
        , New ListViewExtension.GridExCol("BaseSalary", String.Empty, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue01", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue02", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue03", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue04", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue05", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue06", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue07", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue08", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue09", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue10", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue11", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue12", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue13", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue14", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue15", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue16", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue17", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue18", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue19", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("SValue20", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value01", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value02", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value03", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value04", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value05", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value06", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value07", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value08", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value09", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value10", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value11", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value12", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value13", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value14", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value15", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value16", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value17", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value18", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value19", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("Value20", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True} _
        , New ListViewExtension.GridExCol("ConvCode", "CN", True) _
        , New ListViewExtension.GridExCol("AnalY0", "Y0", True) _
        , New ListViewExtension.GridExCol("AnalY1", "Y1", True) _
        , New ListViewExtension.GridExCol("AnalY2", "Y2", True) _
        , New ListViewExtension.GridExCol("AnalY3", "Y3", True) _
        , New ListViewExtension.GridExCol("AnalY4", "Y4", True) _
        , New ListViewExtension.GridExCol("AnalY5", "Y5", True) _
        , New ListViewExtension.GridExCol("AnalY6", "Y6", True) _
        , New ListViewExtension.GridExCol("AnalY7", "Y7", True) _
        , New ListViewExtension.GridExCol("AnalY8", "Y8", True) _
        , New ListViewExtension.GridExCol("AnalY9", "Y9", True) _
        , New ListViewExtension.GridExCol("PostedBy", False) _
        }
End Class
End Namespace
