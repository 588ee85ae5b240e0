' Edits the single business-definition record (CMBD) and keeps it bound to CMBDBindingSource,
' leaving most command flow to the base UIGenPart. The stored record is fetched in the constructor
' and bound on Load. A commit in the DataAccept state applies the edit and saves it. Any other
' commit executes the pending command, and for Create, Delete, Copy or Amend it then clears the
' LabelInfo cache. Each query-definition text box, once validated, looks up a QD by its text and
' points one or two link controls at its Selected value. Exceptions are shown through SendMsg
' rather than rethrown.
Imports velvatix.BO

Namespace PCM
Public Class CMBDUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Business Definition")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj, so assigning here replaces the object the base class
    ''' works with too.
    ''' </summary>
    Private Property _CMBD() As velvatix.BO.PCM.CMBD
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.PCM.CMBD)
            _obj = value
        End Set
    End Property

    ''' <summary>The entity has one business definition: the screen shows it as stored (empty where it is not yet).</summary>
    Public Sub New()
        InitializeComponent()
        _CMBD = velvatix.BO.PCM.CMBD.GetCMBD()
    End Sub

#Region "Form Event Handlers"
    Private Sub CMBDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding runs before UIReset, so the reset sees the record fetched in the constructor.
        BindBO()
        UIReset()
    End Sub
#End Region

#Region "Command Handling"
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is read from the work panel's Tag as an Object and compared
        ' with strings below.
        Dim cmd As Object = Me.WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only after a successful save; on failure this method leaves the state
            ' unchanged.
            If SaveCMBD() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
            If cmd = "Create" OrElse _
               cmd = "Delete" OrElse _
               cmd = "Copy" OrElse _
               cmd = "Amend" Then
                ' Cleared after commands that change the stored record, so later label reads do
                ' not use stale data.
                velvatix.BO.PCM.LabelInfo.InvalidateCache()
            End If
        End If

    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            ' Amend is handled here directly; every other command goes through the base routing,
            ' and any exception from either path is reported rather than propagated.
            If cmd = "Amend" Then
                MyBase.UIAmend()
            Else
                MyBase.RouteCommand(cmd)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.PCM.CMBD.Exists()
    End Function

    Protected Overrides Sub Copy()

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim bRet As Boolean = False
        Try
            ' Returns False only if NewCMBD throws, because the flag is set before rebinding.
            _CMBD = velvatix.BO.PCM.CMBD.NewCMBD()
            bRet = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim bRet As Boolean = False
        Try
            ' Re-reads the stored record, replacing any in-memory object, and then rebinds.
            _CMBD = velvatix.BO.PCM.CMBD.GetCMBD()
            bRet = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    Protected Overrides Function DeleteBO() As Boolean

    End Function

    Private Function SaveCMBD() As Boolean
        Dim bRet As Boolean = False
        Try
            ' Pending field edits are applied before Save. Save returns the persisted object,
            ' which replaces the old one and is rebound so further edits act on it.
            _CMBD.ApplyEdit()
            _CMBD = _CMBD.Save()
            bRet = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRet
    End Function

    Protected Overrides Sub BindBO()
        CMBDBindingSource.DataSource = _CMBD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        BudgetQDTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        BudgetQDTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Reverts the bound object's uncommitted edits.
        _CMBD.CancelEdit()
    End Sub

    Protected Overrides Sub TransferIn()

    End Sub

#End Region

#Region "TextBox Validated"

    Private Sub BudgetQDTextBox_Validated(sender As Object, e As EventArgs) Handles BudgetQDTextBox.Validated
        Try
            ' If the lookup throws, the link keeps its previous source and the error is shown.
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.BudgetQDTextBox.Text)
            Me.BdgQueryLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub EfcQDKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles EfcQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.EfcQDTextBox.Text)
            Me.EfcLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub CommitmentQDTextBox_Validated(sender As Object, e As EventArgs) Handles CommitmentQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.CommitmentQDTextBox.Text)
            ' The commitment query feeds both the commitment link and the order-reference link.
            Me.CmtQueryLink.LinkSource = tmpQD.Selected
            Me.OrderRefLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub VowdQDTextBox_Validated(sender As Object, e As EventArgs) Handles VowdQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.VowdQDTextBox.Text)
            Me.VowdLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub ForecastQDTextBox_Validated(sender As Object, e As EventArgs) Handles ForecastQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.ForecastQDTextBox.Text)
            Me.FrcQueryLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub PaymentQDTextBox_Validated(sender As Object, e As EventArgs) Handles PaymentQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.PaymentQDTextBox.Text)
            Me.PaymentLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub PaidQDKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles PaidQDTextBox.Validated
        Try
            Dim tmpQD = BO.SQLBuilder.QD.GetQD(Me.PaidQDTextBox.Text)
            Me.PaidLink.LinkSource = tmpQD.Selected
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region
End Class
End Namespace
