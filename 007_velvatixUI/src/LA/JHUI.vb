' Shows the held journals in a grid and routes the sheet's commands on the selected row: open for
' editing, print or export, delete, and clearing another user's locks. Commands that need the
' user's input open a ValueSelector or ConfirmDialog named after the command string, with the row
' or journal attached. DialogClosed reads that name back to finish the work. Editing and deleting
' both take the journal's lock through LockMe first. RefreshUIPart reloads _List and rebinds the
' grid after any change that alters the list.
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms
Imports System
Imports velvatix.Helper
Imports velvatix.BO.LA
Imports velvatix.BO.PS
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.UI.LA


Namespace LA
Partial Public Class JHUI
    Inherits UISheetDGV

    ''' <summary>The columns of a held journal (JInfo): the amount summed.</summary>
    Private Shared ReadOnly GridExCol_JH As GridExCol() = {New GridExCol("JrnalNo", False),
                                                            New GridExCol("JrnalType", "JD", False),
                                                            New GridExCol("Treference", False),
                                                            New GridExCol("Period", False),
                                                            New GridExCol("Lines", False),
                                                            New GridExCol("Amount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
                                                            New GridExCol("EntryBy", False),
                                                            New GridExCol("EntryDate", False)}

    ''' <summary>The held journals; the sheet's commands come from the list.</summary>
    Public Sub New()
        InitializeComponent()
        ' RefreshUIPart fills this same field again after invalidating the list, so the
        ' constructor and a refresh load the data the same way.
        _List = velvatix.BO.LA.JInfoList.GetJInfoList
    End Sub

    ''' <summary>
    ''' A fixed key, so every instance of this sheet reports the same identity.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "JHUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("View Hold Journal")
        End Get
    End Property

    Private Sub JHUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The saved grid layout is tried first. If loading or decorating it throws, the grid is
        ' rebuilt from GridExCol_JH and decorated again, so a missing or unreadable saved layout
        ' still gives usable columns.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_JH)
        Catch ex As Exception
            DGVExtension.SetGridGlobalProperties(GridEX1)
            DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_JH)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_JH)
        End Try
        ' Runs after either path, so any filters the layout brought are dropped and a current cell
        ' is set before the user acts on a row.
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        _specButtons.btnQuery.Visible = True

    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The stage is reset before the list is reloaded and rebound.
        _uiStage = PartStages.None

        ' Invalidated first so the following GetJInfoList call does not hand back the list read
        ' earlier.
        velvatix.BO.LA.JInfoList.InvalidateCache()

        _List = velvatix.BO.LA.JInfoList.GetJInfoList
        BindBO()

    End Sub
    ''' <summary>
    ''' Uses the journal type's ReportDefinition as the template. If it is empty, the user picks
    ''' from the layouts of type "JL". That selector is named cmd and carries pJ, so DialogClosed
    ''' can call FlexcelOuput2 with the chosen ID.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal pJ As J)
        Dim lTmpl As String = pJ.JrnalTypeInfo.ReportDefinition
        Dim Rds As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("JL")
        If String.IsNullOrEmpty(lTmpl) Then

            ValueSelector.SelectValue(Rds, Me _
            , SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below") _
            , cmd, pJ)
        Else
            FlexcelOuput2(cmd, lTmpl, pJ)
        End If
    End Sub

    ''' <summary>
    ''' An empty template means the user made no choice, so only the cancel message is shown.
    ''' "Report" hands the data to the DGUI part. "Excel" and "Word" build a file and start its
    ''' download. Any other cmd produces no output and only resets the cursor.
    ''' </summary>
    Private Sub FlexcelOuput2(ByVal cmd As String, ByVal pTemplate As String, ByVal pJ As J)
        If String.IsNullOrEmpty(pTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Return
        End If
        If String.IsNullOrEmpty(pTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Return
        End If

        Dim Ds As List(Of System.Data.DataTable) = DataSetFactory.GetJQDataset(pJ)
        Dim fn As String
        If cmd = "Report" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = pTemplate, .Data = Ds})
        ElseIf cmd = "Excel" Then
            fn = FlexelReporter.CreateReport(Ds, pTemplate, Nothing)
            DownloadGateway.Start(fn, Me)

            ' The template name is passed as {0}, so the message shows it as the file name.
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), pTemplate)
        ElseIf cmd = "Word" Then
            fn = RtfReporter.CreateReport(Ds, pTemplate, Nothing)
            DownloadGateway.Start(fn, Me)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), pTemplate)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each handled case returns. Exit Select, used when no row is current, reaches the end without
    ''' doing anything. Any exception is shown as a message rather than raised.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ClearDown"
                    ' Lists the users who hold ledger locks. The chosen user is unlocked in
                    ' DialogClosed under the name "ClearDown".
                    Dim Us As List(Of SimpleInfo) = JInfoList.GetUsersWhoLockingLedger()
                    ValueSelector.SelectValue(Us, Me, SatResourceProxy.ResStr("Select user, whose transactions are still locked"), cmd)
                    Return
                Case "Refresh"
                    RefreshUIPart()
                    Return
                Case "Select", "Amend"
                    If GridEX1.CurrentRow Is Nothing Then Exit Select
                    If DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Select

                    Dim lJInfo As JInfo = DGVExtension.DataRow(GridEX1.CurrentRow)
                    Dim jt As JDInfo = Nothing
                    ' ContainsCode fills jt and returns False when the journal type is not in the
                    ' user's list, so the row cannot be opened.
                    If JDInfoList.ContainsCode(lJInfo.JrnalType, jt) = False Then
                        SendMsg(SatResourceProxy.ResStr("You may not have access to the journal type {0}"), lJInfo.JrnalType)
                        Return
                    End If

                    ' LockMe is False when another user holds lines, and the message then names
                    ' isLockedBy. On success the sheet closes before JEHold is sent with the
                    ' journal number.
                    If lJInfo.LockMe Then

                        If AUDInfo.GetAUDInfo.AudHoldJournal Then ALOG.Log("Held Journal", lJInfo.JrnalNo, lJInfo.Treference, "Open for Editing")
                        Me.Close()

                        SendCmd("JEHold", (lJInfo.JrnalNo))
                    Else
                        SendMsg(SatResourceProxy.ResStr("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing"), lJInfo.JrnalNo, lJInfo.isLockedBy)
                    End If
                    Return


                Case "Report", "Excel"
                    If GridEX1.CurrentRow Is Nothing Then Exit Select
                    If DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Select

                    Dim lJ As J
                    ' The full held journal is loaded using the current row's string form, because
                    ' the output needs J rather than the grid's JInfo.
                    lJ = velvatix.BO.LA.J.GetHoldJ(DGVExtension.DataRow(GridEX1.CurrentRow).ToString)
                    If AUDInfo.GetAUDInfo.AudHoldJournal Then ALOG.Log("Held Journal", lJ.JrnalNo, lJ.Treference, "Print")
                    FlexcelOuput(cmd, lJ)
                    Return

                Case "Clear", "Delete"
                    If GridEX1.CurrentRow Is Nothing Then Exit Select
                    If DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Select

                    ' The JInfo is attached to the confirmation, so DialogClosed can delete by its
                    ' JrnalNo.
                    Dim pJInfo As JInfo = DGVExtension.DataRow(GridEX1.CurrentRow)
                    ' The lock is taken before the confirmation. DialogClosed acts on the
                    ' confirmation named Clear or Delete.
                    If pJInfo.LockMe Then
                        ConfirmDialog.Confirm1(cmd, pJInfo, Me _
                        , String.Format(SatResourceProxy.ResStr("PromptDeleteHold"), pJInfo.JrnalNo))
                    Else
                        ' Unlike Select, a lock held by someone else stops here with a
                        ' business-rule exception, which the Catch below shows as a message.
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing"), pJInfo.JrnalNo, pJInfo.isLockedBy)
                    End If
                    Return

                Case Else
                    ' Commands this sheet does not handle go to the base sheet.
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Dialogs are told apart by their type and their Name, which is the command string
            ' they were opened with. Anything else goes to the base handler.
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim vsd As ValueSelector = Sender
                Select Case vsd.Name
                    Case "Report", "Print", "Excel", "Word"
                        If vsd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' ReturnID is the chosen layout. If it is empty, FlexcelOuput2 shows
                            ' the cancel message itself.
                            Dim rid As String = vsd.ReturnID
                            Dim pJ As J = vsd.GetAttachedData
                            FlexcelOuput2(vsd.Name, rid, pJ)

                        Else
                            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                        End If
                    Case "ClearDown"
                        If vsd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim sf As String = vsd.ReturnID
                            ' With an empty user code nothing is unlocked and the list is not
                            ' refreshed.
                            If String.IsNullOrEmpty(sf) Then Exit Select
                            JInfoList.UnlockTransForUser(sf)
                            SendMsg(SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), sf)
                            ' Refreshed so rows whose locks were cleared show their new state.
                            RefreshUIPart()

                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim cd As ConfirmDialog = Sender
                Select Case cd.Name
                    Case "Clear", "Delete"
                        If cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                            Dim prj As JInfo = cd.GetAttachedData
                            ' If the delete throws, the Catch reports it and the audit log and
                            ' success message are skipped.
                            J.DeleteHoldJournal(prj.JrnalNo)
                            If AUDInfo.GetAUDInfo.AudHoldJournal Then ALOG.Log("Held Journal", prj.JrnalNo, prj.Treference, "Delete")

                            SendMsg(String.Format(SatResourceProxy.ResStr("Result_DeletedHoldJournal"), prj.JrnalNo))
                        End If
                        ' The lock taken for the confirmation goes with either answer.
                        JInfoList.UnlockTransForUser(Context.velvatixContext.CurrentUserCode)

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' Reset after every outcome, including a caught exception.
        Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
