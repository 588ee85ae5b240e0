' Edits the single stored HR business definition. The part starts on a new definition, and Load
' swaps in the stored one when it exists. After any change of object, the part rebinds the binding
' source. Commit either saves and completes the command or passes it to Execute. Business-object
' errors are reported through SendMsg instead of being thrown.
Imports velvatix.BO.Organisation
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR


Namespace HR
Partial Public Class HRBDUI
    Inherits velvatix.UI.UIGenPart
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("HR Business Definition")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj. Every assignment is followed by BindBO so the form
    ''' shows the same object.
    ''' </summary>
    Private Property _HRBD() As BO.HR.HRBD
        Get
            Return _obj
        End Get
        Set(ByVal Value As BO.HR.HRBD)
            _obj = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens on a new definition; Load puts the stored one in its place where there is one.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _HRBD = velvatix.BO.HR.HRBD.NewHRBD
    End Sub
    Private Sub LDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If BO.HR.HRBD.Exists Then
            _HRBD = BO.HR.HRBD.GetHRBD
        End If

        BindBO()
        UIReset()

    End Sub
    Private Sub CommitCommand() Handles MyBase.onCommandCommit

        Dim cmd As Object
        ' The Tag of WP holds the command name that is passed on when committing.
        cmd = WP.Tag

        If _state = UIGenPart.State.DataAccept Then
            ' In the DataAccept state, Complete runs only after a successful save. A failed save
            ' just sends its message.
            If SaveHRBD() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Amend"
                    ' Amend edits the stored definition when there is one. Otherwise it edits a
                    ' fresh one.
                    If Not BO.HR.HRBD.Exists Then
                        _HRBD = BO.HR.HRBD.NewHRBD
                    Else
                        _HRBD = BO.HR.HRBD.GetHRBD
                    End If
                    BindBO()
                    MyBase.UIAmend()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return BO.HR.HRBD.Exists
    End Function
    Protected Overrides Sub Copy()

    End Sub
    ''' <summary>
    ''' Returns True once creation succeeds. An exception leaves it False.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        NewBO = False
        Try
            _HRBD = BO.HR.HRBD.NewHRBD
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _HRBD = BO.HR.HRBD.GetHRBD
            GetBO = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function
    ''' <summary>
    ''' Saves, rebinds and sends "Reset". An exception leaves the result False and skips both the
    ''' rebind and the reset.
    ''' </summary>
    Private Function SaveHRBD() As Boolean
        SaveHRBD = False
        Try
            _HRBD.Save()
            SaveHRBD = True
            BindBO()
            SendCmd("Reset")

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        HRBDBindingSource.DataSource = _HRBD
    End Sub

    ''' <summary>
    ''' Key focus and data focus both go to the same text box.
    ''' </summary>
    Protected Overrides Sub FocusFirstKey()
        IgnorePayrollConditionKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        IgnorePayrollConditionKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _HRBD.CancelEdit()
    End Sub
    Protected Overrides Sub ReportBO()

    End Sub
    Protected Overrides Sub TransferIn()

    End Sub

End Class
End Namespace
