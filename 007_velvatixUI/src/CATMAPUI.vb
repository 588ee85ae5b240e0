' Edits one CATMAP object, held in _obj through the _CATMAP property and shown through
' CATMAPBindingSource. The overridden new, get, copy and delete hooks all use the trimmed text of
' the FieldId box as the key. Each hook that replaces the object calls BindBO afterwards. Create
' is handled in two steps: RouteCommand opens a selector dialog named "Create", and DialogClosed
' reads its answer. CommitCommand either saves, when the state is DataAccept, or runs the command
' and clears the cached CATMAPInfoList after commands that change stored records.
Imports System.ComponentModel
Imports velvatix.Helper

Public Class CATMAPUI

    ''' <summary>
    ''' Opens on the field mapping the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' A null args or an empty ID loads the blank object, so the form has an object to bind in
        ' both cases.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _CATMAP = BO.CATMAP.GetCATMAP(args.ID)
        Else
            _CATMAP = BO.CATMAP.BlankCATMAP
        End If
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("CATMAP")
        End Get
    End Property

    ''' <summary>
    ''' The binding source keeps its old instance until BindBO runs, so every assignment here is
    ''' followed by BindBO.
    ''' </summary>
    Private Property _CATMAP() As BO.CATMAP
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.CATMAP)
            _obj = value
        End Set
    End Property

    Private Sub CATMAPUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim Cmd As Object = WP.Tag
        ' Complete runs only when SaveCATMAP returns True, so a failed save leaves the form in its
        ' editing state.
        If _state = State.DataAccept Then
            If SaveCATMAP() Then
                Complete(Cmd)
            End If
        Else
            Execute(Cmd)
            Select Case Cmd
                ' These commands can alter stored records, so the cached list is dropped and the
                ' next read reloads it.
                Case "Create", "Delete", "Copy", "Amend"
                    BO.CATMAPInfoList.InvalidateCache()
            End Select
        End If
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Create"
                    ' The dialog is named after cmd, so DialogClosed can match "Create" and build
                    ' the new object from the chosen category.
                    ValueSelector.SelectValue(BO.SimpleInfoLists.LookupAbleCodes, Me, SatResourceProxy.ResStr("Select lookup category"), cmd, Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return BO.CATMAP.Exists(FieldIdKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key typed in the FieldId box, is bound in place of the current
            ' object and opens in amend mode.
            Dim obj As BO.CATMAP = _CATMAP.CloneCATMAP(FieldIdKryptonTextBox.Text.Trim)
            _CATMAP = obj
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        ' Any exception is reported through SendMsg and gives False. Because result is set before
        ' BindBO, a failure during binding is reported but still returns True.
        Dim result As Boolean = False
        Try
            _CATMAP = BO.CATMAP.NewCATMAP(FieldIdKryptonTextBox.Text.Trim)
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
            _CATMAP = BO.CATMAP.GetCATMAP(FieldIdKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            BO.CATMAP.DeleteCATMAP(FieldIdKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Private Function SaveCATMAP() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits pending field edits before Save writes the object. An exception at
            ' either step returns False.
            _CATMAP.ApplyEdit()
            _CATMAP.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Protected Overrides Sub BindBO()
        CATMAPBindingSource.DataSource = _CATMAP
    End Sub
    Protected Overrides Sub FocusFirstKey()
        FieldIdKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        LookupCategoryKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _CATMAP.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report shows current data. The list becomes a single
        ' DataTable, with overwritten changes as the load option.
        BO.CATMAPInfoList.InvalidateCache()
        Dim l As List(Of BO.CATMAPInfo) = BO.CATMAPInfoList.GetCATMAPInfoList().ToList
        Dim shredder As New BO.ObjectShredder(Of BO.CATMAPInfo)()
        ' Shred objects into data tables.
        Dim result As New List(Of DataTable)
        result.Add(shredder.Shred(l, Nothing, LoadOption.OverwriteChanges))
        Return result
    End Function
    Protected Overrides Sub TransferIn()
        Try
            Dim QFD As New TIDL(Of BO.CATMAP)("FieldId", BO.CATMAP.BlankCATMAP, SatResourceProxy.ResStr("TransferInPrompt"))
            QFD.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub LookupCategoryKryptonTextBox_Validated(sender As Object, e As System.EventArgs) Handles LookupCategoryKryptonTextBox.TextChangedQueued
        ' Typing a lone "?" shows the LinkCode constants, one per line, as a hint.
        If LookupCategoryKryptonTextBox.Text = "?" Then
            ConfirmDialog.Confirm(String.Join(Environment.NewLine, BO.LinkSources.LinkCode.GetMyConst.ToArray))
        End If
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' A null sender is ignored and nothing happens.
            If Not Sender Is Nothing Then
                If TypeOf Sender Is ValueSelector Then
                    With CType(Sender, ValueSelector)
                        Select Case .Name
                            Case "Create"
                                ' OK with an empty ID sends the command back to the base Create.
                                ' OK with an ID that already exists shows a message and keeps the
                                ' current object. Any other ID creates, binds and amends a new
                                ' object. Cancel also falls back to the base Create.
                                If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                    Dim ID As String = .ReturnID
                                    If String.IsNullOrEmpty(ID) Then
                                        MyBase.RouteCommand(.Name)
                                    Else
                                        If BO.CATMAP.Exists(ID) Then
                                            SendMsg(String.Format(SatResourceProxy.ResStr("CreateAlreadyExists"), ID))
                                        Else
                                            _CATMAP = BO.CATMAP.NewCATMAP(ID)
                                            BindBO()
                                            UIAmend()
                                        End If
                                    End If
                                Else
                                    MyBase.RouteCommand("Create")
                                End If
                            Case Else
                                MyBase.DialogClosed(Sender, e)
                        End Select
                    End With
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
