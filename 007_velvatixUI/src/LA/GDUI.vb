' A screen that generates a debit from the GP business object and hands it on to the journal grid.
' Load reads the last profile into _GP, binds it to the form and subscribes the error provider to
' its property changes. The Generate button or the "v" key routes to RouteCommand, which validates
' and generates. When an amount difference is left, it opens a journal dialog for a balancing
' line, and DialogClosed finishes the job. Both finishing paths unhook the error handler, close
' the screen and send _GP to "JEGRID".
Imports velvatix.Helper
Imports velvatix.BO

Namespace LA
Public Class GDUI

    ''' <summary>The debit to generate, with the profile last used (GD_Profile).</summary>
    Private _GP As BO.LA.GP = BO.LA.GP.NewGP()

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "GDUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Generate Debit")
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        ' No permission check is made: every caller gets True.
        isPermited = True
    End Function

    Private Sub GDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _GP.ReadFromRepository("GD_Profile")
        ' The screen has no box for the journal type (its code box is hidden): the debit's journal
        ' type is GD, the screen's code, where the stored profile names none.
        If String.IsNullOrEmpty(_GP.Code) Then _GP.Code = "GD"
        ' The binding source must hold _GP before SetupErrorProvider runs, since that step only
        ' subscribes when the error provider's source has a current item.
        GPBindingSource.DataSource = _GP
        SetupErrorProvider()
        GPNavigator.SetNavBehaviours()
        GPNavigator.SelectedItem = navGeneral
        Me.txtPaymentAcc.Focus()

        ' Flipping twice leaves ForexDifference at its loaded value, while the property setter
        ' still runs for both assignments.
        _GP.ForexDifference = Not (_GP.ForexDifference)
        _GP.ForexDifference = Not (_GP.ForexDifference)

        ' Mirrors the checkbox handler so the gain/loss accounts and conversion code/rate start
        ' out matching the loaded profile.
        If _GP.ForexDifference Then
            Me.txtGainAcc.Visible = True
            Me.txtLossAcc.Visible = True
            Me.GainAcc.Visible = True
            Me.LossAcc.Visible = True
            Me.ConvRateLabel.Visible = True
            Me.ConvRateTextBox.Visible = True
            Me.ConvCodeTextBox.Visible = True
            Me.ConvCodeLabel.Visible = True
        Else
            Me.txtGainAcc.Visible = False
            Me.txtLossAcc.Visible = False
            Me.GainAcc.Visible = False
            Me.LossAcc.Visible = False
            Me.ConvRateLabel.Visible = False
            Me.ConvRateTextBox.Visible = False
            Me.ConvCodeTextBox.Visible = False
            Me.ConvCodeLabel.Visible = False
        End If

        ConvCodeTextBox.ReadOnlyMode()
        Dim ExtDesc0 As String
        ' The extended description field is shown only when the ledger setup gives it a caption,
        ' which then becomes its label text.
        ExtDesc0 = BO.LA.LEX.GetLEX.LexExtDesc0
        If String.IsNullOrEmpty(ExtDesc0) Then
            ExtDesc0Label.Visible = False
            ExtDesc0TextBox.Visible = False
        Else
            ExtDesc0Label.Visible = True
            ExtDesc0TextBox.Visible = True
            ExtDesc0Label.Text = ExtDesc0
        End If

        Me.AmountDifferenceTextBox.ReadOnly = True
    End Sub

    Private Sub ForexDifferenceKryptonCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForexDifferenceKryptonCheckBox.CheckedChanged
        ConvCodeTextBox.ReadOnlyMode()
        If Me.ForexDifferenceKryptonCheckBox.Checked Then
            Me.txtGainAcc.Visible = True
            Me.txtLossAcc.Visible = True
            Me.GainAcc.Visible = True
            Me.LossAcc.Visible = True
            Me.ConvCodeTextBox.Visible = True
            Me.ConvCodeLabel.Visible = True
            Me.ConvRateLabel.Visible = True
            Me.ConvRateTextBox.Visible = True
        Else
            Me.txtGainAcc.Visible = False
            Me.txtLossAcc.Visible = False
            Me.GainAcc.Visible = False
            Me.LossAcc.Visible = False
            Me.ConvCodeTextBox.Visible = False
            Me.ConvCodeLabel.Visible = False
            Me.ConvRateLabel.Visible = False
            Me.ConvRateTextBox.Visible = False
        End If


    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' "v" is a shortcut for the Generate button; every other key falls through to the base
        ' handler.
        If e.KeyChar = "v"c Then
            RouteCommand("GenerateDebit")
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Exit", "Close", "Escape"
                    Me.Close()
                Case "GenerateDebit"
                    If _GP.IsValid Then
                        ' With a forex difference the debit is generated from the other-currency
                        ' amount, otherwise from the base amount.
                        If _GP.ForexDifference Then
                            _GP.GenerateByOtherAmt(True, False)
                        Else
                            _GP.GenerateByBaseAmt(True, False)
                        End If
                        Dim difAmt As Decimal
                        difAmt = _GP.AmountDifference
                        ' A nonzero difference is balanced by a system journal line whose sign
                        ' picks the side: 12.50 becomes a credit ("C") of 12.50, and -3 becomes a
                        ' debit ("D") with Amount -3, as the sign is kept.
                        If difAmt <> 0 Then
                            Dim tmpLedgerTrans As New BO.LA.SimpleLedgerTrans
                            tmpLedgerTrans.Treference = _GP.Treference
                            tmpLedgerTrans.Amount = difAmt
                            tmpLedgerTrans.D_C = If(difAmt > 0, "C", "D")
                            tmpLedgerTrans.Period = "C"
                            tmpLedgerTrans.TransDate = Today.ToSunDate
                            tmpLedgerTrans.Descriptn = SatResourceProxy.ResStr("Difference Adjustment")
                            tmpLedgerTrans.JrnalType = "SYSTM"
                            Dim mypart = New GenerateJrnalUI(tmpLedgerTrans)
                            ' The screen stays open; DialogClosed adds the line and completes the
                            ' hand-off once the dialog returns OK.
                            PartHostingForm.ShowPartForm(mypart, True, "", AddressOf DialogClosed)
                        Else
                            ' The handler is detached before _GP leaves this screen, so later
                            ' changes made by the grid no longer drive this closed form's error
                            ' provider.
                            RemoveHandler DirectCast(_GP, System.ComponentModel.INotifyPropertyChanged).PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
                            Me.Close()
                            SendCmd("JEGRID", _GP)
                        End If
                    Else
                        ' Invalid input shows the broken rules and generates nothing.
                        SendMsg(_GP.BrokenRulesCollection.ToString)
                    End If
                    ' The profile is saved whether or not the input was valid, and after Close on
                    ' the zero-difference path; an exception thrown earlier skips the save.
                    _GP.StoreMeInRepository("GD_Profile")

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Any failure in a command is reported as a message instead of escaping the handler.
            SendMsg(ex)
        End Try
    End Sub


    Private Sub Extended_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtDescriptn1TextBox.Enter
        ' Entering the extended description box from the general page switches the navigator to
        ' that page, and the next handler does the reverse for the payment account, so tabbing
        ' follows the fields across pages.
        If TabControlExtension.SelectedPage(GPNavigator).Equals(navGeneral) Then
            GPNavigator.SelectedItem = navExtDesc
        End If
    End Sub
    Private Sub KryptonTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentAcc.Enter
        If TabControlExtension.SelectedPage(GPNavigator).Equals(navExtDesc) Then
            GPNavigator.SelectedItem = navGeneral
        End If
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only closes of a PartHostingForm are handled here; for a Cancel result nothing
            ' happens and the screen stays open with _GP already generated.
            If (Sender Is Nothing) Then Return
            If (TypeOf Sender Is PartHostingForm) Then
                Dim par As PartHostingForm = DirectCast(Sender, PartHostingForm)
                If par.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The dialog may return no transaction, in which case _GP is still closed and
                    ' sent without the balancing line.
                    Dim tmp As BO.LA.SimpleLedgerTrans = par._data
                    If tmp IsNot Nothing Then
                        _GP.AddSimpleTrans(tmp)
                    End If
                    RemoveHandler DirectCast(_GP, System.ComponentModel.INotifyPropertyChanged).PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
                    Me.Close()
                    SendCmd("JEGRID", _GP)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Private Sub btnGenerate_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerate.Click
        RouteCommand("GenerateDebit")
    End Sub


#Region "ErrorProvider"

    Private Sub SetupErrorProvider()
        ' Apply any part specific messages to the errorprovider
        FixErrorProvider()
    End Sub

    Private Sub FixErrorProvider()
        Dim bs As Gizmox.WebGUI.Forms.BindingSource = ErrorProvider1.DataSource
        ' With no current item no handler is attached, and field errors are never shown.
        If bs.Current Is Nothing Then Exit Sub

        If TypeOf bs.Current Is System.ComponentModel.INotifyPropertyChanged Then
            Dim myObject As System.ComponentModel.INotifyPropertyChanged = _
              DirectCast(bs.Current, System.ComponentModel.INotifyPropertyChanged)
            AddHandler myObject.PropertyChanged, _
              New System.ComponentModel.PropertyChangedEventHandler( _
              AddressOf ErrorProviderHandlesNotifyPropertyChanged)
        End If
    End Sub

    Private Sub ErrorProviderHandlesNotifyPropertyChanged( _
      ByVal myObject As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' The active control is captured first and refocused after every binding's error is reset.
        Dim ctrl As Gizmox.WebGUI.Forms.Control = Me.ActiveControl
        If TypeOf myObject Is System.ComponentModel.IDataErrorInfo Then
            Dim myBusinessObject As System.ComponentModel.IDataErrorInfo = _
              DirectCast(myObject, System.ComponentModel.IDataErrorInfo)
            If TypeOf ErrorProvider1.DataSource Is Gizmox.WebGUI.Forms.BindingSource Then
                Dim bsource As Gizmox.WebGUI.Forms.BindingSource = DirectCast(ErrorProvider1.DataSource, Gizmox.WebGUI.Forms.BindingSource)
                Dim b As Gizmox.WebGUI.Forms.Binding
                Dim propertyname As String
                ' Each property change refreshes the error text of every bound control, not just
                ' the changed one, using the error that IDataErrorInfo reports for that control's
                ' bound member.
                For Each b In bsource.CurrencyManager.Bindings
                    propertyname = b.BindingMemberInfo.BindingMember
                    ErrorProvider1.SetIconPadding(b.Control, 3)
                    ErrorProvider1.SetIconAlignment(b.Control, Gizmox.WebGUI.Forms.ErrorIconAlignment.MiddleLeft)
                    ErrorProvider1.SetError(b.Control, myBusinessObject.Item(propertyname))
                Next
                If ctrl IsNot Nothing Then ctrl.Focus()
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
