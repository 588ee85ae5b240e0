' Provides the contact editing form. The form keeps one contact business object in the base
' class's shared object slot and binds it to its controls through a binding source. It answers the
' base class's data hooks for exists, new, get, copy, delete, save and cancel, using the trimmed
' text of the contact id box as the key. Commands arrive through the commit event. In data-accept
' state the edited object is saved and the command completed; otherwise the command is executed
' and, after create, delete, copy or amend, the cached contact list is invalidated.
Imports Csla.Validation
Imports System.Windows.Forms
Imports velvatix
Imports velvatix.Helper
Imports velvatix.Data.Configuration

Namespace LA
Public Class CNTUI
    Inherits velvatix.UI.UIGenPart

#Region " overrides "

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Contact")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("OD", False, Nothing)
        End Get
    End Property

#End Region

#Region " allowing for shorthand "

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _CNT = velvatix.BO.LA.CNT.BlankCNT()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _CNT = _CNT.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Typed view over the base class's untyped _obj; DirectCast throws if _obj holds anything
    ''' other than a contact.
    ''' </summary>
    Private Property _CNT() As velvatix.BO.LA.CNT
        Get
            Return DirectCast(_obj, velvatix.BO.LA.CNT)
        End Get
        Set(ByVal value As velvatix.BO.LA.CNT)
            _obj = value
        End Set
    End Property

#End Region

#Region " Load "

    Private Sub CNTUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Binds whichever object the constructor left, blank or fetched, before the UI is reset.
        BindBO()
        UIReset()
    End Sub

#End Region

#Region " Command handling "

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is read from WP.Tag and handled according to the current state.
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only when the save succeeded, so a failed save does not complete the
            ' command.
            If SaveCNT() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
            If cmd = "Create" _
            OrElse cmd = "Delete" _
            OrElse cmd = "Copy" _
            OrElse cmd = "Amend" Then
                ' These commands can change the set of contacts, so the cached info list is
                ' invalidated.
                BO.LA.CNTInfoList.InvalidateCache()
            End If
        End If
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "GoogleMaps"
                    Gizmox.WebGUI.Forms.Link.Open(_CNT.MyGooggelMapsURL)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region " Data access "

    Protected Overrides Function BOExists() As Boolean
        ' The key is trimmed, so " C01 " is checked as "C01"; the hooks below trim the key the
        ' same way.
        Return BO.LA.CNT.Exists(ContactIdKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone is given the key typed in the id box; it then replaces the current object
            ' and is rebound before the form enters amend mode.
            Dim clone As BO.LA.CNT = _CNT.CloneCNT(ContactIdKryptonTextBox.Text.Trim)
            _CNT = clone
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' _CNT and ok change only if the factory returns, so a failed create keeps the
            ' previous object bound and returns False.
            _CNT = BO.LA.CNT.NewCNT(ContactIdKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _CNT = BO.LA.CNT.GetCNT(ContactIdKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            BO.LA.CNT.DeleteCNT(ContactIdKryptonTextBox.Text.Trim)
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Private Function SaveCNT() As Boolean
        Dim ok As Boolean = False
        Try
            ' Pending edits are committed before Save. Save returns the saved object, which
            ' replaces the held reference and is rebound.
            _CNT.ApplyEdit()
            _CNT = _CNT.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

#End Region

#Region " Object specifics "

    Protected Overrides Sub BindBO()
        CNTBindingSource.DataSource = _CNT
    End Sub
    Protected Overrides Sub FocusFirstKey()
        ContactIdKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        FirstNameKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _CNT.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return BO.LA.CNTInfoList.GetMyReportDataset
    End Function
    Protected Overrides Sub TransferIn()
        Try
            ' The transfer-in dialog is keyed on the ContactId field and starts from a blank
            ' contact.
            Dim tidl As New TIDL(Of BO.LA.CNT)("ContactId", BO.LA.CNT.BlankCNT, SatResourceProxy.ResStr("TransferInPrompt"))
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
