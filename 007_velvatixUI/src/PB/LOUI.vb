' A data-entry form for location records. The location code typed into the key box selects the
' record, and the loaded object lives in one backing field bound to the form's binding source. The
' form fills in base-class hooks to create, fetch, copy, delete, save and cancel that object. Each
' hook that replaces the object rebinds it so the controls show the new instance. Errors are
' caught and passed to SendMsg instead of being rethrown.
Imports Csla.Data
Imports System.Data.SqlClient
Imports System.Transactions
Imports velvatix.BO.PB

Namespace PB
Public Class LOUI

    ''' <summary>
    ''' Typed wrapper over _obj; every assignment here changes which object the form edits.
    ''' </summary>
    Private Property _LO As velvatix.BO.PB.LO
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.PB.LO)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens on a blank location; the key entered picks the record.</summary>
    Public Sub New()
        InitializeComponent()
        ' Starts with a blank object, so BindBO in Load has a data source before any key is
        ' entered.
        _LO = velvatix.BO.PB.LO.BlankLO()
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Location Definition")
        End Get
    End Property

    Private Sub LOUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmdTag As Object = Me.WP.Tag
        ' In DataAccept state, commit means save; Complete runs only after a successful save, so a
        ' failed save leaves the user editing.
        If _state = State.DataAccept Then
            If SaveLO() Then
                Complete(cmdTag)
            End If
        Else
            Execute(cmdTag)
            Select Case cmdTag
                ' These commands change which locations exist, so the cached info list is cleared.
                Case "Create", "Delete", "Copy"
                    velvatix.BO.PB.LOInfoList.InvalidateCache()
            End Select

        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return BO.PB.LO.Exists(Me.LocationCodeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone's key is trimmed and upper-cased, while NewLO and GetLO only trim theirs.
            Dim newBO = _LO.CloneLO(Me.LocationCodeTextBox.Text.Trim.ToUpper)
            _LO = newBO
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            _LO = BO.PB.LO.NewLO(Me.LocationCodeTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _LO = BO.PB.LO.GetLO(Me.LocationCodeTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            BO.PB.LO.DeleteLO(Trim(Me.LocationCodeTextBox.Text.Trim))
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SaveLO() As Boolean
        Dim ok As Boolean = False
        Try
            ' Save returns a new object, which must replace _LO and be rebound, or later edits
            ' would go to the stale instance.
            _LO.ApplyEdit()
            _LO = _LO.Save()

            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return ok
    End Function

    Protected Overrides Sub BindBO()
        Me.LOBindingSource.DataSource = _LO
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.LocationCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _LO.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report reads current data.
        velvatix.BO.PB.LOInfoList.InvalidateCache()


        Dim LOList = velvatix.BO.PB.LOInfoList.GetLOInfoList().ToList()
        Dim infoShredder = New BO.ObjectShredder(Of velvatix.BO.PB.LOInfo)()
        Dim rptDatasource As New List(Of DataTable)
        ' Turns the whole list into a single DataTable.
        rptDatasource.Add(infoShredder.Shred(LOList, Nothing, LoadOption.OverwriteChanges))

        Return rptDatasource
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The cache is cleared so the transfer dialog works from fresh data.
            velvatix.BO.PB.LOInfoList.InvalidateCache()

            Using tfr As New TIDL(Of BO.PB.LO)("LocationCode", velvatix.BO.PB.LO.BlankLO, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                tfr.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
