' Gives a Windows Forms screen for the single LD ledger definition, bound to it through
' LDBindingSource. Each path that loads, creates or saves an LD assigns the result to _LD and then
' calls BindBO, so the controls always show the current instance. Save on accept and Amend are
' routed through the base screen's command handlers.
Imports Csla

Namespace FA
Partial Public Class RGUI

    ''' <summary>
    ''' Reads and writes _obj; whatever is assigned here is what BindBO next gives to the binding
    ''' source.
    ''' </summary>
    Private Property _LD As velvatix.BO.LA.LD
        Get
            Return _obj
        End Get
        Set(value As velvatix.BO.LA.LD)
            _obj = value
        End Set
    End Property

    ''' <summary>The screen shows the ledger's definition (a new one where none is kept yet).</summary>
    Public Sub New()
        InitializeComponent()
        _LD = velvatix.BO.LA.LD.GetLD()
    End Sub

    Private Sub LDUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Points the error provider at the same binding source, so rule errors on the bound LD
        ' appear beside its fields.
        ErrorProvider1.DataSource = LDBindingSource
        If velvatix.BO.LA.LD.Exists Then
            _LD = velvatix.BO.LA.LD.GetLD
        End If
        BindBO()
        Me.UIReset()
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' In DataAccept, the command held in WP.Tag reaches Complete only if SaveLD returns True,
        ' so a failed save leaves the screen where it was; in other states the command runs
        ' directly.
        Select Case _state
            Case State.DataAccept
                If SaveLD() Then
                    Complete(cmd)
                End If
            Case Else
                Execute(cmd)
        End Select
    End Sub

    Protected Overloads Overrides Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "Amend"
                Try
                    ' Amend needs an object to edit: it makes a new LD when none exists, otherwise
                    ' it fetches the kept one, then rebinds before entering amend mode.
                    If Not velvatix.BO.LA.LD.Exists Then
                        _LD = velvatix.BO.LA.LD.NewLD
                    Else
                        _LD = velvatix.BO.LA.LD.GetLD
                    End If
                    BindBO()
                    MyBase.UIAmend()
                Catch ex As Exception
                    Me.SendMsg(ex)
                End Try
            Case Else
                MyBase.RouteCommand(cmd)
        End Select
    End Sub

    Protected Overloads Overrides Function BOExists() As Boolean
        Return velvatix.BO.LA.LD.Exists
    End Function

    Protected Overloads Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _LD = velvatix.BO.LA.LD.NewLD
            ret = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overloads Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _LD = velvatix.BO.LA.LD.GetLD
            ret = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveLD() As Boolean
        Dim ret As Boolean = False
        Try
            ' Save returns the saved object, so _LD is replaced by that result and rebound rather
            ' than keeping the earlier reference.
            _LD = DirectCast(_LD.Save(), velvatix.BO.LA.LD)
            ret = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overloads Overrides Sub BindBO()
        LDBindingSource.DataSource = _LD
    End Sub

    ''' <summary>
    ''' Both focus hooks start at CurrentPeriodTextBox.
    ''' </summary>
    Protected Overloads Overrides Sub FocusFirstKey()
        CurrentPeriodTextBox.Focus()
    End Sub

    Protected Overloads Overrides Sub FocusDataFields()
        CurrentPeriodTextBox.Focus()
    End Sub

    Protected Overloads Overrides Sub CancelEdit()
        ' Undoes in-memory edits on the bound object without fetching it again.
        _LD.CancelEdit()
    End Sub

End Class
End Namespace
