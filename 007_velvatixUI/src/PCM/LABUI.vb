' Edits the one stored set of system labels on top of the UIGenPart base, which drives the screen
' through the overridden hooks. The constructor fetches the labels object, and the Load handler
' binds it and resets the screen. Each fetch, create or save replaces the object held in the
' base's _obj and rebinds it to LabelsBindingSource. A commit either saves and completes the
' command taken from WP.Tag, or hands that command to Execute, depending on the base state.
Imports LI = velvatix.BO.PCM

Namespace PCM
Public Class LABUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("System Labels")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base's _obj field; reads and writes pass straight through, so the base
    ''' and this class share one labels instance.
    ''' </summary>
    Private Property _Labels() As LI.Labels
        Get
            Return _obj
        End Get
        Set(ByVal Value As LI.Labels)
            _obj = Value
        End Set
    End Property

    ''' <summary>The entity has one labels: the screen shows it as stored (empty where it is not yet).</summary>
    Public Sub New()
        InitializeComponent()
        _Labels = LI.Labels.GetLabels
    End Sub

    Private Sub PCMLabelsUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim command As Object = WP.Tag
        ' A commit saves only in the DataAccept state; if saving fails, Complete is skipped.
        If (_state = State.DataAccept) Then
            If (SavePOLabels()) Then
                Complete(CStr(command))
            End If
        Else
            Execute(CStr(command))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' These commands can change the stored labels, so they clear the cached LabelInfo
            ' data.
            Case "Create", "Delete", "Copy", "Amend"
                LI.LabelInfo.InvalidateCache()
        End Select
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Amend"
                    UIAmend()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
 
    Protected Overrides Function BOExists() As Boolean
        Return LI.Labels.Exists
    End Function

    Protected Overrides Sub Copy()
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ok = False
        Try
            _Labels = LI.Labels.NewPCMLabels
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok = False
        Try
            _Labels = LI.Labels.GetLabels
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean

    End Function

    Private Function SavePOLabels() As Boolean
        Dim ok = False
        Try
            _Labels.ApplyEdit()
            ' Save returns an object that replaces the held one and is rebound below, so the form
            ' shows the saved result.
            _Labels = _Labels.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        LabelsBindingSource.DataSource = _Labels
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Level0KryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Level0KryptonTextBox.Focus()
    End Sub


    Protected Overrides Sub CancelEdit()
        _Labels.CancelEdit()
    End Sub

    Protected Overrides Sub TransferIn()
    End Sub
End Class
End Namespace
