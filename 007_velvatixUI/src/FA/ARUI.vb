' A web form for viewing and editing one AR record, keyed by the asset code typed in
' AssetCodeTextBox. The overridden UIGenPart hooks (NewBO, GetBO, DeleteBO, Copy, BOExists) each
' read that key. Every hook that loads a record swaps it into the shared _obj and rebinds
' ARBindingSource, so the fields always show the current object. A commit either saves the edited
' record and completes the pending command held in WP.Tag, or just executes that command. The
' cached ARInfoList is cleared after record-changing commands and before reports and transfer-in,
' so lists are rebuilt from fresh data.
Imports velvatix.Helper
Imports velvatix.BO.FA
Imports Csla
Imports Csla.Validation
Imports velvatix.BO
Namespace FA
Partial Public Class ARUI
    Inherits UIGenPart
    ''' <summary>
    ''' Typed view of the base class's _obj. Setting it changes the object every other hook and
    ''' BindBO reads.
    ''' </summary>
    Private Property _AR() As AR
        Get
            Return DirectCast(_obj, AR)
        End Get
        Set(ByVal Value As AR)
            _obj = Value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank record is assigned first so the form has something to bind when no id is given
        ' or the lookup throws; a failed lookup is only logged and the blank record stays.
        _AR = AR.BlankAR()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _AR = _AR.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub ARUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.BindBO()
        Me.UIReset()
        SetTextBoxLen()
    End Sub

    ''' <summary>
    ''' MaxLength comes from the "AR.Name" entry of the length definitions; with no dictionary or no
    ''' such key the box keeps its default.
    ''' </summary>
    Private Sub SetTextBoxLen()
        Dim dic As Dictionary(Of String, Integer) = LenDefinitions.GetDic
        If dic Is Nothing Then
            Return
        End If
        If dic.ContainsKey("AR.Name") Then
            Me.NameTextBox.MaxLength = dic("AR.Name")
        End If

    End Sub

    ''' <summary>
    ''' Complete runs only when SaveAR returns True, so a failed save shows its error and leaves the
    ''' command unfinished.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            If SaveAR() Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only these commands clear the cached info list; any other command leaves it as it
            ' is.
            Case "Create", "Delete", "Copy", "Amend"
                ARInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return AR.Exists(Me.AssetCodeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone gets the trimmed key text as its code; on error _AR is unchanged.
            Dim obj As AR = Me._AR.CloneAR(Me.AssetCodeTextBox.Text.Trim)
            Me._AR = obj
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim rtn As Boolean = False
        Try
            ' If NewAR throws, rtn stays False and the previous record remains bound.
            Me._AR = AR.NewAR(Me.AssetCodeTextBox.Text.Trim)
            rtn = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim rtn As Boolean = False
        Try
            Me._AR = AR.GetAR(Me.AssetCodeTextBox.Text.Trim)
            rtn = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim rtn As Boolean = False
        Try
            AR.DeleteAR(Trim(Me.AssetCodeTextBox.Text.Trim))
            rtn = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Private Function SaveAR() As Boolean
        Dim rtn As Boolean = False
        Try
            ' ApplyEdit commits the open edit before saving; Save returns a new instance, so it is
            ' reassigned and rebound, or the form would keep editing the stale object.
            Me._AR.ApplyEdit()
            Me._AR = Me._AR.Save()
            rtn = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return rtn
    End Function

    Protected Overrides Sub BindBO()
        Me.ARBindingSource.DataSource = Me._AR
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.AssetCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.NameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._AR.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The cache is cleared so the report reads current records; ObjectShredder turns the list
        ' into the single DataTable returned.
        ARInfoList.InvalidateCache()
        Dim myData As List(Of ARInfo) = ARInfoList.GetARInfoList.ToList
        Dim shred As New ObjectShredder(Of ARInfo)
        Dim ds As New List(Of DataTable)
        ds.Add(shred.Shred(myData, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return ds
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ARInfoList.InvalidateCache()
            ' The dialog is given the key field name "AssetCode", a blank AR and a localized
            ' prompt.
            Dim dl As New TIDL(Of AR)("AssetCode", AR.BlankAR, SatResourceProxy.ResStr("TransferInPrompt"))
            dl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' For a disposed record ("Y" in any case), the two day fields become read-only after the
        ' base amend setup; any other value leaves them as the base set them.
        If _AR.Disposed.Equals("Y", StringComparison.OrdinalIgnoreCase) Then
            BaseDays1stPdTextBox.ReadOnlyMode
            BaseActiveDaysTextBox.ReadOnlyMode
        End If
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only a ValueSelector named "Create.FromTemplate" is handled here, and Exit Sub skips
            ' the base handler; all other senders fall through to MyBase.DialogClosed.
            If Not Sender Is Nothing AndAlso TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim v As velvatix.UI.ValueSelector = DirectCast(Sender, velvatix.UI.ValueSelector)
                Select Case v.Name
                    Case "Create.FromTemplate"
                        Dim code As String = v.ReturnID
                        ' An empty selection, or a code not found in ARTInfoList, falls back to a
                        ' plain "Create".
                        If String.IsNullOrEmpty(code) Then
                            RouteCommand("Create")
                        Else
                            Dim arti As ARTInfo = Nothing
                            If ARTInfoList.ContainsCode(code, arti) Then
                                Try
                                    Me._AR = AR.NewAR(arti)
                                    Me.BindBO()
                                    Me.UIAmend()
                                Catch ex As Exception
                                    SendMsg(ex.Message)
                                End Try
                            Else
                                RouteCommand("Create")
                            End If
                        End If
                        Exit Sub
                End Select
            End If
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
