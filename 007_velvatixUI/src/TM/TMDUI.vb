' A form part that edits one transfer definition (TMD) record through TMDBindingSource and plugs
' into UIGenPart by overriding its hooks for new, fetch, copy, delete, save and cancel. The
' constructor picks the record, Load binds it and resets the UI, and the base class then calls
' these overrides as commands arrive. CommitCommand either saves the record in the DataAccept
' state or passes the command to Execute. After a Create or Copy it may ask whether to clear old
' TMK markers. The "Test" command shows source rows to pick from, and DialogClosed turns the
' picked keys into a JI that it previews.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.TM
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.LA
Imports Csla
Namespace TM
Public Class TMDUI
    Inherits velvatix.UI.UIGenPart
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Transfer Definition")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so every assignment replaces the object the base class
    ''' works on; the form only shows a new object after BindBO runs again.
    ''' </summary>
    Private Property _TMD() As TMD
        Get
            Return _obj
        End Get
        Set(ByVal value As TMD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starts blank so _TMD is never Nothing; if the fetch below throws, the error is only
        ' logged and the blank record stays.
        _TMD = TMD.BlankTMD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _TMD = TMD.GetTMD(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub TMDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
    End Sub

    ''' <summary>
    ''' The command name comes from WP.Tag. Complete runs only when SaveTMD returns True. For Create
    ''' or Copy, a ClearMarker confirmation is raised when TMK reports old markers for the code, and
    ''' its answer is handled in DialogClosed.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim Command As Object = Me.WP.Tag
        If Me._state = UIGenPart.State.DataAccept Then
            If Me.SaveTMD() Then Me.Complete(Command)
            If Command = "Create" OrElse Command = "Copy" Then
                If TMK.HasOldMarker(_TMD.TmdCode) Then
                    ConfirmDialog.Confirm1("ClearMarker", Nothing, Me, "The transfer profile has old data marked as interfaced. Clear all marker ?")
                End If
            End If
        Else
            ' Commands that add, remove or change definitions also invalidate the TMDInfoList
            ' cache, so later lookups reread it.
            Me.Execute(Command)
            If Command = "Create" OrElse Command = "Delete" OrElse Command = "Copy" OrElse Command = "Amend" Then
                TMDInfoList.InvalidateCache()
            End If
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                ' All three info list caches are dropped before RefreshUIPart, so the part reloads
                ' from fresh lists.
                Case "Refresh"
                    TMDInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMRInfoList.InvalidateCache()
                    Me.RefreshUIPart()
                ' Nothing is shown if the current code is not in the freshly invalidated
                ' TMDInfoList. tmdInfo rides along as _attachedData because DialogClosed needs its
                ' KeyCols and CreateJI.
                Case "Test"
                    TMRInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMDInfoList.InvalidateCache()
                    Dim tmdInfo As TMDInfo = Nothing
                    If TMDInfoList.ContainsCode(_TMD.TmdCode, tmdInfo) Then
                        Dim dt As DataTable = tmdInfo.GetMyInterfaceable(Nothing)
                        Dim pl As New PreviewList(dt, String.Concat("TMD_", tmdInfo.TmdCode), "Select Source Data")
                        pl._ShowSelector = True
                        Dim dlg As PreviewList = pl
                        dlg.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
                        dlg.Name = "SelectSource"
                        dlg._attachedData = tmdInfo
                        AddHandler dlg.FormClosing, AddressOf DialogClosed
                        dlg.ShowDialog()
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        ' Reached after every command, including after a caught exception, so the cursor is never
        ' left in a wait state.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same trimmed key text as the New, Get and Delete calls below, so " X1" and "X1"
    ''' refer to the same record.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return TMD.Exists(TmdCodeKryptonTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' Clones the current record under the code typed in the key box, then rebinds it and enters
    ''' amend mode. On an error _TMD is left as it was.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim tl As TMD = _TMD.CloneTMD(TmdCodeKryptonTextBox.Text.Trim)
            _TMD = tl
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the factory call did not throw. On an error the message goes to
    ''' SendMsg and the previous _TMD stays bound.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim li As Boolean = False
        Try
            _TMD = TMD.NewTMD(TmdCodeKryptonTextBox.Text.Trim)
            li = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return li
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim li As Boolean = False
        Try
            _TMD = TMD.GetTMD(TmdCodeKryptonTextBox.Text.Trim)
            li = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return li
    End Function
    ''' <summary>
    ''' Does not touch or rebind _TMD. The caller decides what the part shows after a delete.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim li As Boolean = False
        Try
            TMD.DeleteTMD(Me.TmdCodeKryptonTextBox.Text.Trim)
            li = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return li
    End Function

    ''' <summary>
    ''' ApplyEdit commits pending bound edits before Save. Save's result replaces _TMD and is
    ''' rebound, so the binding source does not keep pointing at the pre-save object.
    ''' </summary>
    Private Function SaveTMD() As Boolean
        Dim li As Boolean = False
        Try
            Me._TMD.ApplyEdit()
            Me._TMD = Me._TMD.Save()
            li = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return li
    End Function

    ''' <summary>
    ''' The key column lookup is filled from the fields selected in the record's query definition.
    ''' When MyQD is Nothing, LinkSource keeps whatever list it had before.
    ''' </summary>
    Protected Overrides Sub BindBO()
        Me.TMDBindingSource.DataSource = Me._TMD
        Dim qd As QueryDefinition = _TMD.MyQD
        If qd IsNot Nothing Then
            lnkKeyCol.LinkSource = (From f As Field In _TMD.MyQD.Selected Select New SimpleInfo With {._Code = f.MyCode, ._Description = f.Description}).Distinct.ToList
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.TmdCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub
    ''' <summary>
    ''' Reverts the bound object to its state before the current edit.
    ''' </summary>
    Protected Overrides Sub CancelEdit()
        Me._TMD.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return TMDInfoList.GetMyReportDataset
    End Function
  
    ''' <summary>
    ''' Opens a TIDL dialog keyed on "TmdCode", with a blank TMD and the TransferInPrompt text.
    ''' Errors are reported through SendMsg.
    ''' </summary>
    Protected Overrides Sub TransferIn()
        Try
            Dim diag As New TIDL(Of TMD)("TmdCode", TMD.BlankTMD, ResStr("TransferInPrompt"))
            diag.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ignored until data is loaded, so binding during load does not wipe the stored key columns.
    ''' After that, a query change clears KeyCols and reloads the lookup from the new query's
    ''' fields.
    ''' </summary>
    Private Sub QdIdKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles QdIdKryptonTextBox.Validated
        If Me._uiStage <> PartStages.DataLoaded Then Exit Sub
        Dim qd As QueryDefinition = _TMD.MyQD
        If qd IsNot Nothing Then
            KeyColsKryptonTextBox.Text = String.Empty
            lnkKeyCol.LinkSource = (From f As Field In _TMD.MyQD.Selected Select New SimpleInfo With {._Code = f.MyCode, ._Description = f.Description}).Distinct.ToList
        End If
    End Sub
    ''' <summary>
    ''' Handles only the two dialogs this part opens, ClearMarker and SelectSource, when they close
    ''' with OK. Every other case goes to the base handler, and a Nothing sender does nothing.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing Then
                If TypeOf (Sender) Is ConfirmDialog Then
                    Dim d As ConfirmDialog = Sender
                    If d.Name = "ClearMarker" AndAlso d.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        TMK.ResetTMK(_TMD.TmdCode)
                        Me.SendMsg(ResStr("Markers cleared"))
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                ElseIf TypeOf (Sender) Is PreviewList Then
                    Dim pl As PreviewList = Sender
                    If pl.Name = "SelectSource" AndAlso pl.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim l As New List(Of String)
                        Dim tmdInfo As TMDInfo = pl._attachedData
                        ' Each chosen row is read at the column named by KeyCols. For example,
                        ' with KeyCols "DocNo" and chosen values " A1 " and "B2", l becomes {"A1",
                        ' "B2"}.
                        For Each k As Object In pl._ReturnSelectedLine
                            l.Add(k(tmdInfo.KeyCols).ToString.Trim)
                        Next
                        If l.Count > 0 Then
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                            ' The source table is fetched again instead of reusing the preview
                            ' table, and CreateJI builds the journal from it for the chosen keys.
                            ' The preview opens only when at least one JI line results.
                            Dim ss As DataTable = tmdInfo.GetMyInterfaceable(Nothing)
                            Dim genJI As JI = tmdInfo.CreateJI(l, ss)
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                            If genJI.Count > 0 Then
                                Dim lo As New ListSelector
                                lo.IconID = "JEUI"
                                lo.ListTitle = ResStr("Generated Ledger Journal")
                                lo.LayoutCode = "JI_PREVIEW"
                                lo._theList = genJI
                                lo.GridExCol_Layout = LA.JQUI.GridExCol_JQ
                                Dim i As ListSelector = lo
                                i.ShowDialog()
                            End If
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        Catch ex As Exception
            ' Resets the cursor here because an exception after the wait cursor was set would skip
            ' the normal reset.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            Me.SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
