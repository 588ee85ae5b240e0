' Partial form logic for a single sales-order detail line: it configures the line's fields, routes
' toolbar commands, and loads, creates, copies, deletes and saves the line. RouteCommand records
' each command in WP.Tag before dispatching it, and CommitCommand later reads that tag back. In
' the data-accept state, CommitCommand runs the credit-limit check and then SaveSOD. Every path
' that replaces _SOD ends in BindBO, which refreshes the header info and then calls DecorateForm.
' DecorateForm rebuilds the field layout only when the header's transaction code differs from
' oldType. Each path that changes data first calls checkCurrentOrder and then
' SO_StateMachine.CheckBeforeAmendingSO; a failure there is caught and shown through SendMsg.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Data
Imports System.Xml.Linq


Namespace SO
Partial Public Class SODUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' Shows or hides the delivery-date box and twenty Value1..Value20 label/box pairs, driven by
    ''' the detail's transaction-type settings. The work runs only when the header's TransCode
    ''' differs from oldType, so repeated BindBO calls for the same type leave the layout as it is.
    ''' </summary>
    Private Sub DecorateForm()
        'Decorate on the change of the TransCode
        Dim sType As String = String.Empty
        ' With no header loaded, sType stays empty and is compared to oldType like any other code.
        If Not _SOH Is Nothing Then
            sType = _SOH.TransCode
        End If

        ' oldType is updated further down only after a successful lookup. An unknown code
        ' therefore leaves oldType unchanged, and every later call tries again.
        If sType <> oldType Then
            ' The only branch is Case Else, so every transaction code takes the same path.
            Select Case sType
                Case Else
                    Dim sdi As BO.SO.SDInfo = Nothing
                    ' The code must exist in SDInfoList before anything changes. If it does not,
                    ' the form keeps the layout from the previous type.
                    If BO.SO.SDInfoList.ContainsCode(sType, sdi) Then
                        oldType = _SOH.TransCode
                        ' The visibility and edit rules below come from the detail's own
                        ' transaction type (GetTransType), not from the looked-up sdi.
                        Dim SO As BO.SO.SDInfo = _SOD.GetTransType()
                        ' Case-insensitive test: "y" and "Y" both show the delivery-date box and
                        ' its label.
                        Dim b As Boolean = SO.EnterDelDueDate.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        DelDateKryptonTextBox.Visible = b
                        DelDateLabel.Visible = b

                        ' A single CDInfo is reused for all twenty slots. Each lookup overwrites
                        ' it, and a slot that fails its lookup is hidden, so a description left
                        ' over from an earlier slot is never displayed.
                        Dim CDInfo As BO.PB.CDInfo = BO.PB.CDInfo.EmptyCDInfo
                        ' A slot is shown only when all three hold: Cal01 is non-empty, Cal01 is
                        ' found in CDInfoList (which fills CDInfo), and Cal01Override is
                        ' non-empty. AndAlso short-circuits, so an empty code never reaches the
                        ' lookup.
                        If Not String.IsNullOrEmpty(SO.Cal01) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal01, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal01Override) Then
                            Value1Label.Visible = True
                            Value1KryptonTextBox.Visible = True
                            ' The label takes the code's short description from the lookup above,
                            ' not a fixed caption.
                            Value1Label.Text = CDInfo.ShortDescriptn
                            ' Editable only when the form is not view-only and the override flag
                            ' is exactly "Y". This comparison is case-sensitive, so "y" or any
                            ' other non-empty value shows the box read-only.
                            If Not _viewOnly AndAlso SO.Cal01Override.Equals("Y") Then
                                Value1KryptonTextBox.SetToEditable()
                            Else
                                Value1KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            ' A hidden slot keeps whatever text and editability it had before.
                            ' Those settings are replaced the next time the slot is shown.
                            Value1Label.Visible = False
                            Value1KryptonTextBox.Visible = False
                        End If

                        ' Slot 2 follows the slot 1 rule, using Cal02 and Cal02Override to drive
                        ' Value2Label and Value2KryptonTextBox.
                        If Not String.IsNullOrEmpty(SO.Cal02) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal02, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal02Override) Then
                            Value2Label.Visible = True
                            Value2KryptonTextBox.Visible = True
                            Value2Label.Text = CDInfo.ShortDescriptn
                            ' For example, Cal02Override "N" with _viewOnly False shows the box
                            ' read-only, and "Y" with _viewOnly True is also read-only.
                            If Not _viewOnly AndAlso SO.Cal02Override.Equals("Y") Then
                                Value2KryptonTextBox.SetToEditable()
                            Else
                                Value2KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value2Label.Visible = False
                            Value2KryptonTextBox.Visible = False
                        End If

                        ' Slot 3 applies the same three-part test to Cal03 and Cal03Override.
                        If Not String.IsNullOrEmpty(SO.Cal03) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal03, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal03Override) Then
                            Value3Label.Visible = True
                            Value3KryptonTextBox.Visible = True
                            Value3Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal03Override.Equals("Y") Then
                                Value3KryptonTextBox.SetToEditable()
                            Else
                                Value3KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value3Label.Visible = False
                            Value3KryptonTextBox.Visible = False
                        End If

                        ' Slot 4 applies the same test to Cal04. The slot number, the field pair
                        ' and the Value index stay aligned through Value20.
                        If Not String.IsNullOrEmpty(SO.Cal04) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal04, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal04Override) Then
                            Value4Label.Visible = True
                            Value4KryptonTextBox.Visible = True
                            Value4Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal04Override.Equals("Y") Then
                                Value4KryptonTextBox.SetToEditable()
                            Else
                                Value4KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value4Label.Visible = False
                            Value4KryptonTextBox.Visible = False
                        End If

                        ' Slot 5 applies the same visibility and edit rules to Cal05 and
                        ' Cal05Override.
                        If Not String.IsNullOrEmpty(SO.Cal05) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal05, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal05Override) Then
                            Value5Label.Visible = True
                            Value5KryptonTextBox.Visible = True
                            Value5Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal05Override.Equals("Y") Then
                                Value5KryptonTextBox.SetToEditable()
                            Else
                                Value5KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value5Label.Visible = False
                            Value5KryptonTextBox.Visible = False
                        End If

                        ' Slot 6 applies the same rules to Cal06.
                        If Not String.IsNullOrEmpty(SO.Cal06) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal06, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal06Override) Then
                            Value6Label.Visible = True
                            Value6KryptonTextBox.Visible = True
                            Value6Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal06Override.Equals("Y") Then
                                Value6KryptonTextBox.SetToEditable()
                            Else
                                Value6KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value6Label.Visible = False
                            Value6KryptonTextBox.Visible = False
                        End If

                        ' Slot 7 applies the same rules to Cal07.
                        If Not String.IsNullOrEmpty(SO.Cal07) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal07, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal07Override) Then
                            Value7Label.Visible = True
                            Value7KryptonTextBox.Visible = True
                            Value7Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal07Override.Equals("Y") Then
                                Value7KryptonTextBox.SetToEditable()
                            Else
                                Value7KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value7Label.Visible = False
                            Value7KryptonTextBox.Visible = False
                        End If

                        ' Slot 8 applies the same rules to Cal08.
                        If Not String.IsNullOrEmpty(SO.Cal08) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal08, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal08Override) Then
                            Value8Label.Visible = True
                            Value8KryptonTextBox.Visible = True
                            Value8Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal08Override.Equals("Y") Then
                                Value8KryptonTextBox.SetToEditable()
                            Else
                                Value8KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value8Label.Visible = False
                            Value8KryptonTextBox.Visible = False
                        End If

                        ' Slot 9 applies the same rules to Cal09.
                        If Not String.IsNullOrEmpty(SO.Cal09) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal09, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal09Override) Then
                            Value9Label.Visible = True
                            Value9KryptonTextBox.Visible = True
                            Value9Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal09Override.Equals("Y") Then
                                Value9KryptonTextBox.SetToEditable()
                            Else
                                Value9KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value9Label.Visible = False
                            Value9KryptonTextBox.Visible = False
                        End If

                        ' Slot 10 applies the same rules to Cal10.
                        If Not String.IsNullOrEmpty(SO.Cal10) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal10, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal10Override) Then
                            Value10Label.Visible = True
                            Value10KryptonTextBox.Visible = True
                            Value10Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal10Override.Equals("Y") Then
                                Value10KryptonTextBox.SetToEditable()
                            Else
                                Value10KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value10Label.Visible = False
                            Value10KryptonTextBox.Visible = False
                        End If

                        ' Slot 11 applies the same rules to Cal11.
                        If Not String.IsNullOrEmpty(SO.Cal11) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal11, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal11Override) Then
                            Value11Label.Visible = True
                            Value11KryptonTextBox.Visible = True
                            Value11Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal11Override.Equals("Y") Then
                                Value11KryptonTextBox.SetToEditable()
                            Else
                                Value11KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value11Label.Visible = False
                            Value11KryptonTextBox.Visible = False
                        End If

                        ' Slot 12 applies the same rules to Cal12.
                        If Not String.IsNullOrEmpty(SO.Cal12) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal12, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal12Override) Then
                            Value12Label.Visible = True
                            Value12KryptonTextBox.Visible = True
                            Value12Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal12Override.Equals("Y") Then
                                Value12KryptonTextBox.SetToEditable()
                            Else
                                Value12KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value12Label.Visible = False
                            Value12KryptonTextBox.Visible = False
                        End If

                        ' Slot 13 applies the same rules to Cal13.
                        If Not String.IsNullOrEmpty(SO.Cal13) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal13, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal13Override) Then
                            Value13Label.Visible = True
                            Value13KryptonTextBox.Visible = True
                            Value13Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal13Override.Equals("Y") Then
                                Value13KryptonTextBox.SetToEditable()
                            Else
                                Value13KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value13Label.Visible = False
                            Value13KryptonTextBox.Visible = False
                        End If

                        ' Slot 14 applies the same rules to Cal14.
                        If Not String.IsNullOrEmpty(SO.Cal14) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal14, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal14Override) Then
                            Value14Label.Visible = True
                            Value14KryptonTextBox.Visible = True
                            Value14Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal14Override.Equals("Y") Then
                                Value14KryptonTextBox.SetToEditable()
                            Else
                                Value14KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value14Label.Visible = False
                            Value14KryptonTextBox.Visible = False
                        End If

                        ' Slot 15 applies the same rules to Cal15.
                        If Not String.IsNullOrEmpty(SO.Cal15) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal15, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal15Override) Then
                            Value15Label.Visible = True
                            Value15KryptonTextBox.Visible = True
                            Value15Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal15Override.Equals("Y") Then
                                Value15KryptonTextBox.SetToEditable()
                            Else
                                Value15KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value15Label.Visible = False
                            Value15KryptonTextBox.Visible = False
                        End If

                        ' Slot 16 applies the same rules to Cal16.
                        If Not String.IsNullOrEmpty(SO.Cal16) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal16, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal16Override) Then
                            Value16Label.Visible = True
                            Value16KryptonTextBox.Visible = True
                            Value16Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal16Override.Equals("Y") Then
                                Value16KryptonTextBox.SetToEditable()
                            Else
                                Value16KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value16Label.Visible = False
                            Value16KryptonTextBox.Visible = False
                        End If

                        ' Slot 17 applies the same rules to Cal17.
                        If Not String.IsNullOrEmpty(SO.Cal17) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal17, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal17Override) Then
                            Value17Label.Visible = True
                            Value17KryptonTextBox.Visible = True
                            Value17Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal17Override.Equals("Y") Then
                                Value17KryptonTextBox.SetToEditable()
                            Else
                                Value17KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value17Label.Visible = False
                            Value17KryptonTextBox.Visible = False
                        End If

                        ' Slot 18 applies the same rules to Cal18.
                        If Not String.IsNullOrEmpty(SO.Cal18) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal18, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal18Override) Then
                            Value18Label.Visible = True
                            Value18KryptonTextBox.Visible = True
                            Value18Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal18Override.Equals("Y") Then
                                Value18KryptonTextBox.SetToEditable()
                            Else
                                Value18KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value18Label.Visible = False
                            Value18KryptonTextBox.Visible = False
                        End If

                        ' Slot 19 applies the same rules to Cal19.
                        If Not String.IsNullOrEmpty(SO.Cal19) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal19, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal19Override) Then
                            Value19Label.Visible = True
                            Value19KryptonTextBox.Visible = True
                            Value19Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal19Override.Equals("Y") Then
                                Value19KryptonTextBox.SetToEditable()
                            Else
                                Value19KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value19Label.Visible = False
                            Value19KryptonTextBox.Visible = False
                        End If

                        ' Slot 20 is the last one, and 20 is also the highest index that
                        ' CheckCreditlimit accepts.
                        If Not String.IsNullOrEmpty(SO.Cal20) _
                            AndAlso BO.PB.CDInfoList.ContainsCode(SO.Cal20, CDInfo) _
                            AndAlso Not String.IsNullOrEmpty(SO.Cal20Override) Then
                            Value20Label.Visible = True
                            Value20KryptonTextBox.Visible = True
                            Value20Label.Text = CDInfo.ShortDescriptn
                            If Not _viewOnly AndAlso SO.Cal20Override.Equals("Y") Then
                                Value20KryptonTextBox.SetToEditable()
                            Else
                                Value20KryptonTextBox.SetToReadOnly()
                            End If
                        Else
                            Value20Label.Visible = False
                            Value20KryptonTextBox.Visible = False
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Puts the form into amend mode through the base class, then switches calculation on for the
    ''' current detail. Copy calls this after binding its clone, so a copy is editable with
    ''' calculation active.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' Runs after the base call, on whichever _SOD is bound at that moment.
        _SOD.EnableCalculation()
    End Sub

    ''' <summary>
    ''' Runs when the form commits. It reads back the command that RouteCommand stored in WP.Tag.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim s As Object = WP.Tag
        ' Only the data-accept state checks credit and saves. Any other state passes the stored
        ' command straight to Execute.
        If _state = State.DataAccept Then
            ' A False result stops the commit with nothing saved, either because no check was
            ' needed to stop it or because the override confirmation dialog is now open.
            If Not CheckCreditlimit() Then Return
            Dim BO As Boolean
            BO = SaveSOD()
            ' Complete runs only after a successful save. If SaveSOD fails, it has already shown
            ' the error and returns False, so the command is not completed.
            If BO Then
                Complete(CStr(s))
            End If
        Else
            Execute(CStr(s))
        End If
    End Sub

    ''' <summary>
    ''' Checks the credit limit for this line. The check runs only when the header's credit info has
    ''' CredLimBlock set. False when the override confirmation takes the save over (DialogClosed).
    ''' </summary>
    Private Function CheckCreditlimit() As Boolean
        If Not _SOD.GetOrderHeader().GetCLInfo().CredLimBlock Then Return True

        '检查本单销售金额限额
        Dim vIndex As Integer = _SOD.GetTransType().SalesVolumeCode
        ' Only columns VALUE_1 to VALUE_20 are checked. A code of 0, a negative code, or any code
        ' over 20 skips the check.
        If vIndex <= 0 OrElse vIndex > 20 Then Return True
        ' Sums the chosen VALUE_n column over every row with REC_TYPE 'O' in the current business
        ' entity's detail table, excluding this line (its TransRef and TransLine pair). The filter
        ' does not narrow the sum to this order or customer. Single quotes in the keys are doubled
        ' so they stay inside the SQL string literals.
        Dim selSQL As XElement = <Script>
                            SELECT SUM(VALUE_<%= vIndex %>) AS SALES_VOLUME FROM velvatix_SO_DET<%= velvatix.Helper.Context.velvatixContext.CurrentBECode %>
                                  WHERE not (TRANS_REF='<%= Replace(_SOD.TransRef, "'", "''") %>' AND TRANS_LINE='<%= Replace(_SOD.TransLine, "'", "''") %>') AND REC_TYPE='O'
                              </Script>
        ' The XML literal's Value is the text with vIndex, the entity code and the keys already
        ' substituted. Trim removes the literal's surrounding indentation and line breaks.
        Dim sSQL As String = selSQL.Value.Trim()
        Dim dSalesVolume As Decimal = BO.SQLCommander.GetScalarDecimal(sSQL, "")
        ' Adds this line's current value at the same index, so the total counts the line being
        ' saved. Its stored row is excluded above, so it is not counted twice.
        dSalesVolume += _SOD.GetDisplayValue(vIndex)
        Dim dLimit As Decimal = _SOD.GetOrderHeader().GetCLInfo().CreditLimit
        ' The comparison is strict. For example, other lines totalling 8,000 plus this line's
        ' 2,000 against a 10,000 limit gives 10,000, which passes. A line of 2,500 gives 10,500,
        ' which exceeds the limit.
        If dSalesVolume > dLimit Then
            ' Users holding the override permission get a confirmation dialog keyed
            ' "CheckCreditLimit" with the limit formatted into the message. The function then
            ' returns False, so CommitCommand saves nothing itself.
            If UsrMan.Permission.isPermited("velvatix.BO.SO.SOD.OverrideCreditLimit") Then
                UI.ConfirmDialog.Confirm1("CheckCreditLimit", dLimit, Me,
                                            velvatix.Helper.SatResourceProxy.ResStr("Over Credit Limit: {0:#,###.##}. Override?"),
                                            dLimit)
                Return False
            Else
                ' Without the permission, the limit and message go to BusinessRuleStop instead of
                ' a dialog.
                velvatix.Helper.ExceptionThower.BusinessRuleStop(velvatix.Helper.SatResourceProxy.ResStr("Over Credit Limit: {0:#,###.##}"), dLimit)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Clears the shared SODInfoList cache after commands that add, remove or change lines. Other
    ''' commands, such as Select or Test, leave the cache as it is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            Case Is = "Create", "Delete", "Copy", "Amend"
                BO.SO.SODInfoList.InvalidateCache()
        End Select
    End Sub

    ''' <summary>
    ''' Dispatches toolbar commands. Any exception from a branch, including failed state checks, is
    ''' caught at the bottom and shown through SendMsg, and the command then goes no further.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        ' Stored first, so CommitCommand can read the command back when the form commits.
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                Case Is = "Test", "Setup"
                    ' Looks up the price book for the current detail and sends its string form as
                    ' a "PBK" command.
                    Dim tmpPBKInfo As BO.PB.PBKInfo = BO.PB.PBKInfo.GetPriceBook(Me._SOD, "")
                    Me.SendCmd("PBK", tmpPBKInfo.ToString)
                Case Is = "Template"
                    Me.SendMsg("Edit template is available in winform version only")
                Case Is = "Create.FromTemplate"
                    If Not _SOD Is Nothing Then
                        ' The template name is "CAL_" followed by the transaction type's string
                        ' form.
                        Dim sFile As String = String.Format("CAL_{0}", _SOD.GetTransType())
                        Dim sheetsFromDatabase As New List(Of DataTable)
                        ' A single placeholder table is the only data sheet passed to
                        ' CreateResultFile.
                        sheetsFromDatabase.Add(New DataTable("dummy"))
                        ' Maps template names to this line's header values: customer code, order
                        ' date and order number.
                        Dim renames As New Dictionary(Of String, String)
                        renames.Add("CustCode", Me._SOD.GetOrderHeader.CustCode)
                        renames.Add("OrderDate", Me._SOD.GetOrderHeader.OrderDate)
                        renames.Add("OrderNo", Me._SOD.GetOrderHeader.OrderNo)
                        ' CreateResultFile returns a string, which is passed unchanged to
                        ' Process_Start.
                        Dim sMsg As String = BO.FlexcelCalculation.CreateResultFile(_SOD, sFile, renames)
                        Process_Start(sMsg)
                    End If
                Case Is = "Amend" 'also filter by State
                    ' Both checks run before the base amend. If either one fails, the Catch below
                    ' reports it and the form never enters amend mode.
                    checkCurrentOrder()
                    BO.SO.SO_StateMachine.CheckBeforeAmendingSO(_SOH)
                    MyBase.RouteCommand(cmd)
                Case Is = miniSOH.Name, "Select"
                    ' Opens a value picker over the sales-order header list. Both the header
                    ' control's name and "Select" lead here, with the prompt built from the
                    ' resources "SelectPromtItem" and "SOH".
                    UI.ValueSelector.SelectValue(BO.SO.SOHInfoList.GetSOHInfoList(), Me, String.Format(velvatix.Helper.SatResourceProxy.ResStr("SelectPromtItem"), velvatix.Helper.SatResourceProxy.ResStr("SOH")), "Select", Nothing, Nothing, "")
                ' A new line takes its number as it is saved: the line shown last leaves its number
                ' (a read-only key) behind, so that the new one is not taken for it.
                Case Is = "Create"
                    TransLineKryptonTextBox.Text = String.Empty
                    MyBase.RouteCommand(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tells the base class whether a detail already exists for the trimmed TransRef and TransLine
    ''' typed on the form, not the keys of the bound _SOD.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.SO.SOD.KeyDuplicated(TransRefKryptonTextBox.Text.Trim(), TransLineKryptonTextBox.Text.Trim())
    End Function

    ''' <summary>
    ''' Copies the current line under the same state checks as Amend. The clone replaces _SOD, is
    ''' bound, and is put straight into amend mode.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            checkCurrentOrder()
            BO.SO.SO_StateMachine.CheckBeforeAmendingSO(_SOH)
            'check current SOH Status, through SO_StateMachine
            Me._SOD = _SOD.CloneSOD(String.Empty)
            Me.BindBO()
            ' UIAmend also calls EnableCalculation, so the copied line recalculates as it is
            ' edited.
            Me.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a blank detail under the loaded header. It returns True once the detail exists, and
    ''' False when a check or the creation fails.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim bRet As Boolean = False
        Try
            checkCurrentOrder()
            BO.SO.SO_StateMachine.CheckBeforeAmendingSO(_SOH)
            ' The new detail takes the header's TransRef, with an empty line number and a Nothing
            ' third argument.
            Me._SOD = BO.SO.SOD.NewSOD(_SOH.TransRef, String.Empty, Nothing)
            ' bRet is set before BindBO, so an error raised while binding is shown but the call
            ' still returns True.
            bRet = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Loads the detail whose keys are typed on the form. There is no state-machine check, because
    ''' loading changes nothing.
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim bRet As Boolean = False
        Try
            checkCurrentOrder()
            Me._SOD = BO.SO.SOD.GetSOD(Me.TransRefKryptonTextBox.Text.Trim(), Me.TransLineKryptonTextBox.Text.Trim())
            ' As in NewBO, True is set before binding, so a binding error is reported without
            ' changing the result.
            bRet = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Deletes by the keys typed on the form, not by the bound _SOD, after the same order and state
    ''' checks. The form is not rebound here.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim bRet As Boolean = False
        Try
            checkCurrentOrder()
            BO.SO.SO_StateMachine.CheckBeforeAmendingSO(_SOH)
            BO.SO.SOD.DeleteSOD(Me.TransRefKryptonTextBox.Text.Trim(), Me.TransLineKryptonTextBox.Text.Trim())
            bRet = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Commits pending edits, saves, and rebinds. It returns False only when ApplyEdit or Save
    ''' raises, and the error is then shown through SendMsg.
    ''' </summary>
    Private Function SaveSOD() As Boolean
        Dim bRet As Boolean = False
        Try

            Me._SOD.ApplyEdit()
            ' Save returns the object to keep. Reassigning it to _SOD means later edits and the
            ' rebind work on the saved instance.
            Me._SOD = Me._SOD.Save()
            ' Set before BindBO, so a rebind error after a successful save still returns True, and
            ' CommitCommand then calls Complete.
            bRet = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return bRet
    End Function


    ''' <summary>
    ''' Points the binding source at _SOD, reloads the header info, and then redraws the form.
    ''' </summary>
    Protected Overrides Sub BindBO()
        Me.SODBindingSource.DataSource = _SOD
        If Not _SOH Is Nothing AndAlso Not String.IsNullOrEmpty(_SOH.TransRef) Then
            ' Replaces _SOH with a fresh copy from the header list by TransRef, so a header
            ' changed elsewhere, such as a new TransCode, is picked up. With no header or an empty
            ' TransRef, the old _SOH stays.
            _SOH = BO.SO.SOHInfoList.GetSOHInfo_Direct(_SOH.TransRef)
        End If
        UpdateOrder()
        ' Runs last, so the decoration sees the header just reloaded above.
        DecorateForm()
    End Sub


End Class
End Namespace
