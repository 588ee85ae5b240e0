' Edits one advance record (BO.HR.ADH) through ADHBindingSource and plugs into the base form's
' command cycle. RouteCommand dispatches commands, and the overridden hooks (NewBO, GetBO, Copy,
' DeleteBO) load, replace or delete the object keyed by the trimmed AdvNo text box, then rebind
' it. CommitCommand saves only in the DataAccept state. Report output picks a template of layout
' type "ADV". When several match, a ValueSelector named "SelectFlexcelTemplate" is shown, and
' DialogClosed resumes output with the chosen code and the command attached to the selector.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.Common
Imports velvatix.Data
Imports velvatix.BO.Auth

Namespace HR
Public Class ADHUI

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("ADH")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so this class and the base form always share the same
    ''' advance object.
    ''' </summary>
    Private Property _ADH As BO.HR.ADH
        Get
            Return Me._obj
        End Get
        Set(value As BO.HR.ADH)
            Me._obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the advance the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _ADH = velvatix.BO.HR.ADH.BlankADH
        ' With an ID in the arguments, the blank advance is replaced by the record that GetBO on
        ' the blank instance returns; otherwise the form starts on the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub ADHUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BindBO()
        MyBase.UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit

        ' WP.Tag holds the pending command, which is either completed after a save or executed.
        Dim _lastCmd = Me.WP.Tag

        If _state = State.DataAccept Then
            ' Complete runs only when SaveADH returns True; on failure SaveADH has already
            ' reported the error and the form keeps its state.
            If Me.SaveADH Then
                MyBase.Complete(_lastCmd)
            End If
        Else
            Execute(_lastCmd)
        End If

    End Sub


    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' These commands change which advances exist or what they contain, so the cached info
            ' list is cleared.
            Case "Create", "Delete", "Copy", "Amend"
                Call BO.HR.ADHInfoList.InvalidateCache()
        End Select
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try

            Select Case cmd

                Case "Report", "Excel", "Print"
                    Call FlexcelOuput(cmd)
                Case "Amend", "Delete"
                    ' Exit Try jumps past the Select to the cursor reset. If
                    ' CheckStatusBeforeEditing throws, the Catch reports it and the base routing
                    ' is skipped.
                    If _ADH Is Nothing Then Exit Try
                    _ADH.CheckStatusBeforeEditing()
                    MyBase.RouteCommand(cmd)

                Case "Detail"
                    ' The detail dialog opens only for an advance that is already stored.
                    If _ADH Is Nothing OrElse BO.HR.ADH.Exists(_ADH.AdvNo) = False Then Exit Try
                    Dialog("ADE", BO.HR.ADHInfoList.GetADHInfo(_ADH.AdvNo), Nothing)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try


        ' Runs after every branch, including Exit Try and caught errors.
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub FlexcelOuput(cmd As String)

        Dim _code = GetType(BO.HR.ADH).ToString
        Dim _rd = BO.RDInfoList.GetRDInfoList_ByLayoutType("ADV")

        ' Template choice: exactly one match uses its code, several ask the user, and none falls
        ' back to the ADH type's full name as the template code.
        If _rd.Count = 1 Then
            _code = _rd(0).Code
            FlexcelOuput_Asked(cmd, _code)
        ElseIf _rd.Count > 1 Then
            Call ValueSelector.SelectValue(_rd, Me, SatResourceProxy.ResStr("Select Advance template"), "SelectFlexcelTemplate", cmd, Nothing, "")
        Else
            FlexcelOuput_Asked(cmd, _code)
        End If

    End Sub

    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)

        Me.Cursor = Cursors.WaitCursor

        ' "Print" and "ExcelF" send only the current record's dataset to "DGUI". "Excel" and
        ' "Report" build a report from the whole info list and open the generated file.
        If cmd = "Print" OrElse cmd = "ExcelF" Then

            Dim _report As List(Of DataTable) = GetMyReportDataset()

            Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = _report})

        ElseIf cmd = "Excel" OrElse cmd = "Report" Then

            Dim _repList As List(Of DataTable) = BO.HR.ADHInfoList.GetMyReportDataset(BO.HR.ADHInfoList.GetADHInfoList.ToList)
            Dim _fn As String = FlexelReporter.CreateReport(_repList, _template, Nothing)

            Call Process_Start(_fn)
            ' Both {0} placeholders are filled with the template code.
            Me.SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)

        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the key typed in the text box, not the bound object.
        Return BO.HR.ADH.Exists(Me.AdvNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()

        Try

            ' The clone takes its new key from the text box; it is then rebound and the form
            ' switches to amend mode.
            _ADH = _ADH.CloneADH(Me.AdvNoKryptonTextBox.Text.Trim)
            BindBO()
            MyBase.UIAmend()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim _ret As Boolean = False
        Try

            ' If creation throws, the error is reported, _ADH keeps its previous value and False
            ' is returned.
            _ADH = BO.HR.ADH.NewADH(Me.AdvNoKryptonTextBox.Text.Trim)
            _ret = True
            BindBO()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return _ret
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim _ret As Boolean = False
        Try


            _ADH = BO.HR.ADH.GetADH(Me.AdvNoKryptonTextBox.Text.Trim)
            _ret = True
            BindBO()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return _ret
    End Function


    Protected Overrides Function DeleteBO() As Boolean
        Dim _ret As Boolean = False
        Try

            ' A status that forbids editing throws here, so DeleteADH is never reached.
            _ADH.CheckStatusBeforeEditing()

            BO.HR.ADH.DeleteADH(Me.AdvNoKryptonTextBox.Text.Trim)
            _ret = True

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return _ret
    End Function

    Private Function SaveADH() As Boolean
        Dim _ret As Boolean = False
        Try

            ' ApplyEdit commits pending field edits before Save; rebinding afterwards shows the
            ' saved state.
            _ADH.ApplyEdit()

            _ADH.Save()

            _ret = True
            BindBO()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return _ret
    End Function

    Protected Overrides Sub BindBO()
        Me.ADHBindingSource.DataSource = _ADH

    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.AdvNoKryptonTextBox.Focus()
    End Sub


    Protected Overrides Sub FocusDataFields()
        Me.AdvDateKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ADH.CancelEdit()
    End Sub


    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)

        Dim _invInfo = BO.HR.ADHInfoList.GetADHInfo(_ADH.AdvNo)
        ' The single record is wrapped in a one-element list because the report builder takes a
        ' list.
        Dim _inv As New List(Of BO.HR.ADHInfo)
        _inv.Add(_invInfo)
        Return BO.HR.ADHInfoList.GetMyReportDataset(_inv)

    End Function

    Protected Overrides Sub TransferIn()
        Try

            ' The transfer dialog is keyed on the "AdvNo" field and uses a blank advance as its
            ' template.
            Dim _win As New TIDL(Of BO.HR.ADH)("AdvNo", BO.HR.ADH.BlankADH(), SatResourceProxy.ResStr("TransferInPrompt"))

            _win.ShowDialog()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)

        Try

            If Sender Is Nothing Then
                MyBase.DialogClosed(Sender, e)
                Exit Sub
            End If

            If TypeOf (Sender) Is ValueSelector Then
                Dim _s = CType(Sender, ValueSelector)
                If _s.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If _s.Name = "SelectFlexcelTemplate" Then
                        Dim _fx As String = _s.Code
                        ' The attached data is the command passed when the selector was opened in
                        ' FlexcelOuput. An empty code or a cancelled selector produces no output.
                        Dim _cmd = _s.GetAttachedDataAsString
                        If Not String.IsNullOrEmpty(_fx) Then
                            FlexcelOuput_Asked(_cmd, _fx)
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            Me.SendMsg(ex)
            ' Resets the cursor in case FlexcelOuput_Asked set the wait cursor before failing.
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

End Class
End Namespace
