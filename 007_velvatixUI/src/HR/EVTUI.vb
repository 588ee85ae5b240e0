' Edits one HR event type record through a form bound to a single object, held in the base part's
' `_obj` and read through the typed `_EVT` property. The create, get, delete and copy overrides
' all take their key from `EventTypeKryptonTextBox`, trimmed. Each one calls the matching static
' method on `BO.HR.EVT`, rebinds `EVTBindingSource` and reports any exception through `SendMsg`. A
' commit saves the edit when the part is in the `DataAccept` state. Commands that add, remove or
' change records clear the cached `EVTInfoList`.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Namespace HR
Public Class EVTUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EVT")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the base `_obj`, so both names always refer to the same bound object.
    ''' </summary>
    Private Property _EVT() As BO.HR.EVT
        Get
            Return CType(_obj, BO.HR.EVT)
        End Get
        Set(ByVal value As BO.HR.EVT)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the event type the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _EVT = velvatix.BO.HR.EVT.BlankEVT
        ' The blank object is assigned first so that `_obj` is not Nothing when `GetBO` is called
        ' on it. With no arguments or an empty ID, the form stays on the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub EVTUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        'use in grid sense
        Dim cmd As Object = WP.Tag
        ' The command name comes from `WP.Tag`. In `DataAccept` the command completes only if the
        ' save returns True.
        If _state = UIGenPart.State.DataAccept Then
            If SaveEVT() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Plain lookups leave the cached info list alone.
        If cmd = "Create" OrElse cmd = "Delete" _
            OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            BO.HR.EVTInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return BO.HR.EVT.Exists(EventTypeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' If cloning throws, the assignment never happens, so the old object stays bound.
            _EVT = _EVT.CloneEVT(EventTypeKryptonTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim flg As Boolean = False
        Try
            _EVT = BO.HR.EVT.NewEVT(EventTypeKryptonTextBox.Text.Trim)
            ' The flag is set only after the factory returns, so a failure returns False and the
            ' previous object stays bound.
            flg = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return flg
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim flg As Boolean = False
        Try
            _EVT = BO.HR.EVT.GetEVT(EventTypeKryptonTextBox.Text.Trim)
            flg = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return flg
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim flg As Boolean = False
        Try
            ' Deletes by key alone and leaves `_EVT` bound as it was.
            BO.HR.EVT.DeleteEVT(EventTypeKryptonTextBox.Text.Trim)
            flg = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return flg
    End Function

    Private Function SaveEVT() As Boolean
        Dim flg As Boolean = False
        Try
            _EVT.ApplyEdit()
            ' `ApplyEdit` commits pending edits before saving. The object returned by `Save`
            ' replaces the held one and is rebound.
            _EVT = _EVT.Save()
            flg = True 'to update infolist as well after save
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return flg
    End Function

    Protected Overrides Sub BindBO()
        EVTBindingSource.DataSource = _EVT
    End Sub

    Protected Overrides Sub FocusFirstKey()
        EventTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        'After New, set focus in the first data field
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _EVT.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim dtsList As List(Of DataTable)
        Dim myShredder As BO.ObjectShredder(Of BO.HR.EVTInfo)
        Dim myEVTList As IList = Me.myQueryList()
        myShredder = New BO.ObjectShredder(Of BO.HR.EVTInfo)
        dtsList = New List(Of DataTable)
        ' Returns a single table built from the query list, with `OverwriteChanges` as the load
        ' option.
        dtsList.Add(myShredder.Shred(myEVTList, Nothing, LoadOption.OverwriteChanges))
        Return dtsList
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is keyed on the `EventType` field, with a blank event type passed in.
            Dim dlt As New TIDL(Of BO.HR.EVT)("EventType", BO.HR.EVT.BlankEVT(), SatResourceProxy.ResStr("TransferInPrompt"))
            dlt.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
End Class
End Namespace
