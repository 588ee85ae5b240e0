' Provides the screen for maintaining SN records, each identified by the code and ledger typed
' into the form. The base class's lifecycle calls these overrides to create, fetch, copy and
' delete records. Each override replaces the current instance held in `_SN` and then calls
' `BindBO` so the form shows the new object. On commit, the current record is saved when the form
' is in the `DataAccept` state. Otherwise the command is executed, and the cached `SNInfoList` is
' invalidated when the command changes which records exist.
Imports Csla
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.BO

Namespace LA
Partial Public Class SNUI

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Sequence Numbering Setup")
        End Get
    End Property


#Region " Form Level Variables "
    Public Sub New()
        InitializeComponent()
        ' A blank instance is created here so `_SN` is never Nothing before the load handler binds
        ' it.
        _SN = velvatix.BO.LA.SN.BlankSN()
    End Sub

    Private Property _SN As SN
        Get
            ' The instance lives in the inherited `_obj` field, so the base class and this form
            ' always share the same object.
            Return CType(_obj, SN)
        End Get
        Set(ByVal value As SN)
            _obj = value
        End Set
    End Property

#End Region

#Region " Form Loading & Closing "

    'This sub will be executed when the form is loaded.
    Private Sub SNUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()    'Bind data to form.
        UIReset()   'Set up the form for entering a valid SN code.

    End Sub

#End Region


#Region " Menu Actions "


    Private Sub CommitCommand() Handles Me.onCommandCommit

        ' The command name is taken from the tag of `WP` and is compared below as a string.
        Dim cmd As Object = WP.Tag
        ' `Complete` runs only when `SaveSN` returns True; a failed save has already been reported
        ' through `SendMsg`.
        If _state = State.DataAccept Then  'existing instance in edit mode - to save
            If SaveSN() Then
                Complete(CStr(cmd))
            End If
        Else                            'ignore save
            Execute(CStr(cmd))
            ' These three commands change the set of stored records, so the cached list is
            ' invalidated to force a fresh fetch.
            If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then
                SNInfoList.InvalidateCache()
            End If
        End If
    End Sub

#End Region

#Region " Database Retrieval "

    Protected Overrides Function BOExists() As Boolean
        Return SN.Exists(CodeTextBox.Text.Trim(), LedgerTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()

        Try
            ' Only `Copy` uppercases the code; `NewBO`, `GetBO` and `DeleteBO` pass it trimmed but
            ' with its case unchanged.
            Dim nv As SN = _SN.CloneSN(CodeTextBox.Text.Trim().ToUpper(), LedgerTextBox.Text.Trim())
            _SN = nv
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        'Call  .New static method to create a new instance 
        Try
            _SN = SN.NewSN(CodeTextBox.Text.Trim(), LedgerTextBox.Text.Trim())
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result

    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        'Call  .GetSN static method to fetch an existing instance 
        Try
            _SN = SN.GetSN(CodeTextBox.Text.Trim(), LedgerTextBox.Text.Trim())
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        'Call .DeleteSN shared method to delete instance
        Try
            SN.DeleteSN(CodeTextBox.Text.Trim(), LedgerTextBox.Text.Trim())
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveSN() As Boolean
        Dim result As Boolean = False
        'Save current instance
        Try
            ' `ApplyEdit` commits the pending edits before `Save`. `Save` returns an instance,
            ' which replaces `_SN` and is rebound so the form does not keep showing the old
            ' object.
            _SN.ApplyEdit()
            _SN = _SN.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function


#End Region

#Region " Interface Settings "

    Protected Overrides Sub BindBO()
        ' This must be called after every assignment to `_SN`; otherwise the controls stay bound
        ' to the previous instance.
        SNBindingSource.DataSource = _SN
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptionTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _SN.CancelEdit()
    End Sub

#End Region


#Region " Report Extraction"

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The cache is invalidated first so the report reflects the current data rather than a
        ' stale list.
        SNInfoList.InvalidateCache()
        Dim lst = SNInfoList.GetSNInfoList().ToList()
        Dim shredder As New ObjectShredder(Of SNInfo)()
        Dim dt As New List(Of DataTable)
        ' The whole list is turned into one `DataTable`, so the returned list always holds exactly
        ' one table.
        dt.Add(shredder.Shred(lst, Nothing, LoadOption.OverwriteChanges))
        Return dt
    End Function

    Protected Overrides Sub TransferIn()
        Try
            SNInfoList.InvalidateCache()
            ' The transfer dialog receives the key fields Code and Ledger along with a blank
            ' instance as its template.
            Dim tidf = New TIDL(Of SN)(New String() {"Code", "Ledger"}, SN.BlankSN(), SatResourceProxy.ResStr("TransferInPrompt"))
            tidf.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
