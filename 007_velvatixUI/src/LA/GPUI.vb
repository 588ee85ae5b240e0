' A screen that loads the last-used payment profile from the repository, binds it to the form and
' generates a payment when the user presses v or clicks Generate. With ForexDifference on it calls
' GenerateByOtherAmt, otherwise GenerateByBaseAmt; the screen then closes and hands the object to
' JEGRID. A handler hooked on load refreshes the error icons on the bound controls from the
' object's IDataErrorInfo whenever one of its properties changes. The handler is unhooked before
' the screen closes.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
Public Class GPUI
    Inherits velvatix.UI.UIPart

    ''' <summary>The payment to generate, with the profile last used (GP_Profile).</summary>
    Private _GP As GP = GP.NewGP()

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "GPUI"
    End Function


    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Generate Payment")
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Private Sub GPUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The profile is read before binding so the controls show the stored values.
        _GP.ReadFromRepository("GP_Profile")
        ' The screen has no box for the journal type (its code box is hidden): the payment's journal
        ' type is GP, the screen's code, where the stored profile names none.
        If String.IsNullOrEmpty(_GP.Code) Then _GP.Code = "GP"
        GPBindingSource.DataSource = _GP

        ' This runs after the data source is set, because FixErrorProvider exits without hooking
        ' anything when its binding source has no current item.
        SetupErrorProvider()
        txtPaymentAcc.Focus()

        ' This mirrors the check box handler below, so the gain and loss account boxes start shown
        ' only when ForexDifference is stored as on.
        If _GP.ForexDifference Then
            txtGainAcc.Visible = True
            txtLossAcc.Visible = True
            GainAcc.Visible = True
            LossAcc.Visible = True
        Else
            txtGainAcc.Visible = False
            txtLossAcc.Visible = False
            GainAcc.Visible = False
            LossAcc.Visible = False
        End If
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Only a lowercase v generates; every other key goes to the base handler.
        If e.KeyChar = "v"c Then
            RouteCommand("GeneratePayment")
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "Exit", "Close", "Escape"
                Me.Close()
            Case "GeneratePayment"
                Try
                    ' An invalid object is neither generated nor sent; its broken rules are shown
                    ' as one message instead.
                    If _GP.IsValid Then
                        If _GP.ForexDifference Then
                            _GP.GenerateByOtherAmt(True, False)
                        Else
                            _GP.GenerateByBaseAmt(True, False)
                        End If
                        ' The handler is removed before the object leaves this form, so later
                        ' changes to it no longer set error icons on this screen's controls.
                        RemoveHandler DirectCast(_GP, INotifyPropertyChanged).PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
                        Me.Close()
                        SendCmd("JEGRID", _GP)
                    Else
                        SendMsg(_GP.BrokenRulesCollection.ToString)
                    End If
                    ' The profile is stored on both the valid and the invalid path, so the entered
                    ' values are offered next time. An exception thrown during generation or
                    ' sending skips this store.
                    _GP.StoreMeInRepository("GP_Profile")
                Catch ex As Exception
                    SendMsg(ex)
                End Try
            Case Else
                MyBase.RouteCommand(cmd)
        End Select
    End Sub

    Private Sub ForexDifferenceKryptonCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ForexDifferenceKryptonCheckBox.CheckedChanged
        If ForexDifferenceKryptonCheckBox.Checked Then
            txtGainAcc.Visible = True
            txtLossAcc.Visible = True
            GainAcc.Visible = True
            LossAcc.Visible = True
        Else
            txtGainAcc.Visible = False
            txtLossAcc.Visible = False
            GainAcc.Visible = False
            LossAcc.Visible = False
        End If
    End Sub

    Private Sub btnGenerate_Click_1(sender As Object, e As EventArgs) Handles btnGenerate.Click
        RouteCommand("GeneratePayment")
    End Sub

#Region "Input Validation"
    Private Sub SetupErrorProvider()
        FixErrorProvider()
    End Sub


    Private Sub FixErrorProvider()
        Dim bs As BindingSource = CType(ErrorProvider1.DataSource, BindingSource)
        If bs Is Nothing OrElse bs.Current Is Nothing Then Exit Sub
        If TypeOf bs.Current Is INotifyPropertyChanged Then
            Dim eventSource As INotifyPropertyChanged = _
              CType(bs.Current, INotifyPropertyChanged)
            AddHandler eventSource.PropertyChanged, _
                    AddressOf ErrorProviderHandlesNotifyPropertyChanged
        End If
    End Sub

    Private Sub ErrorProviderHandlesNotifyPropertyChanged( _
    ByVal myObject As Object, _
    ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        ' The focused control is captured before the icons are set, so focus can be restored
        ' afterwards.
        Dim activeControl As Control = Me.ActiveControl

        If TypeOf myObject Is IDataErrorInfo Then
            Dim row As IDataErrorInfo = CType(myObject, IDataErrorInfo)

            If TypeOf Me.ErrorProvider1.DataSource _
                    Is BindingSource Then
                Dim bs As BindingSource = _
                  CType(Me.ErrorProvider1.DataSource, BindingSource)
                Dim binding As Binding
                Dim PropName As String

                ' Each binding's member name is looked up through the object's IDataErrorInfo. For
                ' example, a control bound to a property whose error text is non-empty gets an
                ' icon to its left with 3 pixels of padding, and empty text clears the icon.
                For Each binding In bs.CurrencyManager.Bindings
                    PropName = binding.BindingMemberInfo.BindingMember
                    Me.ErrorProvider1.SetIconPadding(binding.Control, 3)
                    Me.ErrorProvider1.SetIconAlignment(binding.Control, _
                            ErrorIconAlignment.MiddleLeft)
                    Me.ErrorProvider1.SetError(binding.Control, _
                            row.Item(PropName))
                Next
                If (activeControl IsNot Nothing) Then
                    activeControl.Focus()
                End If
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
