' Provides an editing screen for one OG business object on top of the shared UIGenPart screen
' behaviour, keyed by the text in RoleIdTextBox. The constructor starts from a blank OG and
' fetches a stored one when an ID is passed in, and Load then binds it to OGBindingSource. The
' override methods create, fetch, copy, delete, save or cancel the object and rebind after each
' change. Committing either saves pending data or runs the command held in WP.Tag. Create, Delete
' and Copy clear the OGInfoList cache so that later lists are reread.
Imports velvatix.UsrMan
Imports Csla
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI.PS
Imports Gizmox.WebGUI.Common.Resources

Namespace PS
Public Class OGUI
    Inherits UIGenPart


    ''' <summary>
    ''' Shadows the inherited _obj with an OG-typed view, so both names read and write the same
    ''' field.
    ''' </summary>
    Private Shadows Property _OG() As OG
        Get
            Return _obj
        End Get
        Set(ByVal value As OG)
            _obj = value
        End Set
    End Property
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _OG = OG.BlankOG
        ' The blank OG is only used to call GetBO, and its result replaces it.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub OGUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub

    Public Overrides ReadOnly Property Image As ResourceHandle
        Get
            Return velvatixRes.ResImg("imgOG", False, Nothing)
        End Get
    End Property

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' In DataAccept state Complete runs only after a successful save, so a failed save keeps
        ' the user's edits on screen.
        If _state = velvatix.UI.UIGenPart.State.DataAccept Then
            If SaveOG() Then
                Complete(cmd)
            End If
        Else '   'state=command accept
            Execute(cmd)
            Select Case cmd
                Case "Create", "Delete", "Copy" : OGInfoList.InvalidateCache()
            End Select

        End If
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return OG.Exists(RoleIdTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone key is uppercased, while NewOG and GetOG take the trimmed text as typed.
            _OG = _OG.Cloneog(RoleIdTextBox.Text.Trim.ToUpper)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        ' Returns True only when NewOG does not throw, and any exception is reported through
        ' SendMsg.
        Dim res As Boolean = False
        Try
            _OG = OG.NewOG(RoleIdTextBox.Text.Trim)
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim res As Boolean = False
        Try
            _OG = OG.GetOG(RoleIdTextBox.Text.Trim)
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim res As Boolean = False
        Try
            OG.DeleteOG(Trim(RoleIdTextBox.Text.Trim))
            res = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function
    Private Function SaveOG() As Boolean
        Dim res As Boolean = False
        Try
            _OG.ApplyEdit()
            ' Csla Save returns a new instance, so the field must be replaced and rebound, or the
            ' form would keep editing the stale object.
            _OG = _OG.Save()
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function
    Protected Overrides Sub BindBO()
        OGBindingSource.DataSource = _OG
    End Sub
    Protected Overrides Sub FocusFirstKey()
        RoleIdTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        RoleNameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _OG.CancelEdit()

    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' Clearing the cache first makes the report read current data, which is then shredded into
        ' a single DataTable.
        OGInfoList.InvalidateCache()
        Dim lst = (From ad As OGInfo In OGInfoList.GetOGInfoList Select ad).ToList
        Dim shredder As New ObjectShredder(Of OGInfo)
        Dim rep As New List(Of DataTable)
        rep.Add(shredder.Shred(lst, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return rep

    End Function

    Protected Overrides Sub TransferIn()
        Try
            Dim TID As New TIDL(Of OG)("RoleId", OG.BlankOG(), SatResourceProxy.ResStr("TransferInPrompt"))
            TID.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
