' A Windows Forms part, built on UIGenPart, for viewing and editing one WHD record. It fetches the
' record by id when built and binds it to WHDBindingSource, then fills in the base class's hooks
' for create, fetch, copy, delete, cancel, transfer-in and report. On a commit command in the
' DataAccept state it saves and then completes the command; in any other state it executes it.
' Each bind also refreshes the action links from the info list, and that list's cache is cleared
' after commands that change records.
Imports velvatix.BO
Imports velvatix.BO.WF
Imports velvatix.UI.UIGenPart
Imports velvatix.Helper

Namespace WF
Public Class WHDUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WHD")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of _obj; reads and writes go straight through, so the base class and this part
    ''' always work on the same object.
    ''' </summary>
    Private Property _WHD() As WHD
        Get
            Return _obj
        End Get
        Set(ByVal value As WHD)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starting from a blank record keeps _WHD set even when no id is given or the fetch
        ' throws; a failed fetch is only logged, so the form opens blank.
        _WHD = WHD.BlankWHD()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _WHD = WHD.GetWHD(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WHDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim aCmd = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only if the save succeeded; on failure SaveWHD has already shown the
            ' error and the part stays in DataAccept.
            If SaveWHD() Then
                Complete(aCmd)
            End If
        Else
            Execute(aCmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these commands clear the info list cache, so later Detail lookups and link
        ' refreshes see the changed records.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            WHDInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Detail"
                    ' Any error, including a failed lookup for the current code, is reported
                    ' through SendMsg rather than thrown.
                    SendCmd("WDT", WHDInfoList.GetWHDInfo(_WHD.Code))
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return WHD.Exists(CodeKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code typed in the key box, replaces the bound record and
            ' switches the form into amend mode.
            Dim WHD As WHD = _WHD.CloneWHD(CodeKryptonTextBox.Text.Trim())
            _WHD = WHD
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' Each hook returns False unless its call completes; on an exception _WHD keeps the
        ' previous record.
        NewBO = False
        Try
            _WHD = WHD.NewWHD(CodeKryptonTextBox.Text.Trim())
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _WHD = WHD.GetWHD(CodeKryptonTextBox.Text.Trim())
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            WHD.DeleteWHD(CodeKryptonTextBox.Text.Trim())
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Private Function SaveWHD() As Boolean
        SaveWHD = False
        Try
            ' ApplyEdit commits pending edits before Save, and the object Save returns replaces
            ' _WHD before rebinding.
            _WHD.ApplyEdit()
            _WHD = _WHD.Save()
            SaveWHD = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        WHDBindingSource.DataSource = _WHD
        DecorateLinks()
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WHD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return WHDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is keyed on the Code field with a blank record as its template, and Using
            ' disposes it once it closes.
            Using tidl As New TIDL(Of BO.WF.WHD)("Code", WHD.BlankWHD, SatResourceProxy.ResStr("TransferInPrompt"))
                tidl.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub DecorateLinks()
        If Not _WHD Is Nothing Then
            ' All ten links share one list of form actions for the current code.
            Dim InfoList As List(Of PFAInfo) = WHDInfoList.GetWHDInfo(_WHD.Code).GetFormActions()
            SubmitLink1.LinkSource = InfoList
            SubmitLink2.LinkSource = InfoList
            SubmitLink3.LinkSource = InfoList
            SubmitLink4.LinkSource = InfoList
            SubmitLink5.LinkSource = InfoList
            CompleteLink1.LinkSource = InfoList
            CompleteLink2.LinkSource = InfoList
            CompleteLink3.LinkSource = InfoList
            CompleteLink4.LinkSource = InfoList
            CompleteLink5.LinkSource = InfoList
        End If
    End Sub

End Class
End Namespace
