' A form part for editing conversion definitions. The code text box picks which record is created,
' fetched, copied or deleted through CN's shared methods. The resulting object is held in the base
' class's _obj through the _CN property and shown through CNBindingSource. On commit, the
' DataAccept state saves the bound object. Any other state passes the command on to Execute and
' clears the cached CNInfoList when the set of codes may have changed.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
Public Class CNUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Conversion Definition")
        End Get
    End Property
    Public Sub New()
        InitializeComponent()
        ' A blank CN is set up at once, so the bindings have an object before any code is entered.
        _CN = velvatix.BO.LA.CN.BlankCN()
    End Sub

    Private Property _CN() As CN
        Get
            ' The cast relies on _obj holding a CN, and every assignment in this class stores one.
            Return CType(_obj, CN)
        End Get
        Set(ByVal value As CN)
            _obj = value
        End Set
    End Property
    Private Sub CNUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Setup DataBinding:
        BindBO()
        UIReset()

    End Sub

    '------Business Functions---------------------------
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is carried in WP.Tag as an Object and converted with CStr where
        ' it is used.
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only if the save succeeds; otherwise SaveCN has already reported the
            ' error.
            If SaveCN() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
            ' Only these commands add or remove codes, so only they make the cached info list
            ' stale.
            If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then
                CNInfoList.InvalidateCache()
            End If
        End If
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            ' Short codes route to other parts; any other command falls through to the base
            ' routing.
            Case "ConvRate"
                SendCmd("CV")
            Case "DailyRate"
                SendCmd("DC")
            Case Else
                MyBase.RouteCommand(cmd)
        End Select
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return CN.Exists(CodeTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The new key is trimmed and upper-cased, so " ab1 " becomes "AB1". The other lookups
            ' here only trim.
            Dim n As CN = _CN.CloneCN(CodeTextBox.Text.Trim.ToUpper)
            _CN = n
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _CN = CN.NewCN(CodeTextBox.Text.Trim)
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
            _CN = CN.GetCN(CodeTextBox.Text.Trim)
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
            CN.DeleteCN(CodeTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Private Function SaveCN() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit comes before Save so that edits made through the binding are included.
            _CN.ApplyEdit()
            _CN.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Protected Overrides Sub BindBO()
        CNBindingSource.DataSource = _CN
    End Sub
    Protected Overrides Sub FocusFirstKey()
        CodeTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        ConvNameTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _CN.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report reads the current saved list.
        CNInfoList.InvalidateCache()

        Dim InfoCol As List(Of CNInfo) = _
            (From info As CNInfo In CNInfoList.GetCNInfoList).ToList()

        Dim shredder As New ObjectShredder(Of CNInfo)()
        Dim retDataTable As DataTable = shredder.Shred(InfoCol, Nothing, _
            LoadOption.OverwriteChanges)
        Dim returnList As New List(Of DataTable)()
        returnList.Add(retDataTable)

        Return returnList

    End Function

    Protected Overrides Sub TransferIn()
        Try
            CNInfoList.InvalidateCache()
            ' The dialog is keyed on the "Code" property and given a blank CN as its template.
            Dim childform As New TIDL(Of CN)("Code", CN.BlankCN, SatResourceProxy.ResStr("TransferInPrompt"))
            childform.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class

End Namespace
