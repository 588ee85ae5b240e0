' A form part that edits one BO.PI.BD record through BDBindingSource. On load it binds the stored
' record, resets the UI and shows PostRoughImmediately only in rough mode "2". Commands come
' through RouteCommand and CommitCommand, and the command name is read from WP.Tag. Methods that
' replace the record call BindBO afterwards so the bound controls show the new instance.
Imports velvatix.Helper
Imports velvatix.Helper.SatResourceProxy
Namespace PI
Public Class BDICUI

#Region " Identification "

    Public Overrides Function GetIdValue() As Object

        Return "BDIC"
    End Function

    ''' <summary>
    ''' Typed view over the inherited _obj field. CType throws InvalidCastException if _obj holds
    ''' any other type.
    ''' </summary>
    Private Property _BDIC() As BO.PI.BD
        Get
            Return CType(_obj, BO.PI.BD)
        End Get
        Set(ByVal value As BO.PI.BD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens on the current entity's settings (empty ones while none are on file).</summary>
    Public Sub New()
        InitializeComponent()
        _BDIC = BO.PI.BD.GetBD()
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Business Definition")
        End Get
    End Property

#End Region

#Region " Populate BO & Commit Command "

    Private Sub BDICUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ErrorProvider reads errors from the binding source's current object, so it follows
        ' whatever BindBO assigns later.
        ErrorProvider1.DataSource = Me.BDBindingSource
        ' When no record exists, the instance created in the constructor stays bound.
        If BO.PI.BD.Exists Then
            _BDIC = BO.PI.BD.GetBD
        End If
        BindBO()
        UIReset()

        ' RoughMode is compared as a string. "2" shows the option and any other value hides it.
        If BO.LA.LDInfo.GetLDInfo.RoughMode = "2" Then
            PostRoughImmediately.Visible = True
        Else
            PostRoughImmediately.Visible = False
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' Complete runs only when SaveBD returns True, so a failed save never completes the
        ' command.
        If _state = State.DataAccept Then
            If SaveBD() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
            ' BDInfo's cache is cleared only after commands that add or remove a record.
            If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then
                BO.PI.BDInfo.InvalidateCache()
            End If
        End If
    End Sub

#End Region

#Region " BO Command "
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "Amend"
                ' Amend works before any Create by editing a new instance. Exit Sub skips the base
                ' routing that all other commands reach.
                If Not BO.PI.BD.Exists Then
                    _BDIC = BO.PI.BD.NewBD()
                Else
                    _BDIC = BO.PI.BD.GetBD
                End If
                BindBO()
                MyBase.UIAmend()
                Exit Sub
        End Select
        MyBase.RouteCommand(cmd)
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.PI.BD.Exists()
    End Function

    Protected Overrides Function NewBO() As Boolean
        Dim bCreated As Boolean = False
        ' Exceptions are shown through SendMsg and turned into False. This pattern repeats in
        ' GetBO and DeleteBO.
        Try
            _BDIC = velvatix.BO.PI.BD.NewBD()
            bCreated = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return bCreated
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim bFound As Boolean = False
        Try
            _BDIC = velvatix.BO.PI.BD.GetBD
            bFound = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return bFound
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim bDeleted As Boolean = False
        Try
            velvatix.BO.PI.BD.DeleteBD()
            bDeleted = True
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return bDeleted
    End Function

    Private Function SaveBD() As Boolean
        Dim bSaved As Boolean = False
        Try
            ' Save returns the saved object, which replaces the edited one. If Save throws, _BDIC
            ' keeps the unsaved instance and no "Reset" is sent.
            _BDIC = _BDIC.Save()
            bSaved = True
            BindBO()
            SendCmd("Reset")
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return bSaved
    End Function

#End Region

#Region " UIGenPart implementaion "

    Protected Overrides Sub BindBO()
        BDBindingSource.DataSource = _BDIC
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ' Both focus methods target the same text box.
        Me.CurrentPeriodTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.CurrentPeriodTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _BDIC.CancelEdit()
    End Sub

#End Region

  
    Private Sub WP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WP.Click

    End Sub
     
End Class
End Namespace
