' Builds the employee salary-record form's behaviour on top of UIGenPart: it shows or hides
' configurable caption and text box pairs, routes toolbar commands, and supplies the data-access
' overrides the base form calls to create, load, copy, delete and save the record held in _EPR. A
' command first enters RouteCommand, which stores its name in WP.Tag. It is then either handled
' here (reset approval, lock checks, approval dialog, employee selection) or passed to the base
' class. When the commit event fires, CommitCommand reads WP.Tag back and saves only while _state
' is DataAccept. Every path that replaces or saves _EPR ends in BindBO so the bound controls
' follow the current object.
Imports velvatix.Helper
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class EPRUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' Fetches the caption set once, then applies the same rule to 30 value slots, 5 extra-date
    ''' slots and 5 extra-description slots. A non-empty caption becomes the label text and shows
    ''' both the label and its text box. A null or empty caption hides both and leaves the old label
    ''' text in place. For example, if EprValue03 is "Grade", row 3 appears with that caption, and
    ''' if EprValue04 is empty, row 4 disappears.
    ''' </summary>
    Private Sub DecorateLabels()
        Try
            ' Every check below reads from this one object, so GetLBL is called only once per
            ' decoration. If it returns Nothing, the first property access throws and no pair is
            ' changed.
            Dim h As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL
            If Not String.IsNullOrEmpty(h.EprValue01) Then
                Me.Value01Label.Text = h.EprValue01
                Me.Value01Label.Visible = True
                Me.Value01KryptonTextBox.Visible = True
            Else
                Me.Value01Label.Visible = False
                Me.Value01KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue02) Then
                Me.Value02Label.Text = h.EprValue02
                Me.Value02Label.Visible = True
                Me.Value02KryptonTextBox.Visible = True
            Else
                Me.Value02Label.Visible = False
                Me.Value02KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue03) Then
                Me.Value03Label.Text = h.EprValue03
                Me.Value03Label.Visible = True
                Me.Value03KryptonTextBox.Visible = True
            Else
                Me.Value03Label.Visible = False
                Me.Value03KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue04) Then
                Me.Value04Label.Text = h.EprValue04
                Me.Value04Label.Visible = True
                Me.Value04KryptonTextBox.Visible = True
            Else
                Me.Value04Label.Visible = False
                Me.Value04KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue05) Then
                Me.Value05Label.Text = h.EprValue05
                Me.Value05Label.Visible = True
                Me.Value05KryptonTextBox.Visible = True
            Else
                Me.Value05Label.Visible = False
                Me.Value05KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue06) Then
                Me.Value06Label.Text = h.EprValue06
                Me.Value06Label.Visible = True
                Me.Value06KryptonTextBox.Visible = True
            Else
                Me.Value06Label.Visible = False
                Me.Value06KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue07) Then
                Me.Value07Label.Text = h.EprValue07
                Me.Value07Label.Visible = True
                Me.Value07KryptonTextBox.Visible = True
            Else
                Me.Value07Label.Visible = False
                Me.Value07KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue08) Then
                Me.Value08Label.Text = h.EprValue08
                Me.Value08Label.Visible = True
                Me.Value08KryptonTextBox.Visible = True
            Else
                Me.Value08Label.Visible = False
                Me.Value08KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue09) Then
                Me.Value09Label.Text = h.EprValue09
                Me.Value09Label.Visible = True
                Me.Value09KryptonTextBox.Visible = True
            Else
                Me.Value09Label.Visible = False
                Me.Value09KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue10) Then
                Me.Value10Label.Text = h.EprValue10
                Me.Value10Label.Visible = True
                Me.Value10KryptonTextBox.Visible = True
            Else
                Me.Value10Label.Visible = False
                Me.Value10KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue11) Then
                Me.Value11Label.Text = h.EprValue11
                Me.Value11Label.Visible = True
                Me.Value11KryptonTextBox.Visible = True
            Else
                Me.Value11Label.Visible = False
                Me.Value11KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue12) Then
                Me.Value12Label.Text = h.EprValue12
                Me.Value12Label.Visible = True
                Me.Value12KryptonTextBox.Visible = True
            Else
                Me.Value12Label.Visible = False
                Me.Value12KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue13) Then
                Me.Value13Label.Text = h.EprValue13
                Me.Value13Label.Visible = True
                Me.Value13KryptonTextBox.Visible = True
            Else
                Me.Value13Label.Visible = False
                Me.Value13KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue14) Then
                Me.Value14Label.Text = h.EprValue14
                Me.Value14Label.Visible = True
                Me.Value14KryptonTextBox.Visible = True
            Else
                Me.Value14Label.Visible = False
                Me.Value14KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue15) Then
                Me.Value15Label.Text = h.EprValue15
                Me.Value15Label.Visible = True
                Me.Value15KryptonTextBox.Visible = True
            Else
                Me.Value15Label.Visible = False
                Me.Value15KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue16) Then
                Me.Value16Label.Text = h.EprValue16
                Me.Value16Label.Visible = True
                Me.Value16KryptonTextBox.Visible = True
            Else
                Me.Value16Label.Visible = False
                Me.Value16KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue17) Then
                Me.Value17Label.Text = h.EprValue17
                Me.Value17Label.Visible = True
                Me.Value17KryptonTextBox.Visible = True
            Else
                Me.Value17Label.Visible = False
                Me.Value17KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue18) Then
                Me.Value18Label.Text = h.EprValue18
                Me.Value18Label.Visible = True
                Me.Value18KryptonTextBox.Visible = True
            Else
                Me.Value18Label.Visible = False
                Me.Value18KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue19) Then
                Me.Value19Label.Text = h.EprValue19
                Me.Value19Label.Visible = True
                Me.Value19KryptonTextBox.Visible = True
            Else
                Me.Value19Label.Visible = False
                Me.Value19KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue20) Then
                Me.Value20Label.Text = h.EprValue20
                Me.Value20Label.Visible = True
                Me.Value20KryptonTextBox.Visible = True
            Else
                Me.Value20Label.Visible = False
                Me.Value20KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue21) Then
                Me.Value21Label.Text = h.EprValue21
                Me.Value21Label.Visible = True
                Me.Value21KryptonTextBox.Visible = True
            Else
                Me.Value21Label.Visible = False
                Me.Value21KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue22) Then
                Me.Value22Label.Text = h.EprValue22
                Me.Value22Label.Visible = True
                Me.Value22KryptonTextBox.Visible = True
            Else
                Me.Value22Label.Visible = False
                Me.Value22KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue23) Then
                Me.Value23Label.Text = h.EprValue23
                Me.Value23Label.Visible = True
                Me.Value23KryptonTextBox.Visible = True
            Else
                Me.Value23Label.Visible = False
                Me.Value23KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue24) Then
                Me.Value24Label.Text = h.EprValue24
                Me.Value24Label.Visible = True
                Me.Value24KryptonTextBox.Visible = True
            Else
                Me.Value24Label.Visible = False
                Me.Value24KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue25) Then
                Me.Value25Label.Text = h.EprValue25
                Me.Value25Label.Visible = True
                Me.Value25KryptonTextBox.Visible = True
            Else
                Me.Value25Label.Visible = False
                Me.Value25KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue26) Then
                Me.Value26Label.Text = h.EprValue26
                Me.Value26Label.Visible = True
                Me.Value26KryptonTextBox.Visible = True
            Else
                Me.Value26Label.Visible = False
                Me.Value26KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue27) Then
                Me.Value27Label.Text = h.EprValue27
                Me.Value27Label.Visible = True
                Me.Value27KryptonTextBox.Visible = True
            Else
                Me.Value27Label.Visible = False
                Me.Value27KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue28) Then
                Me.Value28Label.Text = h.EprValue28
                Me.Value28Label.Visible = True
                Me.Value28KryptonTextBox.Visible = True
            Else
                Me.Value28Label.Visible = False
                Me.Value28KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue29) Then
                Me.Value29Label.Text = h.EprValue29
                Me.Value29Label.Visible = True
                Me.Value29KryptonTextBox.Visible = True
            Else
                Me.Value29Label.Visible = False
                Me.Value29KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprValue30) Then
                Me.Value30Label.Text = h.EprValue30
                Me.Value30Label.Visible = True
                Me.Value30KryptonTextBox.Visible = True
            Else
                Me.Value30Label.Visible = False
                Me.Value30KryptonTextBox.Visible = False
            End If

            ' The extra-date pairs follow the same show-or-hide rule as the numbered value slots.
            If Not String.IsNullOrEmpty(h.EprExtDate1) Then
                Me.ExtDate1Label.Text = h.EprExtDate1
                Me.ExtDate1Label.Visible = True
                Me.ExtDate1KryptonTextBox.Visible = True
            Else
                Me.ExtDate1Label.Visible = False
                Me.ExtDate1KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDate2) Then
                Me.ExtDate2Label.Text = h.EprExtDate2
                Me.ExtDate2Label.Visible = True
                Me.ExtDate2KryptonTextBox.Visible = True
            Else
                Me.ExtDate2Label.Visible = False
                Me.ExtDate2KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDate3) Then
                Me.ExtDate3Label.Text = h.EprExtDate3
                Me.ExtDate3Label.Visible = True
                Me.ExtDate3KryptonTextBox.Visible = True
            Else
                Me.ExtDate3Label.Visible = False
                Me.ExtDate3KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDate4) Then
                Me.ExtDate4Label.Text = h.EprExtDate4
                Me.ExtDate4Label.Visible = True
                Me.ExtDate4KryptonTextBox.Visible = True
            Else
                Me.ExtDate4Label.Visible = False
                Me.ExtDate4KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDate5) Then
                Me.ExtDate5Label.Text = h.EprExtDate5
                Me.ExtDate5Label.Visible = True
                Me.ExtDate5KryptonTextBox.Visible = True
            Else
                Me.ExtDate5Label.Visible = False
                Me.ExtDate5KryptonTextBox.Visible = False
            End If


            ' The extra-description pairs use the same rule, keyed on the EprExtDesc captions.
            If Not String.IsNullOrEmpty(h.EprExtDesc1) Then
                Me.ExtDesc1Label.Text = h.EprExtDesc1
                Me.ExtDesc1Label.Visible = True
                Me.ExtDesc1KryptonTextBox.Visible = True
            Else
                Me.ExtDesc1Label.Visible = False
                Me.ExtDesc1KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDesc2) Then
                Me.ExtDesc2Label.Text = h.EprExtDesc2
                Me.ExtDesc2Label.Visible = True
                Me.ExtDesc2KryptonTextBox.Visible = True
            Else
                Me.ExtDesc2Label.Visible = False
                Me.ExtDesc2KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDesc3) Then
                Me.ExtDesc3Label.Text = h.EprExtDesc3
                Me.ExtDesc3Label.Visible = True
                Me.ExtDesc3KryptonTextBox.Visible = True
            Else
                Me.ExtDesc3Label.Visible = False
                Me.ExtDesc3KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDesc4) Then
                Me.ExtDesc4Label.Text = h.EprExtDesc4
                Me.ExtDesc4Label.Visible = True
                Me.ExtDesc4KryptonTextBox.Visible = True
            Else
                Me.ExtDesc4Label.Visible = False
                Me.ExtDesc4KryptonTextBox.Visible = False
            End If
            If Not String.IsNullOrEmpty(h.EprExtDesc5) Then
                Me.ExtDesc5Label.Text = h.EprExtDesc5
                Me.ExtDesc5Label.Visible = True
                Me.ExtDesc5KryptonTextBox.Visible = True
            Else
                Me.ExtDesc5Label.Visible = False
                Me.ExtDesc5KryptonTextBox.Visible = False
            End If

        Catch ex As Exception
            ' A failure is only logged and not shown to the user. Pairs processed before the
            ' exception keep their new visibility, and those after it keep their previous state.
            TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the base form raises its commit event. The command name comes from WP.Tag, not
    ''' from an argument. In DataAccept state the record is saved, and Complete runs only when
    ''' SaveEPR returns True, so a failed save leaves the form in entry mode with the error already
    ''' shown. In any other state the stored command is executed directly.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' Depends on RouteCommand having written the command into WP.Tag earlier. The value is
        ' whatever the most recently routed command was.
        Dim cmd As String = WP.Tag
        If _state = State.DataAccept Then
            If Me.SaveEPR Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

#Region "DAO"
    ''' <summary>
    ''' Drops the cached EPR info list after Create, Delete, Copy or Amend so list views reload
    ''' changed rows. Reset and Approve fall to Case Else and leave the cache as it is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        'refresh EPRList whenever one of them CUD is executed
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                BO.HR.EPRInfoList.InvalidateCache()
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' WP.Tag is set before any branch runs, so CommitCommand sees this command even when handling
    ''' throws or is delegated to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Reset"
                    ' Reset clears approval and saves straight away without going through the
                    ' commit step. The confirmation message is sent only if both calls succeed,
                    ' because an exception skips to the Catch.
                    _EPR.UnApprove()
                    _EPR.Save()
                    SendMsg(SatResourceProxy.ResStr("Un-Approved salary record"))

                Case "Amend", "Delete"
                    ' A locked record blocks Amend and Delete before the base class can enter edit
                    ' mode or delete. The message names the user from isLockedBy.
                    If _EPR.isLocked Then
                        SendMsg("Record has been approved by {0}. You can not edit or delete it", _EPR.isLockedBy)
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                ' Approve is refused when the record is already locked, and otherwise opens the
                ' approval dialog.
                Case "Approve"
                    If _EPR.isLocked Then
                        SendMsg("Record has been approved before by {0}", _EPR.isLockedBy)
                    Else
                        ' The dialog is shown modally with a preset note and disposed when it
                        ' closes. This method reads no result from it.
                        Using appr As New velvatix.UI.ApprovalDlg(Me)
                            appr.NotesTextBox.Text = SatResourceProxy.ResStr("Locking Salary Record")
                            appr.ShowDialog()
                        End Using
                    End If

                ' Both the named control's click and "Select" need the permission key built from
                ' SecurityKey. For example, a SecurityKey of "HR.EPR" checks
                ' "HR.EPR.ViewOtherEmployee". When allowed, the employee selector opens with
                ' "Select" as its command name.
                Case miniEmployee.Name, "Select"
                    If Permission.isPermited(String.Format("{0}.ViewOtherEmployee", SecurityKey)) Then
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), "Select", Nothing, Nothing, "")

                    Else
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                    End If


                ' Every other command, including Create, Copy and Save, uses the base class's
                ' routing.
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Errors from any branch, including the base routing, are reported to the user rather
            ' than logged silently.
            SendMsg(ex)
        End Try

        ' Runs after both normal completion and a caught exception, so the cursor is always
        ' restored.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Checks for an existing record using the trimmed journal number and journal line typed on the
    ''' form, not the values inside _EPR.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return BO.HR.EPR.KeyDuplicated(JrnalNoKryptonTextBox.Text.Trim, Me.JrnalLineKryptonTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' Replaces _EPR with a clone, rebinds the controls to it and switches the form into amend
    ''' mode. If cloning throws, _EPR and the binding stay unchanged and the error is shown.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim obj As BO.HR.EPR = _EPR.CloneEPR(Nothing)
            _EPR = obj
            Me.BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A record can be created only for a selected employee with a non-empty EmplCode.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim bolResult As Boolean = False
        Try
            ' Without an employee, the selector opens with "Create" as its command name and the
            ' method returns False, so creation is not started now.
            If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
                ValueSelector.SelectValue("EMP", Me, SatResourceProxy.ResStr("Please select an employee first"), "Create", Nothing, Nothing, "")
                Return False
            End If
            If Not _emp Is Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
                ' The new record starts from NewEPR(0, 0), takes the selected employee's code and
                ' is bound so the controls show it.
                _EPR = BO.HR.EPR.NewEPR(0, 0)
                _EPR.EmplCode = _emp.EmplCode
                bolResult = True
                Me.BindBO()
            Else
                bolResult = False
                SendMsg(SatResourceProxy.ResStr("Please select an employee first"))
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bolResult
    End Function

    ''' <summary>
    ''' Loads the record identified by the trimmed journal number and line text boxes. The result
    ''' becomes True only after GetEPR returns, and the form is then rebound to the loaded object.
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim bolResult As Boolean = False
        Try
            _EPR = BO.HR.EPR.GetEPR(JrnalNoKryptonTextBox.Text.Trim, JrnalLineKryptonTextBox.Text.Trim)
            bolResult = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bolResult
    End Function

    ''' <summary>
    ''' Deletes by the key typed in the text boxes, not by the loaded object. _EPR is not cleared
    ''' here, and False is returned if the delete throws.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim bolResult As Boolean = False
        Try
            BO.HR.EPR.DeleteEPR(JrnalNoKryptonTextBox.Text.Trim, JrnalLineKryptonTextBox.Text.Trim)
            bolResult = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bolResult
    End Function

    ''' <summary>
    ''' Applies pending edits to _EPR, saves it and rebinds. Any exception is shown and returns
    ''' False, which makes CommitCommand skip Complete.
    ''' </summary>
    Private Function SaveEPR() As Boolean
        Dim bolResult As Boolean = False
        Try
            _EPR.ApplyEdit()
            _EPR.Save()
            bolResult = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bolResult
    End Function
#End Region

    ''' <summary>
    ''' Points the binding source at the current _EPR, then calls UpdateEmp. NewBO, GetBO, Copy and
    ''' SaveEPR all call this after changing or saving _EPR, so the controls always reflect the
    ''' object in use.
    ''' </summary>
    Protected Overrides Sub BindBO()
        EPRBindingSource.DataSource = _EPR
        UpdateEmp()
    End Sub

End Class
End Namespace
