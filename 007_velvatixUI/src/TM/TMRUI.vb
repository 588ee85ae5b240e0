' Lets a user view, create, copy, amend, delete and test a BO.TM.TMR record (titled "Transfer
' Ratio") inside a UI part whose command flow comes from its base class. The constructor loads the
' record named by the argument id. Load binds it and shows only the analysis fields T0 to T9 that
' are defined. CommitCommand either saves the record (in the DataAccept state) or runs a command.
' The NewBO, GetBO, DeleteBO, Copy and BOExists overrides all take their key from the trimmed code
' text box. Every path that replaces the record calls BindBO afterwards, so the controls follow
' the new object.
Imports velvatix.Helper

Namespace TM
Public Class TMRUI

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Transfer Ratio")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of _obj. Anything that assigns a new record here must then call BindBO, or the
    ''' binding source and link controls keep showing the old object.
    ''' </summary>
    Private Property _TMR() As BO.TM.TMR
        Get
            Return Me._obj
        End Get
        Set(ByVal value As BO.TM.TMR)
            Me._obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank record is assigned first so the form always has an object. If the lookup below
        ' throws, the error is only logged, and the user sees this blank record with no message.
        _TMR = BO.TM.TMR.BlankTMR()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _TMR = BO.TM.TMR.GetTMR(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub TMRUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call BindBO()
        Call UIReset()

        ' One variable receives the match for each of the ten codes. Its Description is read only
        ' in the branch where ContainsCode returned True.
        Dim oNDInfo As BO.LA.NDInfo = Nothing
        ' The same pattern repeats for T0 to T9. A code found in NDInfoList shows its text box,
        ' with the label set to that code's description; a missing code hides both. For example,
        ' with only T0 and T3 defined, only those two fields appear.
        If BO.LA.NDInfoList.ContainsCode("T0", oNDInfo) Then
            Me.AnalT0TextBox.Visible = True
            Me.AnalT0Label.Visible = True
            Me.AnalT0Label.Text = oNDInfo.Description
        Else
            Me.AnalT0TextBox.Visible = False
            Me.AnalT0Label.Visible = False

        End If
        If BO.LA.NDInfoList.ContainsCode("T1", oNDInfo) Then
            Me.AnalT1TextBox.Visible = True
            Me.AnalT1Label.Visible = True
            Me.AnalT1Label.Text = oNDInfo.Description
        Else
            Me.AnalT1TextBox.Visible = False
            Me.AnalT1Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T2", oNDInfo) Then
            Me.AnalT2TextBox.Visible = True
            Me.AnalT2Label.Visible = True
            Me.AnalT2Label.Text = oNDInfo.Description
        Else
            Me.AnalT2TextBox.Visible = False
            Me.AnalT2Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T3", oNDInfo) Then
            Me.AnalT3TextBox.Visible = True
            Me.AnalT3Label.Visible = True
            Me.AnalT3Label.Text = oNDInfo.Description
        Else
            Me.AnalT3TextBox.Visible = False
            Me.AnalT3Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T4", oNDInfo) Then
            Me.AnalT4TextBox.Visible = True
            Me.AnalT4Label.Visible = True
            Me.AnalT4Label.Text = oNDInfo.Description
        Else
            Me.AnalT4TextBox.Visible = False
            Me.AnalT4Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T5", oNDInfo) Then
            Me.AnalT5TextBox.Visible = True
            Me.AnalT5Label.Visible = True
            Me.AnalT5Label.Text = oNDInfo.Description
        Else
            Me.AnalT5TextBox.Visible = False
            Me.AnalT5Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T6", oNDInfo) Then
            Me.AnalT6TextBox.Visible = True
            Me.AnalT6Label.Visible = True
            Me.AnalT6Label.Text = oNDInfo.Description
        Else
            Me.AnalT6TextBox.Visible = False
            Me.AnalT6Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T7", oNDInfo) Then
            Me.AnalT7TextBox.Visible = True
            Me.AnalT7Label.Visible = True
            Me.AnalT7Label.Text = oNDInfo.Description
        Else
            Me.AnalT7TextBox.Visible = False
            Me.AnalT7Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T8", oNDInfo) Then
            Me.AnalT8TextBox.Visible = True
            Me.AnalT8Label.Visible = True
            Me.AnalT8Label.Text = oNDInfo.Description
        Else
            Me.AnalT8TextBox.Visible = False
            Me.AnalT8Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T9", oNDInfo) Then
            Me.AnalT9TextBox.Visible = True
            Me.AnalT9Label.Visible = True
            Me.AnalT9Label.Text = oNDInfo.Description
        Else
            Me.AnalT9TextBox.Visible = False
            Me.AnalT9Label.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The command name is read from WP.Tag. In DataAccept state, Complete runs only when SaveTMR
    ''' returns True, so a failed save leaves the part where it was.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim sCmd As Object = Me.WP.Tag
        If Me._state = UIGenPart.State.DataAccept Then
            If SaveTMR() = True Then
                Call Complete(CStr(sCmd))
            End If
        Else
            Call Execute(CStr(sCmd))
            ' These commands can change which TMR codes exist. Clearing the list cache makes the
            ' later ContainsCode lookups in BindBO and Test see the change.
            If sCmd = "Create" OrElse sCmd = "Delete" OrElse sCmd = "Copy" OrElse sCmd = "Amend" Then
                BO.TM.TMRInfoList.InvalidateCache()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only Test and Refresh are handled here; every other command goes to the base class. Any
    ''' exception is shown through SendMsg. The cursor is reset after the Try, so an error thrown
    ''' while the wait cursor is up does not leave it showing.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Test"
                    Dim oTMRInfo As BO.TM.TMRInfo = Nothing
                    ' Test needs the code to be present in TMRInfoList, not just typed in the
                    ' form. If it is missing, the user gets a message and Exit Select skips the
                    ' preview.
                    If BO.TM.TMRInfoList.ContainsCode(Me._TMR.TmrCode, oTMRInfo) = False Then
                        Me.SendMsg(SatResourceProxy.ResStr("For testing ,you need to select an ratio Line first"))
                        Exit Select
                    End If
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    Dim JI As BO.LA.JI = oTMRInfo.GetRatio()
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                    ' When GetRatio returns no rows, nothing is shown and no message is sent.
                    If JI.Count > 0 Then
                        ' The returned rows are shown with the GridExCol_TMR column layout. Using
                        ' disposes the selector once its dialog closes.
                        Using oLS As New ListSelector With {.IconID = "JEUI", _
                                                            .ListTitle = SatResourceProxy.ResStr("Generated Ledger Journal"), _
                                                            .LayoutCode = "TRM_PREVIEW", _
                                                            ._theList = JI, _
                                                            .GridExCol_Layout = TMRUI.GridExCol_TMR}
                            oLS.ShowDialog()
                        End Using

                    End If

                Case "Refresh"
                    ' All three TM caches are cleared before the refresh, so the reloaded part
                    ' reads fresh lists.
                    BO.TM.TMDInfoList.InvalidateCache()
                    BO.TM.TMLInfoList.InvalidateCache()
                    BO.TM.TMRInfoList.InvalidateCache()
                    MyBase.RefreshUIPart()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Checks the code typed in the key box, which can differ from the code held in _TMR.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return BO.TM.TMR.Exists(Me.TmrCodeKryptonTextBox.Text.Trim())
    End Function
    ''' <summary>
    ''' Clones the current record under the code in the key box, then rebinds and switches to amend.
    ''' On error the previous record stays in place.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim oTMR As BO.TM.TMR = Me._TMR.CloneTMR(Me.TmrCodeKryptonTextBox.Text.Trim())
            Me._TMR = oTMR
            Call BindBO()
            Call UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' bReturn is set before BindBO, so an error raised while binding is reported but the
            ' method still returns True.
            Me._TMR = BO.TM.TMR.NewTMR(Me.TmrCodeKryptonTextBox.Text.Trim())
            bReturn = True
            Call BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bReturn
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim bReturn As Boolean = False
        Try
            Me._TMR = BO.TM.TMR.GetTMR(Me.TmrCodeKryptonTextBox.Text.Trim())
            bReturn = True
            Call BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bReturn
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' Deletes by the typed code only; _TMR and the bound controls are left unchanged here.
            BO.TM.TMR.DeleteTMR(Me.TmrCodeKryptonTextBox.Text.Trim())
            bReturn = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bReturn
    End Function
    Private Function SaveTMR() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' ApplyEdit commits the pending edit before Save. Save returns an object, and that
            ' object replaces _TMR, so later edits and BindBO work on the saved instance.
            Me._TMR.ApplyEdit()
            Me._TMR = Me._TMR.Save()
            bReturn = True
            Call BindBO()
        Catch ex As Exception
            ' On failure the old record is kept and False goes back to CommitCommand, which then
            ' skips Complete.
            SendMsg(ex)
        End Try
        Return bReturn
    End Function

    Protected Overrides Sub BindBO()
        Me.TMRBindingSource.DataSource = Me._TMR
        Dim oTMRInfo As BO.TM.TMRInfo = Nothing
        ' A new blank record has no code, so its link sources are not touched. The same holds when
        ' the code is not yet in TMRInfoList; in both cases the link controls keep whatever source
        ' they had before.
        If String.IsNullOrEmpty(Me._TMR.TmrCode) = False Then  'for copy and amend ,we have the code there
            If BO.TM.TMRInfoList.ContainsCode(Me._TMR.TmrCode, oTMRInfo) = True Then
                ' Each field selected in the ratio's query becomes one code/description entry. For
                ' example, a query selecting two fields gives every link control below the same
                ' two-entry list, since they all share this one list instance.
                Dim oListSource As List(Of BO.SimpleInfo) = (From c As BO.SQLBuilder.Field In oTMRInfo.MyQD.Selected Select New BO.SimpleInfo With {._Code = c.MyCode, ._Description = c.Description}).ToList
                Me.TreeLink1.LinkSource = oListSource
                Me.TreeLink10.LinkSource = oListSource
                Me.TreeLink13.LinkSource = oListSource
                Me.TreeLink14.LinkSource = oListSource
                Me.TreeLink15.LinkSource = oListSource
                Me.TreeLink17.LinkSource = oListSource
                Me.TreeLink2.LinkSource = oListSource
                Me.TreeLink22.LinkSource = oListSource
                Me.TreeLink25.LinkSource = oListSource
                Me.TreeLink3.LinkSource = oListSource
                Me.TreeLink4.LinkSource = oListSource
                Me.TreeLink5.LinkSource = oListSource
                Me.TreeLink6.LinkSource = oListSource
                Me.TreeLink7.LinkSource = oListSource
                Me.TreeLink8.LinkSource = oListSource
                Me.TreeLink9.LinkSource = oListSource
                Me.lnkAccount.LinkSource = oListSource
                Me.lnkRatioFilter.LinkSource = oListSource
            End If
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.TmrCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Undoes pending changes on the record itself. The binding source still points to the same
        ' object.
        Me._TMR.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return BO.TM.TMRInfoList.GetMyReportDataset()
    End Function
    Protected Overrides Sub TransferIn()
        Try
            ' The dialog gets the key property name "TmrCode", a blank record and a prompt. Errors
            ' from building or showing it go to SendMsg.
            Dim oTIDL As New velvatix.UI.TIDL(Of BO.TM.TMR)("TmrCode", BO.TM.TMR.BlankTMR(), SatResourceProxy.ResStr("TransferInPrompt"))
            oTIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Column layout used by the Test preview. RatioValue uses the finance amount format and a Sum
    ''' aggregate, and TransDate uses the date format. AnalT0 to AnalT9 carry the codes T0 to T9,
    ''' the same codes that Load checks in NDInfoList.
    ''' </summary>
    Friend Shared GridExCol_TMR() As GridExCol = New GridExCol() _
        {New GridExCol("RatioValue", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("Treference", False), _
        New GridExCol("Period", False), _
        New GridExCol("TransDate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date(), False), _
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

End Class
End Namespace
