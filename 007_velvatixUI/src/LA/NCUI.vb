' Edits one NC record, keyed by the category and code text boxes, as a UIGenPart form. The
' overridden hooks (exists, new, get, delete, copy) read those boxes, and each hook that replaces
' the record rebinds NCBindingSource so the fields show it. On commit, the DataAccept state saves
' the record before completing the command, and any other state hands the command to Execute.
' Create, Delete and Copy clear the NCInfoList cache so that later list reads fetch fresh data.
Imports velvatix.Helper
Imports velvatix.BO.LA
Imports velvatix.BO
Namespace LA
Public Class NCUI
    Inherits UIGenPart
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Analysis Code")
        End Get
    End Property
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _NC = velvatix.BO.LA.NC.BlankNC()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _NC = _NC.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the base _obj. Setting it does not rebind, so every hook that assigns it calls
    ''' BindBO afterwards.
    ''' </summary>
    Private Property _NC() As NC
        Get
            Return DirectCast(_obj, NC)
        End Get
        Set(ByVal value As NC)
            _obj = value
        End Set
    End Property

    Private Sub NCUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
        SetTextBoxLen()
    End Sub

    Private Sub SetTextBoxLen()
        ' A missing dictionary or a missing "NC.Name" key leaves the designer's MaxLength in
        ' place.
        Dim dic As Dictionary(Of String, Integer) = LenDefinitions.GetDic
        If dic Is Nothing Then
            Exit Sub
        End If
   
        If dic.ContainsKey("NC.Name") Then
            NameTextBox.MaxLength = dic("NC.Name")
        End If
    End Sub

    Private Sub CODE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeTextBox.Enter
        ' Before a code is typed, NCLink receives the current category, trimmed and upper-cased,
        ' as its source code.
        NCLink.LinkSourceCode = CategoryTextBox.Text.Trim.ToUpper()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is carried in WP.Tag.
        Dim cmd As Object = Me.WP.Tag
        Select Case _state
            Case State.DataAccept
                ' Complete runs only after a successful save. On failure the error has already
                ' been sent and the state stays unchanged.
                If Me.SaveNC() Then
                    Me.Complete(CStr(cmd))
                End If
            Case Else
                Me.Execute(CStr(cmd))
        End Select
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy"
                NCInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return NC.Exists(CategoryTextBox.Text.Trim, CodeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes its new key from the boxes, with the category upper-cased. If it
            ' throws, the current record stays bound and the form is not amended.
            Dim dst As NC = _NC.CloneNC(CategoryTextBox.Text.Trim.ToUpper, CodeTextBox.Text.Trim)
            _NC = dst
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' ok is set before BindBO, so an exception raised while binding is sent but the function
        ' still returns True.
        Dim ok As Boolean = False
        Try
            _NC = NC.NewNC(CategoryTextBox.Text.Trim, CodeTextBox.Text.Trim)
            ok = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _NC = NC.GetNC(CategoryTextBox.Text.Trim, CodeTextBox.Text.Trim)
            ok = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            NC.DeleteNC(CategoryTextBox.Text.Trim(), CodeTextBox.Text.Trim)
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveNC() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits pending field edits before Save. Save returns the stored object,
            ' which replaces _NC and is rebound.
            _NC.ApplyEdit()
            _NC = _NC.Save()
            ok = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        NCBindingSource.DataSource = Me._NC
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CategoryTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        NameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _NC.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The cache is cleared first so the report lists current rows. ObjectShredder turns the
        ' NCInfo list into a single DataTable, the only entry returned.
        NCInfoList.InvalidateCache()
        Dim info As List(Of NCInfo) = NCInfoList.GetNCInfoList().ToList
        Dim V2Data As New ObjectShredder(Of NCInfo)
        Dim dataSets As New List(Of DataTable)
        dataSets.Add(V2Data.Shred(info, Nothing, LoadOption.OverwriteChanges))
        Return dataSets
    End Function

    Protected Overrides Sub TransferIn()
        Try
            NCInfoList.InvalidateCache()
            ' Category and Code are the key fields of the transfer dialog, and a blank NC serves
            ' as its template.
            Dim fd() As String = New String() {"Category", "Code"}
            Dim dg As New TIDL(Of NC)(fd, NC.BlankNC(""), SatResourceProxy.ResStr("TransferInPrompt"))
            dg.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
