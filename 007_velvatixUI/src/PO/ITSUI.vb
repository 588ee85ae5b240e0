' A form part for editing a single item-supplier business object, identified by the item code and
' ranking text boxes and built on UIGenPart. It holds that object in the base field _obj and reads
' it back through the typed _ITS property. The load, create, copy, save and delete routines all
' take the trimmed key text and replace the held object. After each replacement, except for
' delete, the object is rebound to ITSBindingSource. Toolbar commits either save the current edit
' or run the pressed command, and list caches are cleared after commands that change which rows
' exist.
Imports velvatix.Helper

Namespace PO
Public Class ITSUI
#Region "Part plumbing"
    Inherits UIGenPart
    '
    ' --- Change this to a suitable name
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            '
            ' --- Place text to appear in tab for this instance of the part in resources
            Return (SatResourceProxy.ResStr("ITS"))
        End Get
    End Property
    ''' <summary>
    ''' The getter casts _obj on each read, so an object of another type in _obj fails when it is
    ''' read here, not when it is stored.
    ''' </summary>
    Private Property _ITS() As BO.PO.ITS
        Get
            '
            ' --- Change this cast to the business object
            Return CType(_obj, BO.PO.ITS)
        End Get
        Set(ByVal value As BO.PO.ITS)
            _obj = value
        End Set
    End Property


#End Region
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The blank object is set first, so the form still has something to bind when no id is
        ' given or the lookup fails.
        _ITS = BO.PO.ITS.BlankITS()
        ' An id among the arguments opens that item supplier; one not found leaves the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _ITS = BO.PO.ITS.GetBO(args.ID)
            Catch ex As Exception
                ' A failed lookup is only logged, so the user sees no error and the form opens on
                ' the blank object.
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

#Region "Event handlers"
    Private Sub ITSUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '
        ' --- Initialize the UI
        BindBO()
        UIReset()
    End Sub
#End Region 'Event handlers
#Region "Toolbar button press handlers"
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The user clicked the toolbar Create, Delete, Save or Cancel button
        Dim cmd As Object = WP.Tag
        ' Complete runs only when SaveITS returns True, so a failed save never completes the
        ' command.
        If _state = State.DataAccept Then
            ' Handle save
            If SaveITS() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
            ' cmd is an Object compared with strings, which relies on late-bound comparison. These
            ' commands can add or remove rows, so the shared ITSInfoList cache is cleared.
            If cmd = "Create" OrElse _
               cmd = "Delete" OrElse _
               cmd = "Copy" OrElse _
               cmd = "Amend" Then
                '
                ' --- Change the name(s) to your list business object(s)
                '
                BO.PO.ITSInfoList.InvalidateCache()
            End If
        End If
    End Sub
#End Region
#Region "UI Overrides"
    ' --- Change each of these to apply to your business object(s)
    '
    Protected Overrides Function BOExists() As Boolean
        ' Keys are trimmed here and in every other key-based call, so " A1 " and "A1" are the same
        ' key.
        Return BO.PO.ITS.Exists(ItemCodeKryptonTextBox.Text.Trim, RankingKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the keys typed on screen, so a copy can be saved under new keys
            ' after the form switches to amend mode.
            Dim ITS As BO.PO.ITS = _ITS.CloneITS(ItemCodeKryptonTextBox.Text.Trim, RankingKryptonTextBox.Text.Trim)
            _ITS = ITS
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        ' Errors are reported through SendMsg rather than rethrown, so callers only see the False
        ' result.
        Try
            _ITS = BO.PO.ITS.NewITS(ItemCodeKryptonTextBox.Text.Trim, RankingKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        NewBO = result
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _ITS = BO.PO.ITS.GetITS(ItemCodeKryptonTextBox.Text.Trim, RankingKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        GetBO = result
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            BO.PO.ITS.DeleteITS(ItemCodeKryptonTextBox.Text.Trim, RankingKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        DeleteBO = result
    End Function
    Private Function SaveITS() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits the pending edit before Save, and the object Save returns replaces
            ' the held reference so later edits work on the saved copy.
            _ITS.ApplyEdit()
            _ITS = CType(_ITS.Save(), BO.PO.ITS)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        SaveITS = result
    End Function
    Protected Overrides Sub BindBO()
        '
        ' --- Change this to set the data source objects
        Me.ITSBindingSource.DataSource = _ITS
    End Sub
    Protected Overrides Sub FocusFirstKey()
        ItemCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        SupplierKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _ITS.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return BO.PO.ITSInfoList.GetMyReportDataset
    End Function
#End Region 'UI Overrides
#Region "Transfer Overrides"
    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog uses the same two key names as the form and starts from a blank
            ' object.
            Dim tx As TIDL(Of BO.PO.ITS) = New TIDL(Of BO.PO.ITS)("ItemCode", "Ranking", BO.PO.ITS.BlankITS(), SatResourceProxy.ResStr("TransferInPrompt"))
            tx.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region 'Overrides
End Class
End Namespace
