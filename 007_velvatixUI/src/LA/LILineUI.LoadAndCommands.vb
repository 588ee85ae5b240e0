' Loads, edits and tests one interface line, held in _LILine and bound to the form's controls. On
' load, the line is bound, the UI is reset, and each analysis field pair T0 to T9 is shown only
' when NDInfoList defines that code. A commit either saves the line (in DataAccept state) or runs
' the pending command from WP.Tag. The create, get, delete, copy and key-check overrides all use
' the trimmed LiCode and LineNo text boxes as the key. BindBO must follow any replacement of
' _LILine so the binding source and tree links follow the new object.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.LA
Imports System.Data
Imports velvatix.BO.LA.WIP
Imports velvatix.BO.LA.TX

Namespace LA
Partial Public Class LILineUI
    Inherits UIGenPart

    ''' <summary>
    ''' BindBO runs first and reads _LILine.GetMyTableInfo, so _LILine must already be set when the
    ''' form loads.
    ''' </summary>
    Private Sub LIUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
        ' ContainsCode fills ndi, and the same variable is reused for every code; its Description
        ' is read only in the found branch, so a stale value is never shown.
        Dim ndi As NDInfo = Nothing

        'Analysis Code
        If NDInfoList.ContainsCode("T0", ndi) Then
            AnalT0TextBox.Visible = True
            AnalT0Label.Visible = True
            AnalT0Label.Text = ndi.Description
        Else
            ' The text box and its label are hidden together, so an analysis code missing from
            ' NDInfoList, such as T3, leaves no empty field or caption on the form.
            AnalT0TextBox.Visible = False
            AnalT0Label.Visible = False
        End If

        If NDInfoList.ContainsCode("T1", ndi) Then
            AnalT1TextBox.Visible = True
            AnalT1Label.Visible = True
            AnalT1Label.Text = ndi.Description
        Else
            AnalT1TextBox.Visible = False
            AnalT1Label.Visible = False
        End If

        If NDInfoList.ContainsCode("T2", ndi) Then
            AnalT2TextBox.Visible = True
            AnalT2Label.Visible = True
            AnalT2Label.Text = ndi.Description
        Else
            AnalT2TextBox.Visible = False
            AnalT2Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T3", ndi) Then
            AnalT3TextBox.Visible = True
            AnalT3Label.Visible = True
            AnalT3Label.Text = ndi.Description
        Else
            AnalT3TextBox.Visible = False
            AnalT3Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T4", ndi) Then
            AnalT4TextBox.Visible = True
            AnalT4Label.Visible = True
            AnalT4Label.Text = ndi.Description
        Else
            AnalT4TextBox.Visible = False
            AnalT4Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T5", ndi) Then
            AnalT5TextBox.Visible = True
            AnalT5Label.Visible = True
            AnalT5Label.Text = ndi.Description
        Else
            AnalT5TextBox.Visible = False
            AnalT5Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T6", ndi) Then
            AnalT6TextBox.Visible = True
            AnalT6Label.Visible = True
            AnalT6Label.Text = ndi.Description
        Else
            AnalT6TextBox.Visible = False
            AnalT6Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T7", ndi) Then
            AnalT7TextBox.Visible = True
            AnalT7Label.Visible = True
            AnalT7Label.Text = ndi.Description
        Else
            AnalT7TextBox.Visible = False
            AnalT7Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T8", ndi) Then
            AnalT8TextBox.Visible = True
            AnalT8Label.Visible = True
            AnalT8Label.Text = ndi.Description
        Else
            AnalT8TextBox.Visible = False
            AnalT8Label.Visible = False
        End If
        If NDInfoList.ContainsCode("T9", ndi) Then
            AnalT9TextBox.Visible = True
            AnalT9Label.Visible = True
            AnalT9Label.Text = ndi.Description
        Else
            AnalT9TextBox.Visible = False
            AnalT9Label.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' The command name travels in WP.Tag, so it is read before branching.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        Select Case _state
            Case UIGenPart.State.DataAccept
                ' Complete is called only when SaveLILine returns True; a failed save has already
                ' shown its message and leaves the form in DataAccept for another try.
                If SaveLILine() Then
                    Complete(cmd)
                End If
            Case Else
                Execute(cmd)
                Select Case cmd
                    ' Only Create, Delete and Copy invalidate the info cache here, so lookups
                    ' through LILineInfoList see lines added or removed.
                    Case "Create", "Delete", "Copy"
                        LILineInfoList.InvalidateCache()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Only forwards to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        MyBase.DialogClosed(Sender, e)
    End Sub
    ''' <summary>
    ''' Only "Test" is handled here, and every other command goes to the base class; any exception
    ''' is shown through SendMsg rather than raised to the caller.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Test"
                    ' The cache is cleared first so that GetLILineInfo below reads the line as
                    ' currently stored.
                    LILineInfoList.InvalidateCache()
                    ' A missing or empty line stops the test with a message, before GetMyLI is
                    ' called on it.
                    If _LILine Is Nothing OrElse _LILine.IsEmpty Then
                        SendMsg(SatResourceProxy.ResStr("For testing ,you need to select an interface line first"))
                        Exit Sub
                    End If
                    Dim jrnls As IEnumerable = _LILine.GetMyLI.MyInterfaceableSource(False) 'there will be qualified transaction types
                    Dim firstMonth As String = String.Empty
                    Dim lastMonth As String = String.Empty
                    ' The selector fills firstMonth and lastMonth from the chosen entries of
                    ' jrnls.
                    UI.RangeSelector.SelectRangeFromInfoList(jrnls, Me, firstMonth, lastMonth, SatResourceProxy.ResStr("Select one or some transactions(s) to test interface"), "")
                    ' An empty firstMonth is treated as no selection, and nothing is sent.
                    If String.IsNullOrEmpty(firstMonth) Then Exit Sub
                    ' The query definition comes from the cached info entry for the current key,
                    ' not from _LILine itself, and is passed on as a "QDEX" command.
                    Dim testQD As QD = LILineInfoList.GetLILineInfo(_LILine.LiCode, _LILine.LineNo).BuildQD(firstMonth, lastMonth)
                    SendCmd("QDEX", testQD)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#Region "Transaction control"
    ''' <summary>
    ''' test the key-duplication
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function BOExists() As Boolean
        ' Both keys are trimmed, so " A1 " and "A1" are checked as the same key.
        Return LILine.KeyDuplicated(LiCodeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
    End Function
    ''' <summary>
    ''' copy function of UI (not data copy, just means new entry and opened with a existing copy)
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Copy()
        Try
            ' If CloneLILine throws, _LILine keeps the old line and the form stays as it was;
            ' after the assignment, the clone is rebound and the form is opened for amending.
            Dim newBoj As LILine = _LILine.CloneLILine(LiCodeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
            _LILine = newBoj
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' create
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function NewBO() As Boolean
        Dim success As Boolean = False
        Try
            ' The new line takes its key from the trimmed text boxes; on an exception the message
            ' is shown and False is returned.
            _LILine = LILine.NewLILine(LiCodeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Get
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False
        Try
            ' GetLILine's result replaces _LILine and is then rebound; if the lookup throws, the
            ' previous line stays bound.
            _LILine = LILine.GetLILine(LiCodeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Delete
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function DeleteBO() As Boolean
        Dim success As Boolean = False
        Try
            ' Deletion works by key alone and does not rebind, so _LILine still holds the deleted
            ' line until the form loads another.
            LILine.DeleteLILine(LiCodeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
            success = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function
    Private Function SaveLILine() As Boolean
        Dim success = False
        Try
            ' ApplyEdit commits the pending edit before Save, so the values typed into bound
            ' controls are what get saved.
            _LILine.ApplyEdit()
            _LILine.Save()
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function


#End Region
    ''' <summary>
    ''' bind BO to UI controls
    ''' </summary>
    ''' <remarks>
    ''' the following code need to touch with contol
    ''' </remarks>
    Protected Overrides Sub BindBO()
        ' The data source is set before the early exit, so the fields still bind when the line has
        ' no table info.
        LILineBindingSource.DataSource = _LILine
        Dim ml As String = _LILine.GetMyTableInfo
        ' With no table info, the tree links keep whatever source code they had before.
        If String.IsNullOrEmpty(ml) Then
            Exit Sub
        End If

        ' Every TreeLink control gets the same table info code from the current line.
        TreeLink1.LinkSourceCode = ml
        TreeLink10.LinkSourceCode = ml
        TreeLink11.LinkSourceCode = ml
        TreeLink12.LinkSourceCode = ml
        TreeLink13.LinkSourceCode = ml
        TreeLink14.LinkSourceCode = ml
        TreeLink15.LinkSourceCode = ml
        TreeLink16.LinkSourceCode = ml
        TreeLink17.LinkSourceCode = ml
        TreeLink18.LinkSourceCode = ml
        TreeLink19.LinkSourceCode = ml
        TreeLink2.LinkSourceCode = ml
        TreeLink20.LinkSourceCode = ml
        TreeLink21.LinkSourceCode = ml
        TreeLink22.LinkSourceCode = ml
        TreeLink23.LinkSourceCode = ml
        TreeLink24.LinkSourceCode = ml
        TreeLink25.LinkSourceCode = ml
        TreeLink26.LinkSourceCode = ml
        TreeLink3.LinkSourceCode = ml
        TreeLink4.LinkSourceCode = ml
        TreeLink5.LinkSourceCode = ml
        TreeLink6.LinkSourceCode = ml
        TreeLink7.LinkSourceCode = ml
        TreeLink8.LinkSourceCode = ml
        TreeLink9.LinkSourceCode = ml
        TreeLink27.LinkSourceCode = ml
        TreeLink28.LinkSourceCode = ml
        TreeLink29.LinkSourceCode = ml
        TreeLink30.LinkSourceCode = ml
        TreeLink31.LinkSourceCode = ml
        TreeLink32.LinkSourceCode = ml
        TreeLink33.LinkSourceCode = ml
        TreeLink34.LinkSourceCode = ml
        TreeLink35.LinkSourceCode = ml
        TreeLink36.LinkSourceCode = ml
        TreeLink37.LinkSourceCode = ml
        TreeLink38.LinkSourceCode = ml
        TreeLink39.LinkSourceCode = ml
        TreeLink40.LinkSourceCode = ml
        TreeLink41.LinkSourceCode = ml
        TreeLink42.LinkSourceCode = ml
        TreeLink43.LinkSourceCode = ml
        TreeLink44.LinkSourceCode = ml
        TreeLink45.LinkSourceCode = ml
        TreeLink46.LinkSourceCode = ml
        TreeLink47.LinkSourceCode = ml
        TreeLink48.LinkSourceCode = ml
        TreeLink49.LinkSourceCode = ml
        TreeLink50.LinkSourceCode = ml
        TreeLink51.LinkSourceCode = ml
        TreeLink52.LinkSourceCode = ml
        TreeLink53.LinkSourceCode = ml
    End Sub
    ''' <summary>
    ''' In key entry the cursor starts on LiCode, the first key field.
    ''' </summary>
    Protected Overrides Sub FocusFirstKey()
        LiCodeTextBox.Focus()
    End Sub
    ''' <summary>
    ''' In data entry the cursor starts on the journal type field.
    ''' </summary>
    Protected Overrides Sub FocusDataFields()
        JrnalTypeTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' Undoing is left to the business object's own CancelEdit.
        _LILine.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim ro As List(Of DataTable)
        ' The cache is cleared so the report lists every line as currently stored.
        LILineInfoList.InvalidateCache()
        Dim ioc = LILineInfoList.GetLILineInfoList.ToList
        Dim oShredder = New velvatix.BO.ObjectShredder(Of LILineInfo)()
        ro = New List(Of DataTable)()
        ' The info list becomes a single DataTable with OverwriteChanges, so the returned list
        ' always holds exactly one table.
        ro.Add(oShredder.Shred(ioc, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return ro
    End Function


    Protected Overrides Sub TransferIn()
        Try
            LILineInfoList.InvalidateCache()
            ' The transfer dialog is built on LiCode and LineNo as key fields, with BlankLILine as
            ' its template.
            Dim csdl = New TIDL(Of LILine)("LiCode", "LineNo", BO.LA.LILine.BlankLILine, SatResourceProxy.ResStr("TransferInPrompt"))
            csdl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Sub UIDefineCriteria()
        MyBase.UIDefineCriteria()
        ' In criteria mode the navigator is taken out of the tab order and is put back when
        ' amending.
        LINavigator.TabStop = False
    End Sub
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        LINavigator.TabStop = True
    End Sub


End Class
End Namespace
