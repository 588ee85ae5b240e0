' Lets the user complete one ledger transaction line that makes up a difference amount, then hands
' that line back. The constructor stores the line and its amount and wires the Load and KeyPress
' handlers. Load binds the line, localizes the form, enters edit mode and sets the journal link
' source. The return button and the "v" key both go through RouteCommand, which passes the line
' back with OK only when it is valid.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.LA

Public Class GenerateJrnalUI

#Region "Private Variables"
    ''' <summary>The adjustment line the user completes, and the difference it makes up.</summary>
    Private _SLT As BO.LA.SimpleLedgerTrans
    Private _offsetAmount As Decimal
    Private _DialogResult As DialogResult = DialogResult.None
#End Region

    ''' <summary>Opens on the adjustment line prepared for the difference.</summary>
    Public Sub New(slt As BO.LA.SimpleLedgerTrans)
        InitializeComponent()
        _SLT = slt
        ' The amount is copied here, so the title and caption keep showing the starting difference
        ' even if the line's Amount is edited.
        _offsetAmount = slt.Amount
        AddHandler Load, AddressOf GenerateJrnal_Load
        AddHandler KeyPress, AddressOf GenerateJrnal_KeyDown
    End Sub

#Region "Public Properties"

#End Region

    Public Overrides Function GetIdValue() As Object
        Return "GenerateJournal"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String

        Get
            Return String.Format(ResStr("Generate different for {0}"), _offsetAmount.ToFinancialAmountStr)
        End Get
    End Property

#Region " Event Handling "
    Private Sub GenerateJrnal_KeyDown(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case e.KeyChar
            Case "v"c
                Me.RouteCommand("ReturnToTransaction")
            ' Escape closes with Cancel and skips the validity check that the return command
            ' applies.
            Case ChrW(Keys.Escape)
                _DialogResult = DialogResult.Cancel
                Me.Close()
            ' Enter moves focus to the next control, so it acts like Tab while the line is filled
            ' in.
            Case Chr(Keys.Enter)
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select
    End Sub
    Private Sub GenerateJrnal_Load(ByVal sender As Object, ByVal e As EventArgs)
        SimpleLedgerTransBindingSource.DataSource = _SLT
        ' The error provider reads from the binding source, so it is set after the source holds
        ' the line.
        ErrorProvider2.DataSource = SimpleLedgerTransBindingSource

        Localization.Localize(Me)
        Me.ToEditMode()
        Me.Text = _offsetAmount.ToFinancialAmountStr()
        JrnalTypeKryptonTextBox.Focus()

        Dim jdi As BO.LA.JDInfoList
        jdi = BO.LA.JDInfoList.GetJDInfoListForAA

        JDLink.LinkSource = jdi
    End Sub
    Private Sub btnReturnToAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnToAllocation.Click
        Me.RouteCommand("ReturnToTransaction")
    End Sub
#End Region

#Region " Command Processing "
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Dim slt As BO.LA.SimpleLedgerTrans
        Select Case cmd
            Case "ReturnToTransaction"
                slt = _SLT
                If slt Is Nothing Then
                    slt = New BO.LA.SimpleLedgerTrans()
                    Me.JrnalTypeKryptonTextBox.Focus()
                    Exit Sub
                End If

                ' An invalid line keeps the form open with a message.
                If Not slt.IsValid Then
                    Me.SendMsg(ResStr("Please finish current line before return back to Account Allocation"))
                Else
                    Me.SetResult(DialogResult.OK, _SLT)
                    Me.Close()
                End If

        End Select
    End Sub
#End Region

End Class
