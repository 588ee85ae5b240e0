' A web form for viewing and editing bank detail records, identified by a bank code and a bank
' sequence. The constructor opens a record by id, or starts from a blank one. The override methods
' for existence checks, new, get, copy and delete all read those two key text boxes. Edits reach
' the current record through a binding source, and saving happens on commit in the data-accept
' state. Commands that add or remove records clear the cached info list, which reports and
' transfer-in also reload.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.LA

Namespace LA
Public Class BKUI

#Region "Initialise Form"

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Bank Details")
        End Get
    End Property

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _BK = velvatix.BO.LA.BK.BlankBK()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _BK = _BK.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wraps the base field _obj and casts it on read, so these members always act on whatever
    ''' record _obj holds. After replacing it, BindBO must run so the bound controls show the new
    ''' object.
    ''' </summary>
    Private Property _BK() As BK
        Get
            Return CType(_obj, BK)
        End Get
        Set(ByVal value As BK)
            _obj = value
        End Set
    End Property

    Private Sub BKUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        BindBO()
        UIReset()
        SetTextBoxLen()

    End Sub

    ''' <summary>
    ''' Limits come from a shared length dictionary. A key that is missing keeps that box's default
    ''' MaxLength, and a null dictionary skips all three.
    ''' </summary>
    Private Sub SetTextBoxLen()
        Dim fDic As Dictionary(Of String, Int32) = LenDefinitions.GetDic

        If fDic Is Nothing Then Exit Sub

        If fDic.ContainsKey("BK.AccName") Then AccNameTextBox.MaxLength = fDic("BK.AccName")
        If fDic.ContainsKey("BK.Bank") Then BankTextBox.MaxLength = fDic("BK.Bank")
        If fDic.ContainsKey("BK.Comments") Then CommentsTextBox.MaxLength = fDic("BK.Comments")
    End Sub
#End Region

#Region "BOHandling"

    Private Sub CommitCommand() Handles Me.onCommandCommit

        Dim tag As Object = WP.Tag

        ' In the data-accept state, the command is completed only when the save returns True.
        ' Otherwise the command named by the tag runs, and create, delete and copy clear the
        ' cached info list so later reads reload it.
        If _state = State.DataAccept Then
            If SaveBK() Then Complete(CStr(tag))
        Else
            Execute(CStr(tag))
            Select Case tag
                Case "Create", "Delete", "Copy"
                    BKInfoList.InvalidateCache()
            End Select
        End If

    End Sub

    Protected Overrides Function BOExists() As Boolean

        Return BK.Exists(BankCodeTextBox.Text.Trim, BankSequenceTextBox.Text.Trim)

    End Function

    Protected Overrides Sub Copy()

        Try
            Dim BKT As BK
            ' The clone takes the key fields as typed, with the bank code trimmed and upper-cased
            ' and the sequence only trimmed. If cloning throws, the current record and its
            ' bindings stay unchanged.
            BKT = _BK.CloneBK(BankCodeTextBox.Text.Trim().ToUpper(), BankSequenceTextBox.Text.Trim)
            _BK = BKT
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean

        Dim result As Boolean = False

        Try
            _BK = BK.NewBK(BankCodeTextBox.Text.Trim, BankSequenceTextBox.Text.Trim)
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
            _BK = BK.GetBK(BankCodeTextBox.Text.Trim, BankSequenceTextBox.Text.Trim)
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
            BK.DeleteBK(BankCodeTextBox.Text.Trim, BankSequenceTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result

    End Function

    Private Function SaveBK() As Boolean

        Dim result As Boolean = False

        Try
            ' ApplyEdit ends the pending edit before Save. Save's return value replaces _BK, so
            ' the rebinding shows the saved object. On failure the unsaved record stays bound and
            ' False is returned.
            _BK.ApplyEdit()
            _BK = CType(_BK.Save(), BK)
            result = True
            BindBO()

        Catch ex As Exception

            SendMsg(ex)

        End Try
        Return result

    End Function

    Protected Overrides Sub BindBO()

        BKBindingSource.DataSource = _BK

    End Sub

    Protected Overrides Sub FocusFirstKey()

        BankCodeTextBox.Focus()

    End Sub
    Protected Overrides Sub FocusDataFields()

        LookupTextBox.Focus()

    End Sub
    Protected Overrides Sub CancelEdit()

        _BK.CancelEdit()

    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)

        ' Clearing the cache first makes the report read the stored records rather than an earlier
        ' cached list. The whole list is shredded into a single DataTable, loaded with
        ' OverwriteChanges.
        BKInfoList.InvalidateCache()

        Dim ds As New List(Of BKInfo)
        ds = BKInfoList.GetBKInfoList.ToList()

        Dim shredder As New ObjectShredder(Of BKInfo)()

        Dim dt As DataTable
        Dim ioDS As New List(Of DataTable)
        dt = shredder.Shred(ds, Nothing, System.Data.LoadOption.OverwriteChanges)

        ioDS.Add(dt)
        Return ioDS

    End Function

    Protected Overrides Sub TransferIn()

        Try
            BKInfoList.InvalidateCache()

            ' The transfer-in dialog receives the two key column names and a blank record as its
            ' template.
            Dim keys(1) As String
            keys(0) = "BankCode"
            keys(1) = "BankSequence"

            Dim mTIDL As TIDL(Of BK) = New TIDL(Of BK)(keys, BK.BlankBK(), SatResourceProxy.ResStr("TransferInPrompt"))

            mTIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

#End Region

End Class
End namespace
