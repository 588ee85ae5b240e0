' Runs the sales order header editing panel. It opens an order taken from the command arguments
' and binds it to the form. It shows or hides the analysis and extended fields according to the
' order's transaction type, and routes save, workflow and report commands. On load every extended
' field is hidden first, then BindBO sets the binding source, caches the type definition and calls
' DecorateForm, so fields appear only for a known type. Release, Reject and Verify go through
' SO_StateMachine and then reload the order by the reference in the form, while saving happens
' only when CommitCommand runs in DataAccept state.
Imports Csla
Imports velvatix.BO.SO
Imports System.Data
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.String

Namespace SO

Partial Public Class SOHUI
    Inherits UIGenPart

    ''' <summary>
    ''' Fixed key for this part, the same string the title resource is looked up by.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "SOH"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("SOH")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj; reading it assumes _obj holds an SOH.
    ''' </summary>
    Private Property _SOH As BO.SO.SOH
        Get
            Return _obj
        End Get
        Set(value As BO.SO.SOH)
            _obj = value
        End Set
    End Property

    ''' <summary>The order type the extended fields were last laid out for, and its definition.</summary>
    Private oldType As String = String.Empty
    ''' <summary>
    ''' Cached definition of the order's type; BindBO refreshes it only when TransCode is non-empty,
    ''' otherwise it keeps the previous order's value.
    ''' </summary>
    Private _sd As SDInfo

    ''' <summary>
    ''' Opens on the order the arguments carry (the inquiry's Create and Amend send one), else on
    ''' the order an id names, else on a blank order.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A blank order is bound first, so the form has an object even when args is Nothing or the
        ' lookup below fails.
        _SOH = SOH.BlankSOH()
        If args Is Nothing Then Return
        If TypeOf args.BO Is SOH Then
            _SOH = CType(args.BO, SOH)
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            ' A failed lookup is only logged, leaving the blank order in place rather than
            ' stopping the panel from opening.
            Try
                _SOH = SOH.GetSOH(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hiding must come before binding, because DecorateForm changes nothing for an unknown type
    ''' code and such fields must then stay hidden.
    ''' </summary>
    Private Sub SOHUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        HideAllTextBoxes()
        BindBO()
        UIReset()
    End Sub

    ''' <summary>
    ''' Lays out the per-type fields only when the trimmed type code in the text box differs from
    ''' oldType, so rebinding an order of the same type skips the work. The ten analysis boxes
    ''' follow the type's HAnalM flags, and each extended box and its label show only when that
    ''' field's description is non-empty, with the description used as the label text.
    ''' </summary>
    Private Sub DecorateForm()
        Dim transCode As String = TransCodeKryptonTextBox.Text.Trim
        If Not transCode = oldType Then
            ' oldType takes the order's own TransCode, not the trimmed box text; if the two ever
            ' differ, the next call lays the fields out again.
            oldType = _SOH.TransCode

            Dim _st As SDInfo
            Dim visible As Boolean

            ' For a code not in SDInfoList the current visibility is left as it is, although
            ' oldType has already been updated above.
            If SDInfoList.ContainsCode(transCode) Then
                ' The definition is read from the order itself, not from the _sd value cached by
                ' BindBO.
                _st = _SOH.GetTransType()

                AnalM0KryptonTextBox.Visible = _st.HAnalM0
                AnalM1KryptonTextBox.Visible = _st.HAnalM1
                AnalM2KryptonTextBox.Visible = _st.HAnalM2
                AnalM3KryptonTextBox.Visible = _st.HAnalM3
                AnalM4KryptonTextBox.Visible = _st.HAnalM4
                AnalM5KryptonTextBox.Visible = _st.HAnalM5
                AnalM6KryptonTextBox.Visible = _st.HAnalM6
                AnalM7KryptonTextBox.Visible = _st.HAnalM7
                AnalM8KryptonTextBox.Visible = _st.HAnalM8
                AnalM9KryptonTextBox.Visible = _st.HAnalM9

                'Extended
                visible = Not String.IsNullOrEmpty(_st.ExDate1Desc)
                ExDate1KryptonTextBox.Visible = visible
                ExDate1Label.Visible = visible
                ExDate1Label.Text = _st.ExDate1Desc

                visible = Not String.IsNullOrEmpty(_st.ExDate2Desc)
                ExDate2KryptonTextBox.Visible = visible
                ExDate2Label.Visible = visible
                ExDate2Label.Text = _st.ExDate2Desc

                visible = Not String.IsNullOrEmpty(_st.ExDate3Desc)
                ExDate3KryptonTextBox.Visible = visible
                ExDate3Label.Visible = visible
                ExDate3Label.Text = _st.ExDate3Desc

                visible = Not String.IsNullOrEmpty(_st.ExDate4Desc)
                ExDate4KryptonTextBox.Visible = visible
                ExDate4Label.Visible = visible
                ExDate4Label.Text = _st.ExDate4Desc

                visible = Not String.IsNullOrEmpty(_st.ExDate5Desc)
                ExDate5KryptonTextBox.Visible = visible
                ExDate5Label.Visible = visible
                ExDate5Label.Text = _st.ExDate5Desc


                visible = Not String.IsNullOrEmpty(_st.ExVal1Desc)
                ExVal1KryptonTextBox.Visible = visible
                ExVal1Label.Visible = visible
                ExVal1Label.Text = _st.ExVal1Desc

                visible = Not String.IsNullOrEmpty(_st.ExVal2Desc)
                ExVal2KryptonTextBox.Visible = visible
                ExVal2Label.Visible = visible
                ExVal2Label.Text = _st.ExVal2Desc

                visible = Not String.IsNullOrEmpty(_st.ExVal3Desc)
                ExVal3KryptonTextBox.Visible = visible
                ExVal3Label.Visible = visible
                ExVal3Label.Text = _st.ExVal3Desc

                visible = Not String.IsNullOrEmpty(_st.ExVal4Desc)
                ExVal4KryptonTextBox.Visible = visible
                ExVal4Label.Visible = visible
                ExVal4Label.Text = _st.ExVal4Desc

                visible = Not String.IsNullOrEmpty(_st.ExVal5Desc)
                ExVal5KryptonTextBox.Visible = visible
                ExVal5Label.Visible = visible
                ExVal5Label.Text = _st.ExVal5Desc

                visible = Not String.IsNullOrEmpty(_st.ExText1Desc)
                ExText1KryptonTextBox.Visible = visible
                ExText1Label.Visible = visible
                ExText1Label.Text = _st.ExText1Desc

                visible = Not String.IsNullOrEmpty(_st.ExText2Desc)
                ExText2KryptonTextBox.Visible = visible
                ExText2Label.Visible = visible
                ExText2Label.Text = _st.ExText2Desc

                visible = Not String.IsNullOrEmpty(_st.ExCustCode1Desc)
                ExCustCode1KryptonTextBox.Visible = visible
                ExCustCode1Label.Visible = visible
                ExCustCode1Label.Text = _st.ExCustCode1Desc

                visible = Not String.IsNullOrEmpty(_st.ExCustCode2Desc)
                ExCustCode2KryptonTextBox.Visible = visible
                ExCustCode2Label.Visible = visible
                ExCustCode2Label.Text = _st.ExCustCode2Desc
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides every extended label and box; the analysis boxes are left to DecorateForm.
    ''' </summary>
    Private Sub HideAllTextBoxes()
        ExCustCode1Label.Visible = False
        ExCustCode1KryptonTextBox.Visible = False
        ExCustCode2Label.Visible = False
        ExCustCode2KryptonTextBox.Visible = False

        ExDate1Label.Visible = False
        ExDate1KryptonTextBox.Visible = False
        ExVal1Label.Visible = False
        ExVal1KryptonTextBox.Visible = False

        ExDate2Label.Visible = False
        ExDate2KryptonTextBox.Visible = False
        ExVal2Label.Visible = False
        ExVal2KryptonTextBox.Visible = False

        ExDate3Label.Visible = False
        ExDate3KryptonTextBox.Visible = False
        ExVal3Label.Visible = False
        ExVal3KryptonTextBox.Visible = False

        ExDate4Label.Visible = False
        ExDate4KryptonTextBox.Visible = False
        ExVal4Label.Visible = False
        ExVal4KryptonTextBox.Visible = False

        ExDate5Label.Visible = False
        ExDate5KryptonTextBox.Visible = False
        ExVal5Label.Visible = False
        ExVal5KryptonTextBox.Visible = False

        ExText1Label.Visible = False
        ExText1KryptonTextBox.Visible = False

        ExText2Label.Visible = False
        ExText2KryptonTextBox.Visible = False
    End Sub

    ''' <summary>
    ''' In DataAccept state the pending command in WP.Tag completes only if the save succeeds, so a
    ''' failed save does not complete it; in any other state that command is simply executed.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        If (_state = UIGenPart.State.DataAccept) Then
            If (SaveSOH()) Then
                Me.Complete(cmd)
            End If
        Else
            ' execute other command
            Me.Execute(cmd)
        End If
    End Sub

    ''' <summary>
    ''' Only these four commands clear the SOHInfoList cache; every other command leaves it as is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        If (cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend") Then
            SOHInfoList.InvalidateCache()
        End If
    End Sub

    ''' <summary>
    ''' The order type's template wins; otherwise the SL layouts decide. With none the code "SL" is
    ''' used, with one its code is used, and with two or more a selector opens, tagged
    ''' FlexcelSelectTemplate and carrying the command, instead of producing output now.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim _template As String = String.Empty

        If Not _SOH Is Nothing Then
            _template = _SOH.GetTransType.ReportTemplate
        End If

        If Not String.IsNullOrEmpty(_template) Then
            FlexcelOuput_Asked(cmd, _template)
            Return
        End If

        Dim diList As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("SL")
        If diList.Count = 0 Then
            _template = "SL"
            FlexcelOuput_Asked(cmd, _template)
        ElseIf diList.Count = 1 Then
            _template = diList(0).Code
            FlexcelOuput_Asked(cmd, _template)
        ElseIf diList.Count > 1 Then

            UI.ValueSelector.SelectValue(diList, Me, SatResourceProxy.ResStr("Select report template"), "FlexcelSelectTemplate", cmd, Nothing, "")

        End If
    End Sub

    ''' <summary>
    ''' An empty template does nothing. Print and Report send the template and data tables to the
    ''' DGUI part, while Excel, ExcelF and Word write a file, open it and report the template name.
    ''' Any other command only switches the cursor.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            Return
        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim _dtList As List(Of DataTable) = _SOH.GetMyReportDataset

        If cmd = "Print" OrElse cmd = "Report" Then

            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = _dtList})

        ElseIf cmd = "Excel" OrElse cmd = "ExcelF" Then
            Dim fn As String = FlexelReporter.CreateReport(_dtList, _template, Nothing)
            Me.Process_Start(fn)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            Dim fn As String = RtfReporter.CreateReport(_dtList, _template, Nothing)
            Me.Process_Start(fn)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If


        ' When a reporter throws, this reset is skipped; on the RouteCommand path the reset after
        ' its handler restores the cursor instead.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After the base amend, a Released order has its customer, order date, order number,
    ''' conversion code and type made read-only, leaving only the other fields editable.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()

        If _SOH.Status = "Released" Then
            CustCodeKryptonTextBox.SetToReadOnly
            OrderDateKryptonTextBox.SetToReadOnly
            OrderNoKryptonTextBox.SetToReadOnly
            ConvCodeKryptonTextBox.SetToReadOnly
            TransCodeKryptonTextBox.SetToReadOnly
        End If
    End Sub

    ''' <summary>
    ''' Every command runs inside one handler that turns any exception into a message, and the
    ''' cursor is reset afterwards whether or not the command failed.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Print", "Report", "Excel", "ExcelF", "Word"
                    FlexcelOuput(cmd)

                Case "Detail"
                    ' Detail and Lock do nothing unless an order with a reference is loaded.
                    If _SOH Is Nothing OrElse String.IsNullOrEmpty(_SOH.TransRef) Then
                    Else
                        SendCmd("SODQ", _SOH.TransRef)
                    End If

                Case "Lock"
                    If _SOH Is Nothing OrElse String.IsNullOrEmpty(_SOH.TransRef) Then
                    Else
                        If (_SOH.LockMe()) Then
                            SendMsg(_SOH.LockingMessage)
                        End If
                    End If

                Case "Release"
                    ' After each transition the order is reloaded by the reference in the text
                    ' box, so the form shows the status as stored.
                    SO_StateMachine.ReleaseSO(_SOH)
                    GetBO()

                Case "Reject"
                    SO_StateMachine.RejectSO(_SOH)
                    GetBO()

                Case "Verify"
                    SO_StateMachine.VerifySO(_SOH)
                    GetBO()

                Case "Create"
                    ' The type box's cursor signals whether the type may be chosen: default on
                    ' Create, No on Amend.
                    Me.TransCodeKryptonTextBox.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    MyBase.RouteCommand(cmd)

                Case "Amend"
                    Me.TransCodeKryptonTextBox.Cursor = Gizmox.WebGUI.Forms.Cursors.No
                    MyBase.RouteCommand(cmd)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub


#Region "Basic CRUD"

    ''' <summary>
    ''' Existence is checked with the trimmed reference typed in the form, not with the bound order.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return SOH.Exists(Me.TransRefKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' If cloning throws, the previous order stays bound and amend mode is not entered.
            Dim newHeader = _SOH.CloneSOH(String.Empty)

            _SOH = newHeader
            BindBO()

            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            _SOH = SOH.NewSOH(String.Empty)
            ' Success is recorded before binding, so an error in BindBO is shown as a message but
            ' the method still returns True.
            ok = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' Reloads by the trimmed reference in the form; as in NewBO, success is recorded
            ' before binding.
            _SOH = SOH.GetSOH(Me.TransRefKryptonTextBox.Text.Trim)
            ok = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim b As Boolean = False
        Try
            ' The state machine check runs first; if it throws, nothing is deleted and False is
            ' returned. The delete uses the text box reference, not the bound order.
            SO_StateMachine.CheckBeforeDeleteSO(_SOH)
            SOH.DeleteSOH(Me.TransRefKryptonTextBox.Text.Trim)
            b = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return b
    End Function

    Private Function SaveSOH() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits pending binding edits before saving, and the instance Save returns
            ' replaces the bound order and is rebound; on any error the old order stays bound and
            ' False is returned.
            _SOH.ApplyEdit()
            _SOH = _SOH.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        ' Binding source first, then the cached type definition, then the field layout, and
        ' UpdateOrder last.
        Me.SOHBindingSource.DataSource = _SOH
        If Not String.IsNullOrEmpty(_SOH.TransCode) Then
            _sd = SDInfoList.GetSDInfo(_SOH.TransCode)
        End If
        DecorateForm()
        UpdateOrder()
    End Sub
#End Region
End Class


End Namespace
