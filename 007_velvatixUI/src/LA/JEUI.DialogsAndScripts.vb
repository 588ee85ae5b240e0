' Handles the results of dialogs opened from this journal-entry screen, and runs user-defined
' commands tied to journals and their lines. DialogClosed checks the sender's type first and then
' its Name, and hands anything it does not recognise to the base class. The Script_ methods look
' up command definitions by business-object type name and filter them by Active status and calling
' point. The validation scripts go through ProcessJ and ProcessJLine, which act only while the UI
' stage is Dirty. GetDataForBackingTemplate supplies journal and current-line tables to those
' commands, and PushVariablesBacktoTheForm maps returned variables onto the current line.
Imports Csla.Data
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Office
Imports velvatix.Helper

Namespace LA
Partial Public Class JEUI

    ''' <summary>
    ''' Each sender-type block ends with Exit Try, so only the first matching block runs. Any
    ''' exception is reported through SendMsg instead of propagating. The cursor is reset to Arrow
    ''' after the Try on every path, including early exits and errors.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Dim aFlexUI As ValueSelector = Nothing
        Try
            If Not Sender Is Nothing AndAlso TypeOf Sender Is ValueSelector Then
                aFlexUI = Sender
                Select Case aFlexUI.Name
                    Case "Report", "Print", "Excel", "Word"
                        If aFlexUI.DialogResult = DialogResult.OK Then
                            Dim v As String = aFlexUI.ReturnID
                            ' Attached data, when present, is passed on as an integer. The Print
                            ' confirmation below attaches the ledger definition id this way, so it
                            ' reaches the output routine.
                            If Not aFlexUI.GetAttachedData Is Nothing Then
                                FlexcelOuput_Confirmed(aFlexUI.Name, v, aFlexUI.GetAttachedDataAsInteger)
                            Else
                                FlexcelOuput_Confirmed(aFlexUI.Name, v)
                            End If
                        Else
                            ' A cancelled output dialog produces nothing except this notice.
                            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                            Exit Try
                        End If

                    Case "Command"
                        If aFlexUI.DialogResult = DialogResult.OK Then
                            Dim crrentJL As Object
                            crrentJL = LinesBindingSource.Current
                            ' A command needs a selected line and a non-empty template id.
                            ' Otherwise the OK result is ignored without any message.
                            If crrentJL IsNot Nothing Then
                                Dim template_id As String = aFlexUI.ReturnID
                                If Not String.IsNullOrEmpty(template_id) Then
                                    Dim info As velvatix.BO.CMDInfo = BO.CMDInfoList.GetCMDInfoByID(template_id)
                                    ' Commands in Preparing or Suspended status are refused with a
                                    ' message. Any other status runs against the journal and
                                    ' current line, and the screen refreshes only if the command
                                    ' asks for it.
                                    If info.Status = BO.BOStatus.Preparing Then
                                        SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                                    ElseIf info.Status = BO.BOStatus.Suspended Then
                                        SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                                    Else
                                        RunUserDefinedCommandJE(info, _journal, crrentJL)
                                        If info.RefreshAfterRunning Then RefreshUIPart()
                                    End If

                                End If
                            End If
                        End If
                    Case "ClearDown", "Clear"
                        If aFlexUI.DialogResult = DialogResult.OK Then
                            ' The returned id is treated as the user whose transaction locks are
                            ' released, and the screen is refreshed to show it.
                            Dim kUser = aFlexUI.ReturnID
                            velvatix.BO.LA.LQList.UnlockTransForUser(kUser)
                            SendMsg(SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), kUser)
                            RefreshUIPart()

                        End If


                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                Exit Try
            End If

            If Not Sender Is Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim aUI As ConfirmDialog = Sender
                Select Case aUI.Name
                    Case "Delete"
                        If aUI.DialogResult = DialogResult.OK Then
                            ' The current line is removed from the binding source before
                            ' CommitEntry, so the commit sees the journal without it.
                            Me.LinesBindingSource.RemoveCurrent()
                            CommitEntry()
                        End If
                    ' OK opens a non-modal selector of layouts of type JL, named "Print" and
                    ' carrying the ledger definition id. Its closing comes back through the
                    ' ValueSelector "Print" branch above.
                    Case "Print"
                        If aUI.DialogResult = DialogResult.OK Then
                            Dim lst As velvatix.BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType("JL")
                            Dim ldid As Integer = aUI.GetAttachedDataAsInteger
                            ValueSelector.SelectValueNondialog(lst, Me, SatResourceProxy.ResStr("Ledger definition doesn't have a default layout. Please select one layout below"), "Print", ldid)
                        Else
                            Exit Try
                        End If
                    Case "Post_ReverseNextPeriod"
                        ' A journal that is not dirty is not posted again. Cancel does not abort
                        ' posting; it only leaves the reverse-in-next-period flag unset.
                        If Not _journal.IsDirty Then Exit Try
                        If aUI.DialogResult = DialogResult.OK Then
                            _journal._ReverseInNextPeriodConfirmed = True
                        End If
                        Dim jno = _journal.Post()
                        SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), jno))
                        Script_J_AfterPosting(_journal, "Post")
                        ' The form is closed before the optional forced output of the posted
                        ' journal, which uses the number returned by Post.
                        Me.Close()

                        If velvatix.BO.LA.LDInfo.GetLDInfo.ForceJL Then FlexcelOuputPostedJournal(jno)


                    ' Same sequence as the Post branch, but it calls PostRough and passes
                    ' "PostRough" to the after-posting scripts.
                    Case "PostRough_ReverseNextPeriod"
                        If Not _journal.IsDirty Then Exit Try
                        If aUI.DialogResult = DialogResult.OK Then
                            _journal._ReverseInNextPeriodConfirmed = True
                        End If
                        Dim jno = _journal.PostRough()
                        SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), jno))
                        Script_J_AfterPosting(_journal, "PostRough")
                        Me.Close()

                        If velvatix.BO.LA.LDInfo.GetLDInfo.ForceJL Then FlexcelOuputPostedJournal(jno)


                    ' Unlike the other two post branches, the zPost number is only shown in the
                    ' message and no forced output follows.
                    Case "ZPost_ReverseNextPeriod"
                        If Not _journal.IsDirty Then Exit Try
                        If aUI.DialogResult = DialogResult.OK Then
                            _journal._ReverseInNextPeriodConfirmed = True
                        End If
                        SendMsg(String.Format(SatResourceProxy.ResStr("JPOSTED"), _journal.zPost()))
                        Script_J_AfterPosting(_journal, "zPost")
                        Me.Close()
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                Exit Try
            End If

            If Not Sender Is Nothing AndAlso TypeOf Sender Is GetUserInputValue Then
                Dim aUI As GetUserInputValue = Sender
                Select Case aUI.Name
                    Case "AmendReference"
                        If aUI.DialogResult = DialogResult.OK Then
                            ' The reference is renamed on every line that shares the current
                            ' line's reference. For example, with lines A, A, B and the current
                            ' line on A, entering C gives C, C, B. Blank input, or input equal to
                            ' the old reference, changes nothing.
                            Dim currentReference As String = CType(LinesBindingSource.Current, BO.LA.JLine).Treference
                            Dim newReference As String = aUI.TextBox1.Text.Trim
                            If Not String.IsNullOrEmpty(newReference) AndAlso Not newReference.Equals(currentReference) Then
                                For Each l As BO.LA.JLine In _journal.Lines
                                    If l.Treference = currentReference Then
                                        l.SetNewTreference(newReference)
                                    End If
                                Next
                                SendMsg(SatResourceProxy.ResStr("Transaction reference {0} has been changed to {1}"), currentReference, newReference)
                            End If

                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                Exit Try
            End If

            If Not Sender Is Nothing AndAlso TypeOf Sender Is ListSelector Then
                Dim aUI As ListSelector = Sender
                If aUI.DialogResult = DialogResult.OK Then
                    If Not String.IsNullOrEmpty(aUI.RetID) Then
                        ' The binding position moves to the item whose ToString equals the
                        ' returned id. If several items match, the position ends on the last match
                        ' and the screen refreshes once per match.
                        For Each sitem In LinesBindingSource.DataSource
                            If sitem.ToString = aUI.RetID Then
                                LinesBindingSource.Position = LinesBindingSource.IndexOf(sitem)
                                RefreshUIPart()
                            End If

                        Next

                    End If
                Else
                    Exit Try
                End If
                Exit Try
            End If


            ' TypeOf is False for Nothing, so a null sender skips this block. On OK the dialog's
            ' ESR is assigned to the current line, if there is one.
            If TypeOf Sender Is ESRDialog Then
                Dim aUI As ESRDialog = Sender
                If aUI.DialogResult = DialogResult.OK Then
                    If Not LinesBindingSource.Current Is Nothing Then
                        Dim currentjline As BO.LA.JLine = LinesBindingSource.Current
                        Dim newESR As BO.LA.ESR = aUI._ESR
                        currentjline.AssignESR(newESR)

                    End If

                Else
                    Exit Try
                End If
                Exit Try
            End If

            ' Senders of any other type are left to the base class.
            MyBase.DialogClosed(Sender, e)

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A null line is ignored. Validation and update run only in the Dirty stage, using the same
    ''' backing-template data that GetDataForBackingTemplate builds.
    ''' </summary>
    Private Sub ProcessJLine(ByVal info As BO.CMDInfo, ByVal line As BO.LA.JLine)
        If line Is Nothing Then Exit Sub
        If _uiStage = PartStages.Dirty Then
            ''Code to run after dirty the template

            Validate_UpdateBO(info, GetDataForBackingTemplate, line)
        End If

    End Sub

    ''' <summary>
    ''' Journal-level counterpart of ProcessJLine; it does nothing when no journal is loaded.
    ''' </summary>
    Private Sub ProcessJ(ByVal info As BO.CMDInfo)
        If _journal Is Nothing Then Exit Sub
        If _uiStage = PartStages.Dirty Then
            ''Code to run after dirty the template

            Validate_UpdateBO(info, GetDataForBackingTemplate, _journal)
        End If

    End Sub

    ''' <summary>
    ''' The calling point is matched with Contains, so a command whose calling point text includes
    ''' "BeforePosting" among other text is also run.
    ''' </summary>
    Private Sub Script_J_Validation()
        If _journal Is Nothing Then Exit Sub
        Dim infoList As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.LA.J).ToString)
        For Each c As BO.CMDInfo In infoList
            If c.Status = BO.BOStatus.Active AndAlso c.CallingPoint.Contains("BeforePosting") Then
                ProcessJ(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each matching command gets a freshly built table of the form's journal lines. The table has
    ''' an added JrnalNo column whose default is _j's journal number, and it is named after the last
    ''' part of the journal's type name.
    ''' </summary>
    Private Sub Script_J_AfterPosting(ByVal _j As velvatix.BO.LA.J, ByVal postTarget As String)
        If _j Is Nothing Then Exit Sub
        Dim infoList As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(GetType(BO.LA.J).ToString)
        For Each c As BO.CMDInfo In infoList
            If c.Status = BO.BOStatus.Active AndAlso c.CallingPoint.Contains("AfterPosting") Then
                Dim t = BO.List2Table.CreateTable(_journal.Lines)
                Dim cl As New DataColumn("JrnalNo")
                cl.DefaultValue = _j.JrnalNo
                t.Columns.Add(cl)
                t.TableName = Leaf(_journal.GetType.ToString)
                Dim tlist As New List(Of DataTable)()
                tlist.Add(t)
                RunTemplateBaseCommand(c, tlist, Nothing, False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Commands are looked up by the line's runtime type name and run when their calling point
    ''' contains "Edit".
    ''' </summary>
    Private Sub Script_JLine_Validation(ByVal line As BO.LA.JLine)

        Dim infoList As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(line.GetType.ToString)
        For Each c As BO.CMDInfo In infoList
            If c.Status = BO.BOStatus.Active AndAlso c.CallingPoint.Contains("Edit") Then
                ProcessJLine(c, line)
            End If


        Next

    End Sub

    ''' <summary>
    ''' Returns an empty list when there is no current line. Otherwise it returns the journal tables
    ''' from GetJQDataset plus a one-row table named "line", shredded from the current line.
    ''' </summary>
    Protected Overrides Function GetDataForBackingTemplate() As System.Collections.Generic.List(Of System.Data.DataTable)
        Dim retlist As New List(Of DataTable)
        If Not LinesBindingSource Is Nothing AndAlso Not LinesBindingSource.Current Is Nothing Then
            retlist = BO.DataSetFactory.GetJQDataset(_journal)
            Dim tb As DataTable
            Dim l = LinesBindingSource.Current
            Dim llist As New List(Of BO.LA.JLine)
            llist.Add(l)
            Dim shredder2 As New BO.ObjectShredder(Of BO.LA.JLine)()
            tb = shredder2.Shred(llist, Nothing, LoadOption.OverwriteChanges)
            tb.TableName = "line"
            retlist.Add(tb)
        End If



        Return retlist
    End Function

    ''' <summary>
    ''' Returned variables are mapped onto the current line only, and nothing happens when no line
    ''' is selected.
    ''' </summary>
    Protected Overrides Sub PushVariablesBacktoTheForm(ByVal _variables As System.Collections.Generic.Dictionary(Of String, String))
        If Not LinesBindingSource Is Nothing AndAlso Not LinesBindingSource.Current Is Nothing Then
            Dim jline As BO.LA.JLine = CType(LinesBindingSource.Current, BO.LA.JLine)
            DataMapper.Map(CType(_variables, IDictionary), jline, True)
        End If
    End Sub
End Class
End Namespace
