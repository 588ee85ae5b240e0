' Edits a single WOTP record held in the shared _obj field and bound to the form through
' WOTPBindingSource. The constructor loads a record by id or falls back to a blank one. The
' overridden hooks create, fetch, delete, copy and check the record by the trimmed key in
' WoTypeKryptonTextBox. A commit either saves the record or runs the command stored in WP.Tag.
' Errors are caught and passed to SendMsg, and the Boolean results report whether the step
' succeeded.
Imports Gizmox.WebGUI.Forms
Namespace CSM
Public Class WOTPUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return (Global.velvatix.Helper.SatResourceProxy.ResStr("WOTP"))
        End Get
    End Property

    ''' <summary>
    ''' Typed view over _obj, so anything that reads or writes _obj sees this same record.
    ''' </summary>
    Private Property _WOTP() As velvatix.BO.CSM.WOTP
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.CSM.WOTP)
            _obj = value
        End Set
    End Property


    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Setting a blank record first means the form always has an object to bind, even when no
        ' id is given or the lookup throws, since that error is only logged.
        _WOTP = velvatix.BO.CSM.WOTP.BlankWOTP()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _WOTP = _WOTP.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOTPUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Binding comes before UIReset, so the reset starts with the loaded record in the binding
        ' source.
        BindBO()
        Me.UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim myCmd As Object = WP.Tag

        ' In DataAccept state the commit saves, and the command from WP.Tag completes only when
        ' SaveWOTP returns True. In any other state the command is executed instead.
        If _state = State.DataAccept Then
            If SaveWOTP() Then
                Complete(myCmd)
            End If
        Else
            Execute(myCmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these four commands clear the cached WOTPInfoList. Other commands leave the
            ' cache as it is.
            Case "Create", "Delete", "Copy", "Amend"
                velvatix.BO.CSM.WOTPInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.CSM.WOTP.Exists(WoTypeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key typed in WoTypeKryptonTextBox, is rebound, and the form
            ' moves straight into amend mode.
            _WOTP = _WOTP.CloneWOTP(WoTypeKryptonTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim myOK As Boolean = False
        Try
            _WOTP = velvatix.BO.CSM.WOTP.NewWOTP(WoTypeKryptonTextBox.Text.Trim)
            ' myOK becomes True only after NewWOTP returns, so a thrown error yields False and
            ' leaves _WOTP unchanged.
            myOK = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return myOK
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim myOK As Boolean = False
        Try
            _WOTP = velvatix.BO.CSM.WOTP.GetWOTP(WoTypeKryptonTextBox.Text.Trim)
            myOK = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return myOK
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim myOK As Boolean = False
        Try
            ' Deletes by the typed key rather than the bound object, and the binding is not
            ' changed here.
            velvatix.BO.CSM.WOTP.DeleteWOTP(WoTypeKryptonTextBox.Text.Trim)
            myOK = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return myOK
    End Function

    Private Function SaveWOTP() As Boolean
        Dim myOK As Boolean = False
        Try
            ' ApplyEdit commits pending edits to the object before Save, and the rebind afterwards
            ' shows the saved state.
            _WOTP.ApplyEdit()
            _WOTP.Save()
            myOK = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return myOK
    End Function

    Protected Overrides Sub BindBO()
        Me.WOTPBindingSource.DataSource = _WOTP
    End Sub

    Protected Overrides Sub FocusFirstKey()
        WoTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WOTP.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return velvatix.BO.CSM.WOTPInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Opens a transfer dialog for WOTP records keyed on the WoType property. It is seeded
            ' with a blank record and a localized prompt.
            Dim tid = New TIDL(Of velvatix.BO.CSM.WOTP)("WoType", velvatix.BO.CSM.WOTP.BlankWOTP, Global.velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            tid.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
