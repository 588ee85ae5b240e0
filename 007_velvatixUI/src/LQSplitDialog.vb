' A dialog that splits one ledger line (LQ) either by a base amount or by an amount in the line's
' other currency. On load it enables only one of the two amount boxes, shows the original values
' and binds the boxes to the Amount and OtherAmt properties. Those properties parse typed text
' into SmartFloat fields and report parse errors through ErrorProvider1. On OK both boxes are
' parsed again and one split is made. The dialog then closes with a result message in msg, which
' the caller reads after the dialog closes.
Option Strict On
Option Explicit On

Imports velvatix.BO
Imports velvatix.Helper

Public Class LQSplitDialog
#Region " interface "
    Dim _LQ As BO.LA.LQ
    Private _amount As SmartFloat
    Private _otherAmt As SmartFloat
    Public msg As String

    ''' <summary>Opens on the ledger line to split (LQ and JQ lock its journal first).</summary>
    Public Sub New(ByVal line As BO.LA.LQ)
        InitializeComponent()
        _LQ = line
        _amount = New SmartFloat(0)
        _otherAmt = New SmartFloat(0)
    End Sub

    ''' <summary>A base amount rounded to the ledger's decimal places.</summary>
    Private Shared Function RoundBA(value As Decimal) As Decimal
        Return Math.Round(value, Helper.Context.velvatixContext.DecimalPlaces())
    End Function

    ''' <summary>An amount in another currency (convCode) rounded to that currency's decimal places (two for an unknown one).</summary>
    Private Shared Function RoundOA(value As Decimal, convCode As String) As Decimal
        Return Math.Round(value, BO.LA.CNInfo.DecimalPlaces(convCode))
    End Function
    Public Property Amount() As String
        Get
            ' Shows the absolute value rounded to the ledger's places, or an empty box when it
            ' rounds to zero. For example, -12.346 with two places reads "12.35", and 0.004 reads
            ' as empty.
            If Math.Abs(RoundBA(_amount.Float)) = 0 Then Return String.Empty
            Return CStr(Math.Abs(RoundBA(_amount.Float)))
        End Get
        Set(ByVal value As String)
            ' The old error is cleared first, so a valid entry removes a mark left by an earlier
            ' bad one.
            ErrorProvider1.SetError(Me.txtAmount, "")
            Try
                ' Assigning Text parses the input, and a parse failure's own message is shown
                ' beside the box.
                _amount.Text = value
            Catch ex As Exception
                ErrorProvider1.SetError(Me.txtAmount, ex.Message)
            End Try
        End Set
    End Property

    Public Property OtherAmt() As String
        Get
            ' Same display rule as Amount, but rounded to the places of the line's ConvCode
            ' currency.
            If Math.Abs(RoundOA(_otherAmt.Float, _LQ.ConvCode)) = 0 Then Return String.Empty
            Return CStr(Math.Abs(RoundOA(_otherAmt.Float, _LQ.ConvCode)))
        End Get
        Set(ByVal value As String)
            ErrorProvider1.SetError(Me.txtOtherAmt, "")
            Try
                _otherAmt.Text = value
            Catch ex As Exception
                ErrorProvider1.SetError(Me.txtOtherAmt, ex.Message)
            End Try
        End Set
    End Property
#End Region

#Region " events handlers "
    Private Sub LQSplitDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = velvatixRes.ResImg("Split", False, Nothing)
        ' A line that carries an other-currency amount is split in that currency, and any other
        ' line is split by its base amount.
        If _LQ.OtherAmt <> 0 Then
            SplitOtherAmtUI()
        Else
            SplitAmountUI()
        End If
        Me.OriginalAmount.Text = _LQ.Amount.ToFinancialAmountStr
        Me.OriginalOtherAmt.Text = String.Format("{0:" & BO.LA.CNInfo.getFormatString(_LQ.ConvCode) & "}", _LQ.OtherAmt)
        Me.OriginalDescription.Text = _LQ.Descriptn
        Me.txtDescription.Text = _LQ.Descriptn
        ' The bindings are added after the original values are shown. From then on, typed text
        ' goes through the property setters and the displayed text comes from the getters.
        Me.txtAmount.DataBindings.Add("Text", Me, "Amount", False)
        Me.txtOtherAmt.DataBindings.Add("Text", Me, "OtherAmt", False)
        Localization.Localize(Me)
    End Sub

    Private Sub SplitOtherAmtUI()
        Me.txtAmount.Enabled = False
        Me.txtOtherAmt.Enabled = True
        Me.txtOtherAmt.Focus()
    End Sub

    Private Sub SplitAmountUI()
        Me.txtAmount.Enabled = True
        Me.txtOtherAmt.Enabled = False
        Me.txtAmount.Focus()
    End Sub

    ''' <summary>
    ''' Runs on LostFocus. A zero other amount hands entry back to the base-amount box, so the user
    ''' can split by base instead.
    ''' </summary>
    Private Sub txtOtherAmt_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherAmt.LostFocus
        Try
            If SmartFloat.Parse(Me.txtOtherAmt.Text).Float = 0 Then SplitAmountUI()
        Catch ex As Exception
            ErrorProvider1.SetError(Me.txtOtherAmt, SatResourceProxy.ResStr("MustBeNumeric"))
        End Try
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        ' Reformats both boxes when focus moves to the description, so OK reads the rounded
        ' values. A box that is not a number keeps its text, and OK then shows the error.
        Try
            ' Base amounts use the financial format, and other amounts use the currency's format
            ' after rounding to its places.
            txtAmount.Text = SmartFloat.Parse(txtAmount.Text).Float.ToFinancialAmountStr
            txtOtherAmt.Text = String.Format("{0:" & BO.LA.CNInfo.getFormatString(_LQ.ConvCode) & "}", RoundOA(SmartFloat.Parse(txtOtherAmt.Text).Float, _LQ.ConvCode))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Split_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim amount As New SmartFloat(0)
        Dim otherAmt As New SmartFloat(0)
        Try
            amount.Text = Me.txtAmount.Text
        Catch ex As Exception
            ErrorProvider1.SetError(Me.txtAmount, SatResourceProxy.ResStr("MustBeNumeric"))
            Return
        End Try
        Try
            otherAmt.Text = Me.txtOtherAmt.Text
        Catch ex As Exception
            ErrorProvider1.SetError(Me.txtOtherAmt, SatResourceProxy.ResStr("MustBeNumeric"))
            Return
        End Try
        ' The base amount wins. When both boxes are nonzero only SplitByBase runs, and when both
        ' are zero nothing happens and the dialog stays open. Signs are dropped with Math.Abs.
        If amount.Float <> 0 Then
            ' An error left by the Amount setter blocks the split even when the text parsed here.
            If ErrorProvider1.GetError(Me.txtAmount).Length = 0 Then
                Try
                    ' DialogResult is set before the split is tried. If the split throws, the
                    ' dialog still closes as OK, with msg holding the exception message instead of
                    ' the result text.
                    Me.DialogResult = DialogResult.OK
                    ' The description from the dialog is written onto the object that SplitByBase
                    ' returns.
                    _LQ.SplitByBase(Math.Abs(amount.Float)).Descriptn = Me.txtDescription.Text
                    msg = String.Format(SatResourceProxy.ResStr("SplitResult"), Me.txtAmount.Text)
                    Me.Close()
                Catch ex As Exception
                    msg = ex.Message
                    Me.Close()
                End Try
            Else
                ErrorProvider1.SetError(Me.txtAmount, SatResourceProxy.ResStr("MustBeNumeric"))
                Return
            End If
        ElseIf otherAmt.Float <> 0 Then
            If ErrorProvider1.GetError(Me.txtOtherAmt).Length = 0 Then
                Try
                    Me.DialogResult = DialogResult.OK
                    ' Same as the base path, but the split is measured in the line's other
                    ' currency.
                    _LQ.SplitByOtherAmt(Math.Abs(otherAmt.Float)).Descriptn = Me.txtDescription.Text
                    msg = String.Format(SatResourceProxy.ResStr("SplitResult"), Me.txtOtherAmt.Text)
                    Me.Close()
                Catch ex As Exception
                    msg = ex.Message
                    Me.Close()
                End Try
            Else
                ErrorProvider1.SetError(Me.txtOtherAmt, SatResourceProxy.ResStr("MustBeNumeric"))
            End If
        End If
    End Sub

    Private Sub LQSplitDialog_KeyDown(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the dialog as Cancel, leaves msg unset and makes no split.
        If e.KeyChar = ChrW(Gizmox.WebGUI.Forms.Keys.Escape) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
#End Region

End Class
