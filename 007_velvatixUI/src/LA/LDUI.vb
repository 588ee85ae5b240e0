' Provides the edit screen for a single ledger definition object on top of the shared UIGenPart
' part. The constructor and Load handler fetch the stored definition, bind it to LDBindingSource
' and reset the UI. The overridden members give the base part its existence check, create, fetch
' and cancel operations. A commit in the DataAccept state saves the object and rebinds the
' returned instance. Every change to the object goes through _LD, which reads and writes the base
' field _obj.
Imports velvatix.BO.LA
Imports velvatix.helper
Imports Csla

Namespace LA
Public Class LDUI
    Inherits velvatix.UI.UIGenPart

#Region "COMPONENT PART TITLE"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Ledger Definition")
        End Get
    End Property
#End Region

#Region "PRIVATE OBJECT"
    Public Sub New()
        InitializeComponent()
        _LD = velvatix.BO.LA.LD.GetLD()
    End Sub

    ''' <summary>
    ''' Assigning here replaces the object the base part holds in _obj.
    ''' </summary>
    Private Property _LD() As velvatix.BO.LA.LD
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.LA.LD)
            _obj = value
        End Set
    End Property
#End Region

#Region "METHODS incl Events"
    Private Sub LDUI_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Me.Load

        ' Only re-fetches when a definition is stored; otherwise the instance bound in the
        ' constructor stays.
        If velvatix.BO.LA.LD.Exists Then
            _LD = velvatix.BO.LA.LD.GetLD()
        End If

        BindBO()

        UIReset()

        SetNavBehaviours(Me.LDNavigator)

        Me.LDNavigator.SelectedItem = Me.navGeneral

    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim orgCommand As String
        ' WP.Tag holds the command that started the work. It is completed after a successful save,
        ' or executed directly outside DataAccept.
        orgCommand = CType(Me.WP.Tag, String)
        If _state = UIGenPart.State.DataAccept Then
            ' A failed save is already reported by SaveLD, so Complete is skipped and the part
            ' keeps its state.
            If SaveLD() Then
                Complete(orgCommand)
            End If
        Else
            Execute(orgCommand)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try
            Select Case cmd
                Case "Amend"

                    ' Amend works either way: it creates a definition when none is stored,
                    ' otherwise it edits the stored one.
                    If Not velvatix.BO.LA.LD.Exists Then
                        _LD = velvatix.BO.LA.LD.NewLD()
                    Else
                        _LD = velvatix.BO.LA.LD.GetLD()
                    End If

                    BindBO()
                    MyBase.UIAmend()

                Case Else

                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            ' Exceptions from fetching, creating or base routing are reported, not rethrown.
            SendMsg(ex)
        End Try
    End Sub

#Region "STAGE PARENT OVERRIDING"
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.LA.LD.Exists
    End Function

    Protected Overrides Sub Copy()

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False


        Try
            _LD = velvatix.BO.LA.LD.NewLD()
            ' result is set before BindBO, so a binding failure is reported yet True is still
            ' returned.
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _LD = LD.GetLD()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return result
    End Function

    Private Function SaveLD() As Boolean
        Dim result As Boolean = False
        Try
            ' Save returns the saved instance, so it replaces _LD and is rebound. Otherwise the
            ' form would keep showing the pre-save object.
            _LD = _LD.Save()
            result = True
            BindBO()
            SendCmd("Reset")
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return result
    End Function

    Protected Overrides Sub BindBO()
        LDBindingSource.DataSource = _LD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CurrentPeriodTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        CurrentPeriodTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' The cast reaches CSLA's CancelEdit, which rolls back uncommitted edits on the bound
        ' object.
        CType(_LD, Csla.Core.BusinessBase).CancelEdit()
    End Sub
    Protected Overrides Sub ReportBO()

    End Sub
    Protected Overrides Sub TransferIn()

    End Sub
#End Region

#Region "UI CONTROL SPECIFIC METHOD"

    Private Shared Sub SetNavBehaviours(ByVal nav As Gizmox.WebGUI.Forms.TabControl)
        For Each item As Object In nav.TabPages
            ' Tab pages are iterated as Object, so AutoScroll is set through late binding.
            item.AutoScroll = True
        Next
    End Sub

    Private Sub TextBox_Enter(sender As System.Object, e As System.EventArgs) Handles DiSequenceTextBox.Enter, JLFormatTextBox.Enter
        ' Only while the object is editable does focusing one of these boxes bring its tab page
        ' forward.
        If _uiStage = PartStages.BO_EDITABLE Then
            TabControlExtension.ShowPageContainsControl(sender)
        End If
    End Sub

#End Region

#End Region


End Class
End Namespace
