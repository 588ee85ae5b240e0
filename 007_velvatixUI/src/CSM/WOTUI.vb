' Hosts the editing form for one WOT record, whose key is the text in the WoType box. The
' UIGenPart base class drives the commands and the form's states, and calls these overrides to
' create, fetch, copy, delete and save the record under that key. After each call that replaces
' the object, the form rebinds WOTBindingSource so the controls show it. On commit, the form
' either saves and then completes the command held in WP.Tag, or simply executes that command.
' Failures are shown through SendMsg and reported as False, not thrown.
Imports Gizmox
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports QDBO
Imports velvatix.BO.CSM

Namespace CSM
Public Class WOTUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WOT")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the base class's _obj, so every override reads and writes the object the base
    ''' class works with.
    ''' </summary>
    Private Property _WOT() As WOT
        Get
            Return Me._obj
        End Get
        Set(ByVal value As WOT)
            Me._obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _WOT = WOT.BlankWOT()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' GetBO is called on the blank instance; if it throws, the error is logged and the
                ' blank record stays bound.
                _WOT = _WOT.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WOTUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding comes first, so the record chosen in the constructor is on the form before
        ' UIReset runs.
        Me.BindBO()
        Me.UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' In the DataAccept state the pending command completes only after SaveWOT succeeds, so a
        ' failed save does not complete it.
        Dim cmd As Object = WP.Tag
        If Me._state = State.DataAccept Then
            If Me.SaveWOT Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
        End If
    End Sub

#Region " InvalidateInfoList "

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these commands change which WOT records exist, so only they clear the cached
            ' WOTInfoList.
            Case "Create", "Delete", "Copy", "Amend"
                WOTInfoList.InvalidateCache()
        End Select
    End Sub

#End Region

#Region " Create and Get "

    Protected Overrides Function BOExists() As Boolean
        Return WOT.Exists(Me.WoTypeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy takes the key now typed in the text box, then the form enters amend mode so
            ' the copy can be edited before saving.
            Me._WOT = Me._WOT.CloneWOT(WoTypeKryptonTextBox.Text.Trim())
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim success As Boolean = False
        Try
            Me._WOT = WOT.NewWOT(Me.WoTypeKryptonTextBox.Text.Trim)
            success = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False
        Try
            Me._WOT = WOT.GetWOT(Me.WoTypeKryptonTextBox.Text.Trim)
            success = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

#End Region

#Region " Delete and Save "

    Protected Overrides Function DeleteBO() As Boolean
        Dim success As Boolean = False
        Try
            WOT.DeleteWOT(Me.WoTypeKryptonTextBox.Text.Trim)
            success = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

    Private Function SaveWOT() As Boolean
        Dim success As Boolean = False
        Try
            ' ApplyEdit commits the pending edits before Save persists them, and the rebind
            ' afterwards shows the saved object.
            Me._WOT.ApplyEdit()
            Me._WOT.Save()
            success = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

#End Region

    Protected Overrides Sub BindBO()
        WOTBindingSource.DataSource = Me._WOT
    End Sub

#Region " UI Level Focus and Cancel "

    Protected Overrides Sub FocusFirstKey()
        Me.WoTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Rolls back unsaved edits on the bound object.
        Me._WOT.CancelEdit()
    End Sub

#End Region

#Region " Reporting "

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return WOTInfoList.GetMyReportDataset()
    End Function

#End Region

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog is given the key field name and a blank WOT as its template.
            Dim frm As New velvatix.UI.TIDL(Of WOT)("WoType", WOT.BlankWOT(), SatResourceProxy.ResStr("TransferInPrompt"))
            frm.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
