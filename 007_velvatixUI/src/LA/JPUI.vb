' Edits one journal preset record, identified by a journal type and a line number, inside the
' command flow inherited from UIGenPart. The record is held in the inherited _obj through the _JP
' property, and each create, fetch, copy or save replaces it and rebinds JPBindingSource so the
' controls show the new instance. Copy, NewBO, GetBO and DeleteBO first check that the line number
' is an integer, then call the shared JP methods and pass any exception to SendMsg instead of
' letting it escape.
Imports velvatix.Helper.ExceptionThower
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.BO

Namespace LA
Public Class JPUI
    Inherits UIGenPart

#Region "Constructors"
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starting from a blank record means _JP is set even when no id is given or the lookup
        ' below fails.
        _JP = velvatix.BO.LA.JP.BlankJP()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _JP = _JP.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wraps the inherited _obj, so the base class and this part always work on the same record.
    ''' </summary>
    Private Property _JP() As JP
        Get
            Return _obj
        End Get
        Set(ByVal value As JP)
            _obj = value
        End Set
    End Property
#End Region

#Region "Overrides"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Journal Preset")
        End Get
    End Property

    Private Sub JPUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cm As Object = WP.Tag
        ' In DataAccept state a commit means save, and Complete runs only after a successful save,
        ' so a failed save leaves the command unfinished.
        If _state = State.DataAccept Then
            If SaveJP() Then
                Complete(cm)
            End If
        Else
            Execute(cm)
            ' Only these commands change which presets exist, so only they clear the cached line
            ' list.
            If cm = "Create" OrElse cm = "Delete" OrElse cm = "Copy" Then
                JPLInfoList.InvalidateCache()
            End If
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' A non-integer line number such as "1a" is reported as not existing, and no lookup is
        ' made.
        If Not LineNoTextBox.Text.isInteger Then
            Return False
        End If
        Return JP.Exists(JrnalTypeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            If Not LineNoTextBox.Text.isInteger Then
                BusinessRuleStop(SatResourceProxy.ResStr("Line number is not a number"))
            End If
            ' Only the copy uppercases the journal type; NewBO and GetBO pass it trimmed but in
            ' the case typed.
            Dim JP As JP = _JP.CloneJP(JrnalTypeTextBox.Text.Trim.ToUpper, LineNoTextBox.Text.Trim)
            _JP = JP
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        NewBO = False
        Try
            If Not LineNoTextBox.Text.isInteger Then
                BusinessRuleStop(SatResourceProxy.ResStr("Line number is not a number"))
            End If
            _JP = JP.NewJP(JrnalTypeTextBox.Text.Trim, LineNoTextBox.Text.Trim())
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            If Not LineNoTextBox.Text.isInteger Then
                BusinessRuleStop(SatResourceProxy.ResStr("Line number is not a number"))
            End If
            _JP = JP.GetJP(JrnalTypeTextBox.Text.Trim, LineNoTextBox.Text.Trim())
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            If Not LineNoTextBox.Text.isInteger Then
                BusinessRuleStop(SatResourceProxy.ResStr("Line number is not a number"))
            End If
            JP.DeleteJP(JrnalTypeTextBox.Text.Trim, LineNoTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function
#End Region

#Region "Methods"
    Private Function SaveJP() As Boolean
        SaveJP = False
        Try
            ' Pending edits are applied before saving, and the object returned by Save replaces
            ' _JP so the next rebinding shows the stored state.
            _JP.ApplyEdit()
            _JP = _JP.Save()
            SaveJP = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        JPBindingSource.DataSource = _JP
    End Sub

    Protected Overrides Sub FocusFirstKey()
        JrnalTypeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        LinePromptTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _JP.CancelEdit()
    End Sub

#End Region

#Region "Report"
    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' The cache is cleared first so the report lists the current presets rather than an
        ' earlier snapshot.
        JPInfoList.InvalidateCache()
        Dim l As List(Of JPInfo) = JPInfoList.GetJPInfoList.ToList
        Dim tb As New ObjectShredder(Of JPInfo)
        Dim ret As New List(Of DataTable)
        ret.Add(tb.Shred(l, Nothing, LoadOption.OverwriteChanges))
        Return ret
    End Function

    Protected Overrides Sub TransferIn()
        Try
            JPInfoList.InvalidateCache()
            ' The journal type and line number together identify each preset being transferred in.
            Dim KeyName() As String = {"JrnalType", "LineNo"}
            Dim f As New TIDL(Of JP)(KeyName, JP.BlankJP, SatResourceProxy.ResStr("TransferInPrompt"))
            f.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

    Private Sub JrnalTypeTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles JrnalTypeTextBox.Validated
        ' Once a journal type is accepted, the line lookup offers only that type's lines, so
        ' typing " GL " restricts it to type "GL".
        JPLineQuery.LinkSource = JPLInfoList.GetJPInfoListByJrnalType(JrnalTypeTextBox.Text.Trim)
    End Sub
End Class
End Namespace
