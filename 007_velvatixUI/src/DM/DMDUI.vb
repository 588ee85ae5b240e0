' Edits the single document management definition through a bound form, loading the stored
' definition if one exists and otherwise showing a blank one. Every change of the working object
' goes through _DMD and is followed by BindBO, which points DMDBindingSource at it. RouteCommand
' handles Amend and passes other commands to the base class. CommitCommand either saves and
' completes the pending command or runs it directly.
Option Strict Off
Option Explicit On

Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper


Namespace DM
Public Class DMDUI

    ''' <summary>
    ''' Typed access to _obj, holding the definition the form is bound to.
    ''' </summary>
    Private Property _DMD As BO.DM.DMD
        Get
            Return _obj
        End Get
        Set(value As BO.DM.DMD)
            _obj = value
        End Set
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Document Management Definition")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("imgDocument")
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        _DMD = BO.DM.DMD.NewDMD
    End Sub

    Private Sub DMDUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' When no definition exists, the form shows the blank one made with the screen until
        ' Amend creates one.
        If BO.DM.DMD.Exists Then
            _DMD = BO.DM.DMD.GetDMD
        End If
        BindBO()
        UIReset()
    End Sub

    ''' <summary>
    ''' The command name comes from WP.Tag; in DataAccept state it completes only if the save
    ''' succeeds, so a failed save leaves the form open with the error shown.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            If SaveDMD() Then Complete(cmd)
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub RouteCommand( Byval cmd as String)
        Try
            Select cmd 'handle all admissible UI commands in this Select Case statement
                Case "Amend"
                    ' Amend reloads the stored definition rather than reusing the one on screen,
                    ' so edits not yet saved are replaced.
                    If Not BO.DM.DMD.Exists Then
                        _DMD = BO.DM.DMD.NewDMD
                    Else
                        _DMD = BO.DM.DMD.GetDMD
                    End If
                    BindBO()
                    UIAmend()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return BO.DM.DMD.Exists
    End Function

    Protected Overrides Sub Copy()
        'Do nothing on Copy
    End Sub

    ''' <summary>
    ''' True is set before binding, so if BindBO throws, the error is shown and True is still
    ''' returned.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim CommandCompleted As Boolean = False
        Try
            _DMD = BO.DM.DMD.NewDMD
            CommandCompleted = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return CommandCompleted
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim CommandCompleted As Boolean = False
        Try
            _DMD = BO.DM.DMD.GetDMD
            CommandCompleted = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return CommandCompleted
    End Function

    Private Function SaveDMD() As Boolean
        Dim CommandCompleted As Boolean = False
        Try
            ' Rebinding after the save shows the object's state as Save left it.
            _DMD.Save()
            CommandCompleted = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try
        Return CommandCompleted
    End Function

    Protected Overrides Sub BindBO()
        DMDBindingSource.DataSource = _DMD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        MonitoringLocTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        MonitoringLocTextBox.Focus()
    End Sub
    
    Protected Overrides Sub CancelEdit()
        ' Reverts edits on the bound object itself; nothing is reloaded from storage.
        _DMD.CancelEdit()
    End Sub

End Class
End Namespace
