' Edits a single account record: the record is held through the _CA property, shown through
' CABindingSource, and loaded, created, copied or deleted by the overrides that the base class
' calls, each keyed by the trimmed text of AccntCodeTextBox. The address panel's visibility
' follows AccntType. It is re-checked whenever the binding source's current item changes and
' whenever the record raises PropertyChanged for AccntType. Commit either saves and completes the
' pending command or simply executes it, depending on the base state.
Namespace LA
Public Class CAUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' Declared WithEvents so the record's PropertyChanged reaches _CA_PropertyChanged; reassigning
    ''' the field moves that subscription to the new record.
    ''' </summary>
    Private WithEvents _currentCA As velvatix.BO.LA.CA

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _CA = velvatix.BO.LA.CA.BlankCA()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _CA = _CA.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The setter keeps the base class's _obj and _currentCA pointing at the same record, so every
    ''' object swap below also rewires the event handler.
    ''' </summary>
    Private Property _CA() As velvatix.BO.LA.CA
        Set(ByVal value As velvatix.BO.LA.CA)
            _obj = value
            _currentCA = value
        End Set
        Get
            Return _obj
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Chart of Accounts")
        End Get
    End Property

    Private Sub CAUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
        ATLink.LinkSource = velvatix.BO.SimpleInfoLists.GetAccountTypes()
        SetTextBoxLen()
    End Sub

    Private Sub SetTextBoxLen()
        ' A missing dictionary, or a missing key, leaves the designer's MaxLength in place.
        Dim lenDic As Dictionary(Of String, Integer) = velvatix.BO.LenDefinitions.GetDic()
        If lenDic Is Nothing Then Return
        If lenDic.ContainsKey("CA.AccntName") Then AccntNameTextBox.MaxLength = lenDic.Item("CA.AccntName")
        If lenDic.ContainsKey("CA.Comments") Then CommentsTextBox.MaxLength = lenDic.Item("CA.Comments")
    End Sub

    Private Sub DecorateAddressPanel()
        ' Trim and ToUpper make " t" match "T"; only types T, C and D show the panel, and every
        ' other value hides it.
        Select Case _CA.AccntType.Trim.ToUpper
            Case "T", "C", "D"
                AddressPanel.Visible = True
            Case Else
                AddressPanel.Visible = False
        End Select
    End Sub

    Private Sub CABindingSource_CurrentChanged(sender As Object, e As System.EventArgs) Handles CABindingSource.CurrentChanged
        DecorateAddressPanel()
        ' Follows the binding source's current item for events only; _obj is left unchanged.
        _currentCA = CABindingSource.Current
    End Sub

    Private Sub _CA_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _currentCA.PropertyChanged
        If e.PropertyName = "AccntType" Then DecorateAddressPanel()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag carries the pending command. In DataAccept, Complete runs only when SaveCA
        ' returns True, so a failed save leaves the command pending.
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            If SaveCA() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only commands that add or remove records drop the cached list; a plain edit keeps
            ' it.
            Case "Create", "Delete", "Copy"
                velvatix.BO.LA.CAInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Select Case cmd
            Case "AQ"
                ' Passes the current record's code, not the text box content.
                SendCmd("AQ", _CA.AccntCode)
            Case Else
                MyBase.RouteCommand(cmd)
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.LA.CA.Exists(AccntCodeTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the upper-cased code typed in the box; on an exception _CA and the
            ' binding stay as they were.
            Dim tmpCA As velvatix.BO.LA.CA = _CA.CloneCA(AccntCodeTextBox.Text.Trim.ToUpper)
            _CA = tmpCA
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim Outcome As Boolean = False
        Try
            ' On an exception Outcome stays False and the previous record remains bound.
            _CA = velvatix.BO.LA.CA.NewCA(AccntCodeTextBox.Text.Trim())
            Outcome = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Outcome
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim Outcome As Boolean = False
        Try
            _CA = velvatix.BO.LA.CA.GetCA(AccntCodeTextBox.Text.Trim())
            Outcome = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Outcome
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim Outcome As Boolean = False
        Try
            ' The inner Trim already strips both ends, so the outer Trim changes nothing.
            velvatix.BO.LA.CA.DeleteCA(Trim(AccntCodeTextBox.Text.Trim()))
            Outcome = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Outcome
    End Function

    Private Function SaveCA() As Boolean
        Dim Outcome As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save writes the record; rebinding afterwards
            ' refreshes the controls from it.
            _CA.ApplyEdit()
            _CA.Save()
            Outcome = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Outcome
    End Function

    Protected Overrides Sub BindBO()
        CABindingSource.DataSource = _CA
    End Sub

    Protected Overrides Sub FocusFirstKey()
        AccntCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        AccntNameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _CA.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report reads a fresh list; every CAInfo becomes one
        ' row of the single returned table.
        velvatix.BO.LA.CAInfoList.InvalidateCache()
        Dim cal As List(Of velvatix.BO.LA.CAInfo) = velvatix.BO.LA.CAInfoList.GetCAInfoList().ToList
        Dim shaper As New velvatix.BO.ObjectShredder(Of velvatix.BO.LA.CAInfo)
        Dim tableList As New List(Of System.Data.DataTable)
        tableList.Add(shaper.Shred(cal, Nothing, LoadOption.OverwriteChanges))
        Return tableList
    End Function

    Protected Overrides Sub TransferIn()
        Try
            velvatix.BO.LA.CAInfoList.InvalidateCache()
            ' The import dialog is keyed on "AccntCode" and uses a blank record as its template;
            ' the cache is cleared beforehand.
            Using tidl As New TIDL(Of velvatix.BO.LA.CA)("AccntCode", velvatix.BO.LA.CA.BlankCA(), velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                tidl.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
